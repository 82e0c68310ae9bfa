' Stand-in for the amount box dnn.controls.EurKor (outside control), built on WinForms' TextBox; DevExpress.Utils.HorzAlignment is the one enum its designer code names.
Imports System.Drawing
Imports System.Windows.Forms

Namespace dnn.controls

    Public Class EurKor
        Inherits TextBox

        Public Enum T
            일반
            통화
        End Enum

        Private mEditMode As T = T.일반
        Private mTextHiAlign As ContentAlignment = ContentAlignment.MiddleLeft

        ''' <summary>통화 shows the amount with thousands separators.</summary>
        Public Property EditMode As T
            Get
                Return mEditMode
            End Get
            Set(ByVal value As T)
                mEditMode = value
                If value = T.통화 Then Me.TextAlign = HorizontalAlignment.Right
            End Set
        End Property

        Public Property Title As String

        Public Property TextLoAlign As Global.DevExpress.Utils.HorzAlignment

        Public Property TextHiAlign As ContentAlignment
            Get
                Return mTextHiAlign
            End Get
            Set(ByVal value As ContentAlignment)
                mTextHiAlign = value
                Select Case value
                    Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                        Me.TextAlign = HorizontalAlignment.Right
                    Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                        Me.TextAlign = HorizontalAlignment.Center
                    Case Else
                        Me.TextAlign = HorizontalAlignment.Left
                End Select
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Return Me.Font.Bold
            End Get
            Set(ByVal value As Boolean)
                Me.Font = New Font(Me.Font, If(value, Me.Font.Style Or FontStyle.Bold, Me.Font.Style And Not FontStyle.Bold))
            End Set
        End Property

        Public Property Underline As Boolean
            Get
                Return Me.Font.Underline
            End Get
            Set(ByVal value As Boolean)
                Me.Font = New Font(Me.Font, If(value, Me.Font.Style Or FontStyle.Underline, Me.Font.Style And Not FontStyle.Underline))
            End Set
        End Property

        ''' <summary>The amount in the box; text that is no number counts as 0.</summary>
        Public Property result As Decimal
            Get
                Dim d As Decimal
                If Decimal.TryParse(Me.Text.Replace(",", ""), d) Then Return d
                Return 0D
            End Get
            Set(ByVal value As Decimal)
                Me.Text = If(mEditMode = T.통화, value.ToString("#,##0.##"), value.ToString())
            End Set
        End Property

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If mEditMode = T.통화 AndAlso Me.Text.Trim() <> "" Then result = result
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

End Namespace
