' Stand-in for the called members of Microsoft.VisualBasic.Compatibility.VB6 (not in Mono's runtime): done with the framework.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ''' <summary>Twips per pixel on the screen: 1440 twips make an inch.</summary>
        Private Function TwipsPerPixel(ByVal horizontal As Boolean) As Double
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return 1440.0 / If(horizontal, g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixel(True)
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixel(False)
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixel(True)
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPerPixel(False)
        End Function

        ''' <summary>
        ''' DayOfWeek and WeekOfYear are ignored in this stub and only Style goes to Strings.Format,
        ''' unlike the Compatibility library's Format, which takes them into account for week-based
        ''' styles.
        ''' </summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "", Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional ByVal WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As String
            Return Strings.Format(Expression, Style)
        End Function

    End Module

    ''' <summary>A string kept at a fixed length: shorter values are padded with blanks, longer ones cut.</summary>
    Public Class FixedLengthString
        Private ReadOnly mLength As Integer
        Private mValue As String

        Public Sub New(ByVal MaxChars As Integer)
            mLength = MaxChars
            mValue = New String(" "c, MaxChars)
        End Sub

        Public Sub New(ByVal MaxChars As Integer, ByVal InitialValue As String)
            Me.New(MaxChars)
            Value = InitialValue
        End Sub

        Public Property Value As String
            Get
                Return mValue
            End Get
            Set(ByVal v As String)
                If v Is Nothing Then v = ""
                mValue = If(v.Length >= mLength, v.Substring(0, mLength), v.PadRight(mLength))
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return mValue
        End Function
    End Class

End Namespace
