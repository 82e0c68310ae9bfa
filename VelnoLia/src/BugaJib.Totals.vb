Imports System.Data.OleDb
Imports dzInternetModule
Imports dzInternetModule.Business

Partial Public Class BugaJib
    Inherits System.Windows.Forms.Form
#Region " 화면항목 개체 변수 선언 "
    ''' <summary>
    ''' When the button is clicked, the two picked dates are formatted into strings,
    ''' config.DemoCheck may stop the run, and otherwise Fctr(True) is called, the checkbox and flag
    ''' fields are set, and F합계표작성 starts on a new thread.
    ''' </summary>
    Dim bhu As String
    Dim bhv As String
    Dim bhy As Integer
    Dim bhz As Integer
    Dim blv As System.Threading.Thread
    Private blz As Boolean
    Private bma As Boolean

#End Region

#Region "실행"
    Private Sub bt합계표_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt합계표.Click
        bhu = util.DTOC(dt1.Value, False, 0)
        bhv = util.DTOC(dt2.Value, False, 0)
        ' If DemoCheck returns False, the handler returns before any field besides the date
        ' strings is set and before any thread starts.
        If config.DemoCheck(bhu, bhv, bhy, bhz, True) = False Then Return

        Fctr(True)
        ' The checkbox is read here, on the UI thread, before the worker thread starts.
        bma = ck전자계산서용.Checked
        blz = True
        blv = New System.Threading.Thread(AddressOf F합계표작성)
        blv.Start()

    End Sub
#End Region

End Class
