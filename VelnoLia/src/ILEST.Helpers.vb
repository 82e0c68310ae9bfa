Imports System.Data.OleDb
' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class ILEST

    ''' <summary>
    ''' The item query F기본서식 runs on conn; its text is hidden, so it comes from the one runtime by name.
    ''' </summary>
    Private Function F조회쿼리(ByVal conn As OleDbConnection) As String
        Return HiddenRuntime.eaFkVdCf4("F조회쿼리")
    End Function

    ''' <summary>
    ''' The tax-invoice notice F표준서식 word-wraps into its footer cell; its text is hidden.
    ''' </summary>
    Private Function F세금계산서사용(ByVal conn As OleDbConnection) As String
        Return HiddenRuntime.eaFkVdCf4("F세금계산서사용")
    End Function

    ''' <summary>
    ''' The supplier line F기본서식 puts in cell (2, 0), through the shared supplier lookup; the item
    ''' key is hidden.
    ''' </summary>
    Private Function F공급사명() As String
        Return VatUtil.sv공급자대체(HiddenRuntime.eaFkVdCf4("F공급사명"), "", "", False, 0)
    End Function

    ''' <summary>
    ''' The contact text F세이 sends as 담당자 before its own connection opens: F비고문구 on a connection
    ''' of its own.
    ''' </summary>
    Private Function F비고문구읽기() As String
        Using conn As New OleDbConnection(config.ConnStr)
            conn.Open()
            Return F비고문구(conn)
        End Using
    End Function

    ''' <summary>
    ''' Run by PDAprint before printing: tidies the title so bt인쇄 stores it without padding.
    ''' </summary>
    Private Sub tb제목_Enter()
        Me.tb제목.Text = Me.tb제목.Text.Trim
    End Sub
End Class
