Imports System.Data.OleDb

Partial Public Class frmEDI

    ''' <summary>
    ''' Steps whose bodies are not in the sources: the slip-number option, the cursor and text set-up
    ''' and the lookup caches of EDI수주입고처리, the follow-ups after it (monthly claim slip, data date),
    ''' the three layout reloads after a layout change, the CMS records and the grid refresh of
    ''' ExcelPurchase. They keep the callers' contracts and do nothing else.
    ''' </summary>
    Private Sub 전표번호사용()
    End Sub
    Private Sub Module_Cursur_Position()
    End Sub
    Private Sub 주요정보불러옴(ByVal con As OleDbConnection)
    End Sub
    Private Sub Module_text_allsetting()
    End Sub
    Private Sub ErpClaim월계전표발생(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub Module_DateSet자료일자(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Private Sub pju()
    End Sub
    Private Sub pjv()
    End Sub
    Private Sub pjw()
    End Sub
    Private Sub SaveCmsA(ByVal con As OleDbConnection, ByVal nRow As Integer)
    End Sub
    Private Sub SaveCmsB(ByVal con As OleDbConnection, ByVal nRow As Integer)
    End Sub
    Private Sub SaveCmsHost(ByVal con As OleDbConnection, ByVal conHost As OleDbConnection, ByVal nRow As Integer)
    End Sub
    Private Sub RefreshGrid()
    End Sub

End Class
