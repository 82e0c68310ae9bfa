Imports VelnoLia
Imports PdfSharp.Pdf.IO

Namespace Global.PdfSharp.Pdf
    ''' <summary>
    ''' Base class of all PDF objects.
    ''' </summary>
    Public MustInherit Class PdfItem
        Implements ICloneable

        ''' <summary>
        ''' Writes the object to an object stream.
        ''' </summary>
        Friend MustOverride Sub WriteObject(ByVal writer As PdfWriter)

#Region "ICloneable Members"

        ''' <summary>
        ''' The explicit ICloneable.Clone and the typed Clone both route through Copy, so a derived
        ''' class overriding Copy changes both.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Copy()
        End Function

        ''' <summary>
        ''' Creates a copy of this object.
        ''' </summary>
        Public Function Clone() As PdfItem
            Return CType(Copy(), PdfItem)
        End Function

        ''' <summary>
        ''' Implements copying in derived clases.
        ''' </summary>
        Protected Overridable Function Copy() As Object
            ' MemberwiseClone is shallow: reference-type fields are shared between the original
            ' and the copy unless an override of Copy duplicates them.
            Return MemberwiseClone()
        End Function

#End Region
    End Class
End Namespace
