Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports dntmdlNet.dntmdlNet

Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' The postal-code lookup runs only in debug builds; in other builds the menu item does
        ' nothing.
        If gm.IsDebug() = True Then
            ' The lookup runs only when the text ends in "동"; any other input does nothing and
            ' shows no message.
            If util.drRIGHT(tb상호.Text.ToLower, 2) = "동" Then
                Dim i As Integer
                Dim html As String
                Dim dongUrl As String
                Dim response As System.Net.HttpWebResponse
                Dim stream As System.IO.Stream
                Dim reader As System.IO.StreamReader
                Dim pos As Integer
                Dim zipCodes() As String
                Dim sZipCodeAll As String

                dongUrl = "http://search.zipcode.rpa.kr/zipcode_search/bank_juso.php?ziptype=2&dong2="

                Dim req As System.Net.HttpWebRequest = System.Net.WebRequest.Create(dongUrl & util.drLEFT(Me.tb상호.Text, 10))
                req.Method = "GET"

                ' Failures in the web request or the read are not caught here.
                response = Nothing
                reader = Nothing
                Try
                    response = req.GetResponse()
                    stream = response.GetResponseStream()
                    ' Encoding.Default is the machine's ANSI code page, so the page text is
                    ' decoded with that code page, not with UTF-8.
                    reader = New System.IO.StreamReader(stream, System.Text.Encoding.Default)
                    html = reader.ReadToEnd
                Finally
                    If reader IsNot Nothing Then reader.Close()
                    If response IsNot Nothing Then response.Close()
                End Try

                Dim sCut As String
                sCut = "우편번호"
                pos = util.drAT(sCut, html, False)
                ' Drops everything up to and including the first "우편번호" marker.
                html = util.SUBS(html, pos + sCut.Length, 10000000)

                ' Splits the rest on the same marker, so each piece holds the markup that
                ' follows one occurrence.
                zipCodes = Split(html, sCut)
                sZipCodeAll = ""
                For i = 0 To zipCodes.Length - 1
                    zipCodes(i) = util.STRT(zipCodes(i), "<span ", "")
                    zipCodes(i) = util.STRT(zipCodes(i), "class='ball_red'", "")
                    zipCodes(i) = util.STRT(zipCodes(i), "fncSetJuso('", "")
                    zipCodes(i) = util.STRT(zipCodes(i), "</span>", "")
                    zipCodes(i) = util.STRT(zipCodes(i), "&nbsp;&nbsp", "")
                    zipCodes(i) = util.STRT(zipCodes(i), "</a>", "")
                    pos = util.drAT("...", zipCodes(i), False)
                    ' Each cleaned piece keeps only the text before the "..." that ends its
                    ' entry.
                    zipCodes(i) = util.SUBS(zipCodes(i), 1, pos - 1)
                    zipCodes(i) = util.STRT(zipCodes(i), "', '", "")
                    zipCodes(i) = util.STRT(zipCodes(i), "','", "")
                    zipCodes(i) = util.STRT(zipCodes(i), "'", "")
                    ' A piece starting with "</td>" holds no usable entry, so it is replaced
                    ' with a marker string.
                    If util.drLEFT(zipCodes(i), 5) = "</td>" Then zipCodes(i) = "우편번호뭔가이상"
                    sZipCodeAll = sZipCodeAll & zipCodes(i) & vbCrLf
                Next
                MsgBox(sZipCodeAll)
            End If
        End If
    End Sub


    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        Dim i As Integer
        Dim 선택된seq As Integer

        ' An empty grid reloads with seq 0; otherwise the active row's "seq" cell text is
        ' converted with CInt and passed to F목록읽기.
        i = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then
            F목록읽기(0)
            Exit Sub
        End If

        선택된seq = CInt(FpS.Cells(i, m주그리드.pos("seq", True, True)).Text)
        F목록읽기(선택된seq)
    End Sub

    Private Sub Fp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fp.MouseMove, Fp세부.MouseMove
        Me.Timer1.Stop()
        Me.Timer1.Start()

    End Sub
End Class
