Imports System.Data.OleDb
Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    Private Sub bt복구실행_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt복구실행.Click

        ' The backup and restore run only when 점검(1800) returns True; otherwise the click does
        ' nothing.
        If 주로컬데이타베이스관리.점검(1800) Then
            Dim fileName As String
            Try
                ' The backup name is "back" plus a twelve-digit year, month, day, hour and minute
                ' stamp. If no server is selected, SelectedItem is Nothing and ToString throws,
                ' which lands in this Catch.
                fileName = "back" + Now.ToString("yyyyMMddHHmm")
                대장DB백업(cb호스팅DB서버.SelectedItem.ToString(), tb호스팅DB이름.Text, fileName, tb호스팅DB이름.Text + "back")

            Catch ex As Exception
                MsgBox("대장DB복구 파일을 만들수 없습니다." + ex.ToString)
                ' Returning here means the restore never runs unless the backup call finished
                ' without an exception.
                Exit Sub
            End Try

            Dim Filename2 As String
            Dim location As Integer
            Dim size As Integer
            Dim strTmp As String
            Try

                ' Splits the path at its last backslash. For "C:\bk\a.bak": location=5, size=6,
                ' folder "C:\bk\", file "a.bak". With no backslash, location=-1, so the folder is
                ' empty and the file is the whole text.
                location = tb백업경로.Text.LastIndexOf("\")
                size = tb백업경로.Text.Length - location
                Filename2 = tb백업경로.Text.Substring(0, location + 1)
                strTmp = tb백업경로.Text.Substring(location + 1, size - 1)
                doz(cb호스팅DB서버.Text, tb호스팅DB이름.Text, Filename2, strTmp, tb호스팅DB이름.Text)

            Catch ex As Exception
                MsgBox("대장DB복구에 실패했습니다.다시 시도 해주시기 바랍니다" + ex.ToString)

            End Try


        End If


    End Sub


    ''' <summary>
    ''' Puts dbname into a Jet 4.0 OLE DB connection string as the data source.
    ''' </summary>
    Private Function connetString(ByVal dbname As String) As String

        Dim connet As String = "provider=Microsoft.jet.oledb.4.0;data source=" + dbname + ";persist security info=false"
        Return connet
    End Function

    Private Sub bt1년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt1년.Click

        ' AddYears keeps the month and day, and a Feb 29 start becomes Feb 28.
        dtp호스팅종료일.Value = dtp호스팅시작일.Value.AddYears(1)

    End Sub

    Private Sub bt40년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt40년.Click

        dtp호스팅종료일.Value = dtp호스팅시작일.Value.AddYears(40)

    End Sub

    Private Sub tb패스워드_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb패스워드.TextChanged

    End Sub

End Class
