Option Strict Off
Option Explicit On

Imports System.Drawing.Color
Imports dNet.BasePass
Imports dNet.BaseClass
Imports VelnoLia.util

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True just before F목록새로고침 runs from the 맞춤제작 button.
    ''' </summary>
    Private is맞춤제작 As Boolean
    ''' <summary>
    ''' Key of the orders row whose strmsn the deposit button rewrites.
    ''' </summary>
    Private orderIdx As Integer
    Private 선택주문 As COrderMsn
    Private fpUtil As fp유틸

    Private Sub bt입금선택_Click(sender As Object, e As EventArgs) Handles bt입금선택.Click
        If Fp계좌조회S.RowCount = 0 Then
            Exit Sub
        End If


        Dim APT As String
        ' All values come from the active row, with column indexes looked up by header text
        ' through fpUtil.pos.
        Dim R0 As Integer : R0 = Fp계좌조회S.ActiveRowIndex
        APT = Fp계좌조회S.Cells(R0, fpUtil.pos("정산안내맞춤제작", True, True)).Text
        Dim style = Fp계좌조회S.Cells(R0, fpUtil.pos("입금일", True, True)).Text
        Dim spos = Fp계좌조회S.Cells(R0, fpUtil.pos("예금주", True, True)).Text

        Dim amt = Fp계좌조회S.Cells(R0, fpUtil.pos("입금액", True, True)).Text.Trim
        ' An order that already has a 입금일자 gets a labelled prompt warning that it was already
        ' processed; otherwise only the bare values are shown. Answering No in either case leaves
        ' before any database work.
        If 선택주문.입금일자.Trim <> "" Then
            If MsgBox("입금일자   : " & style & vbCrLf _
            & "입금예금주 : " & spos & vbCrLf _
            & "입금액     : " & amt & vbCrLf _
            & "※ 이미 입금처리된 정산서입니다.", MsgBoxStyle.YesNo, "[" + read거래처정보("거래처주문명") + "] 거래처 정산서의 입금 업데이트 - 선택처리 하시겠습니까?") = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If MsgBox(style & vbCrLf _
            & spos & vbCrLf _
            & amt & vbCrLf, MsgBoxStyle.YesNo, "[" + read거래처정보("거래처주문명") + "] 거래처 정산서의 입금 업데이트 - 선택처리 하시겠습니까?") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The connection is opened outside the Try, and the Finally always closes it.
        Dim CN As New System.Data.OleDb.OleDbConnection(config.HostConnStr) : CN.Open()

        Dim sq As String
        Dim DA As System.Data.OleDb.OleDbDataAdapter
        Dim CMD As System.Data.OleDb.OleDbCommandBuilder
        Dim DT As System.Data.DataTable
        Dim rstr As String
        Dim CO As COrderMsn

        sq = "select * from orders where idx=" & orderIdx

        DA = New System.Data.OleDb.OleDbDataAdapter(sq, CN)
        ' The command builder lets DA.Update write the changed strmsn back to the row that was
        ' filled.
        CMD = New System.Data.OleDb.OleDbCommandBuilder(DA)
        DT = New System.Data.DataTable
        Try
            ' If no row matches orderIdx, Rows(0) throws and the Catch logs and shows the error, so
            ' nothing is written.
            DA.Fill(DT) : rstr = util.NullToStr(DT.Rows(0).Item("strmsn"))

            ' The order message is decoded, its deposit fields are overwritten from the selected
            ' row, and then it is re-encoded into strmsn.
            CO = New COrderMsn : CO.Decoding(rstr)
            CO.입금여부 = "Y"
            CO.예금주 = spos
            CO.입금일자 = util.SUBS(util.STRT(util.drLEFT(style, 10), ".", ""), 3, 6)
            ' Commas are stripped before CInt, so "1,250,000" becomes 1250000. Text that is not
            ' numeric throws into the Catch.
            CO.입금액 = CInt(util.STRT(amt.Trim, ",", ""))
            CO.ID1 = APT.Trim
            rstr = CO.Encoding()

            DT.Rows(0).Item("strmsn") = rstr
            DA.Update(DT)
            ' icp reuses the still-open connection after the update.
            icp(CN)
        Catch ex As System.Exception
            util.F에러리포트("FUNCTON  입금선택 ERR [UPDATE orders Where idx=" + sq + "]" + ex.Message, "금액비교.log", False)
            MsgBox("입금 업데이트가 저장되지 않았습니다." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            CN.Close()
        End Try
    End Sub

    Private Sub bt맞춤제작_Click(sender As Object, e As EventArgs) Handles bt맞춤제작.Click
        Dim CN As New System.Data.OleDb.OleDbConnection(config.HostConnStr) : CN.Open()
        ' The flag is set before F목록새로고침 so that F목록새로고침 sees it during this call.
        is맞춤제작 = True
        F목록새로고침(CN, -5)
        CN.Close()
    End Sub


    Private Sub Fp계좌조회_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp계좌조회.CellClick

        If Fp계좌조회S.RowCount = 0 Then
            Exit Sub
        End If

        ' Clicking any cell of a row checks that row's deposit against the client's unpaid
        ' balance.
        Dim R0, C0 As Integer : R0 = e.Row : C0 = e.Column
        입금액비교(R0)
    End Sub


    Private Sub 입금액비교(aKr As Integer)
        Dim 입금, 미입금 As Integer

        입금 = CInt(util.drVAL(Fp계좌조회S.Cells(aKr, fpUtil.pos("입금액", True, True)).Text, True))
        미입금 = CInt(util.drVAL(read거래처정보("미입금액"), True))

        ' For example, a deposit of 50000 against an unpaid balance of 48000 shows the message and
        ' turns the label red. Equal amounts leave the label's earlier text unchanged.
        If 입금 <> 미입금 Then


            Dim NoGap As String = "입금 <> 미입금 (" + util.TRG(입금, config.xxPICGUM, "").Trim + " <> " + util.TRG(미입금, config.xxPICGUM, "").Trim + ") 입니다."
            MsgBox(NoGap)
            lb안내.Text = NoGap
            lb안내.ForeColor = Color.Red
            Exit Sub

        End If
    End Sub


    Private Sub ctm보기_Click(sender As Object, e As EventArgs) Handles _
                    ctm맞춤제작보기.Click, _
                    ctm제외보기.Click
        ' The menu check state is flipped first, so the refresh sees the new state.
        With DirectCast(sender, MenuItem) : .Checked = Not .Checked
            bt새로고침_Click(sender, e)
        End With
    End Sub

    Private Sub bt검색지우기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색지우기.Click
        ' Only the search text is cleared.
        tb검색.Text = ""
    End Sub
End Class
