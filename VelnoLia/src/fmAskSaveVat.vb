Imports System.Windows.Forms

''' <summary>
''' Confirmation dialog for saving a record; its layout and the single message label come from the
''' designer partial.
''' </summary>
Public Class fmAskSaveVat

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

    ''' <summary>
    ''' Left empty, so the dialog shows exactly as the designer laid it out.
    ''' </summary>
    Private Sub fmAsk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
