#Region "Imports"

Imports FarPoint.Win.Spread

Imports System.Data.OleDb
#End Region

Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

#Region "변수"

    Private mbo신규 As Boolean
    Private m거래처 As String
    Private m담당자 As String
    Private m서버등록시간 As DateTime
    Private mfu As fp유틸
    Private mbo수정 As Boolean
    Private mbo자동수정 As Boolean
    Private aModi As String()
    Private ms_안내옵션 As String

#End Region

#Region "자동수정"
    ''' <summary>
    ''' Only runs when ALLOC.사용중(1304) returns False and mbo수정 is set. For each grid row whose
    ''' 수신전화종류 is "휴대전화", it looks up the 거래처 record whose 거래처_코드 equals that row's phone number and
    ''' writes the row's 통화_초 text into 통화시간1. Rows with a blank number, or with no matching record,
    ''' are left alone.
    ''' </summary>
    Private Sub 자동수정실행(Optional ByVal bo실행 As Boolean = True)
        If ALLOC.사용중(1304) = True Then
        Else
            If mbo수정 = False Then Return
            Dim da As OleDbDataAdapter
            Dim cb As OleDbCommandBuilder
            Dim cn As OleDbConnection = New OleDbConnection(ConnStr)
            Dim dt As DataTable

            Dim i As Integer
            Dim strSql As String = ""
            Dim str전번호 As String = ""

            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, mfu.pos("수신전화종류", True, True)).Text = "휴대전화" Then

                    str전번호 = fpS.Cells(i, mfu.pos("수신전화번호", True, True)).Text

                    ' OleDb binds "?" placeholders by position, so the parameter name added below
                    ' is only a label.
                    strSql = "SELECT * From 거래처 " & _
                    " WHERE 거래처_코드 = ?"

                    da = New OleDbDataAdapter(strSql, cn)
                    da.SelectCommand.Parameters.AddWithValue("@거래처_코드", str전번호)
                    ' The command builder derives the UPDATE that da.Update runs from this SELECT,
                    ' so the query must keep returning the table's key columns.
                    cb = New OleDbCommandBuilder(da)
                    dt = New DataTable
                    da.Fill(dt)
                    If Trim(str전번호) <> "" AndAlso dt.Rows.Count > 0 Then

                        With dt.Rows(0)
                            .Item("통화시간1") = fpS.Cells(i, mfu.pos("통화_초", True, True)).Text
                        End With

                        da.Update(dt)

                        ' The flag is cleared after the first saved row, but the loop still goes
                        ' on through the remaining rows.
                        mbo수정 = False

                    End If
                End If
            Next i
        End If


    End Sub
#End Region

    Private Sub bt지우기_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Setting the row count to zero clears every row of the grid.
        fpS.RowCount = 0
    End Sub

#Region "수정"


    Private Sub btMAC복사_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Works only when ALLOC.사용중(1308) returns True. It fills xMAC복사 with the signed-in account
        ' in slot 0 and blanks in slots 1 to 3, then sets x상담창_상호검색 from that account.
        If ALLOC.사용중(1308) = True Then
            Me.m서버등록시간 = Now

            If m담당자 = "" Then
                SIGN("로그인 계정이 없습니다.", 2, "옵션", True, False, True)
                Return
            Else
                xMAC복사(0) = m담당자 : xMAC복사(1) = "" : xMAC복사(2) = "" : xMAC복사(3) = ""
                SIGN(xMAC복사(0), 1, "옵션", False, False, True)
                x상담창_상호검색 = F순상호(xMAC복사(0))

            End If
        End If
    End Sub

#End Region

    Private Sub bt메신저_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Without a signed-in account it shows a message and stops. Otherwise all three
        ' OCommMsgBank search fields get the same F순상호 result for the account.
        Me.m서버등록시간 = Now

        If m담당자 = "" Then
            SIGN("로그인 계정이 없습니다.", 2, "옵션", True, False, True)
            Return
        Else

            OCommMsgBank.상호검색 = F순상호(m담당자)
            OCommMsgBank.상호검색_용지메신저용 = F순상호(m담당자)
            OCommMsgBank.상호검색_전자충전용 = F순상호(m담당자)

            SIGN(OCommMsgBank.상호검색, 1, "옵션", False, False, True)

        End If
    End Sub

    Private Sub bt이체등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt이체등록.Click
        Me.m서버등록시간 = Now
        F독립폼관리(New CustTeltaDex10, "", False, False)

    End Sub

    Private Sub cb입출금_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb입출금.SelectedIndexChanged

        ' When mbo신규 is False, the handler returns before doing anything.
        If mbo신규 = False Then Return

    End Sub

    Private Sub bt액셀출력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt액셀출력.Click
        ' Runs only when ALLOC.사용중(1312) returns False. The file name is the export folder, then
        ' x가상시계 formatted as "MM월 dd일", then "_문자발신DB.xls", so a second export on the same day
        ' reuses the name.
        If ALLOC.사용중(1312) = True Then
        Else
            Me.m서버등록시간 = Now

            Dim str폴더 As String = F엑셀파일저장폴더()
            Dim str부서명 As String

            str부서명 = str폴더 & "\" & Format(x가상시계, "MM월 dd일") & "_문자발신DB.xls"

            Dim i As Integer, j As Integer
            ' The copy sheet takes the grid's row count, but its own column count decides how many
            ' columns are copied. Only cell text is carried over.
            fpCopyS.RowCount = fpS.RowCount
            ' Unprotecting lets the copy loop write into every cell.
            fpCopyS.Protect = False

            For i = 0 To fpS.RowCount - 1
                For j = 0 To fpCopyS.Columns.Count - 1
                    fpCopyS.Cells(i, j).Text = fpS.Cells(i, j).Text

                Next j
            Next i
            Try
                fpCopy.SaveExcel(str부서명, FarPoint.Excel.ExcelSaveFlags.NoFlags)
                MsgBox("Save Excel : " & str부서명)
            Catch ex As Exception
                MsgBox("Save Excel : 실패")
                Return
            End Try
            If fpCopy.IsExcelFile(str부서명) = False Then
                MsgBox("[엑셀변환]엑셀파일이 아닙니다!")
            End If
            F엑셀실행(str부서명)

        End If
    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp

        ' Enter marks the key as handled and clears mbo자동수정. Focus then moves off the text box
        ' before the same lookup as the button runs.
        If e.KeyCode = Keys.Return Then
            e.Handled = True

            Me.mbo자동수정 = False

            bt더미.Focus()
            bt거래처_Click(sender, e)

        End If
    End Sub

    Private Sub bt거래처_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        ' Returns at once when ALLOC.사용중(1316) is True. The text box content is passed as the
        ' starting search for the 거래처목록 browser.
        If ALLOC.사용중(1316) = True Then Return
        Me.m서버등록시간 = Now
        Dim gc As XBROW = New XBROW("거래처목록", False, tb거래처.Text, "")

        If gc.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim sta(2) As String

            ' Only the first selected row is used, and its first three columns are read as code,
            ' name and a third value.
            sta(0) = gc.retArr(0, 0)
            sta(1) = gc.retArr(0, 1)
            sta(2) = gc.retArr(0, 2)
            Dim staMsg() As String = sta
            ' The selection is accepted only when drVAL of the code is above zero. Otherwise aModi
            ' and the text box keep their earlier values.
            If drVAL(staMsg(0), True) > 0 Then
                aModi(0) = staMsg(0).ToString : aModi(1) = staMsg(1).ToString : aModi(2) = staMsg(2).ToString
                ' The order matters here. Setting tb거래처.Text raises TextChanged, which blanks
                ' lb거래처코드, so the code label has to be written afterwards.
                tb거래처.Text = staMsg(1).ToString : lb거래처코드.Text = staMsg(0).ToString : ms_안내옵션 = ";거래처"

            End If
        End If

    End Sub


#Region "전번호"

    Private Sub bt전번호_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs only when ALLOC.사용중(1320) returns True and the grid has rows. The active row's 순서
        ' value picks the 통화 record to reset.
        If ALLOC.사용중(1320) = True Then
            If fpS.RowCount = 0 Then Exit Sub
            Dim da As OleDbDataAdapter
            Dim cb As OleDbCommandBuilder
            Dim cn As OleDbConnection
            Dim dt As DataTable



            Dim intRow As Integer = fpS.ActiveRowIndex
            m거래처 = fpS.Cells(intRow, mfu.pos("순서", True, True)).Text

            If MsgBox(fpS.Cells(intRow, mfu.pos("수신전화종류", True, True)).Text & " : " & fpS.Cells(intRow, _
            mfu.pos("수신전화번호", True, True)).Text & " 전화번호를 삭제하시겠습니까?", MsgBoxStyle.YesNo, "레코드삭제") = MsgBoxResult.No Then Exit Sub

            cn = New OleDbConnection(ConnStr)
            Dim strSql As String = ""

            Try
                strSql = "SELECT * From 통화 " & _
                " WHERE 순서 = ?"


                da = New OleDbDataAdapter(strSql, cn)
                da.SelectCommand.Parameters.AddWithValue("@순서", m거래처)
                cb = New OleDbCommandBuilder(da)
                dt = New DataTable
                da.Fill(dt)
                ' A match clears DB입력 to 0 and 입력일 to an empty string. With no match, Update has
                ' no changes to write.
                If Trim(m거래처) <> "" AndAlso dt.Rows.Count > 0 Then
                    dt.Rows(0).Item("DB입력") = 0
                    dt.Rows(0).Item("입력일") = ""
                End If
                da.Update(dt)
                ' Both grid flags are reset whenever Update succeeds, even when no 통화 record
                ' matched.
                fpS.Cells(intRow, mfu.pos("기록완료", True, True)).Text = CStr(0)
                fpS.Cells(intRow, mfu.pos("작업", True, True)).Text = CStr(0)

            Catch ex As Exception
                lb안내.Text = "바로가기 실패!" & ex.Message
                Exit Sub
            End Try

            lb안내.Text = "번호삭제 :: " & fpS.Cells(intRow, mfu.pos("수신전화번호", True, True)).Text
        End If


    End Sub

#End Region

#Region "연가입"

    Private Sub tb거래처_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처.TextChanged
        Me.m서버등록시간 = Now
        ' Any edit blanks the shown code, so the label only holds a code that came from a dialog
        ' selection.
        lb거래처코드.Text = ""

    End Sub

    Private Sub bt구룹_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' aModi(0) holds the code stored by bt거래처_Click. A value of zero or one that isn't numeric
        ' means no customer has been chosen yet.
        If drVAL(aModi(0), True) = 0 Then
            MsgBox("거래처가 선택되지 않았습니다.!")
            Exit Sub
        End If

        Dim wFrm As GUR_HIS = New GUR_HIS(CInt(drVAL(aModi(0), True)), 0)
        wFrm.MinimizeBox = False
        wFrm.ShowDialog()

    End Sub

    Private Sub bt구룹담당_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If drVAL(aModi(0), True) = 0 Then
            MsgBox("거래처가 선택되지 않았습니다.!")
            Exit Sub
        End If

        Dim wFrm As GURMAN = New GURMAN
        ' The chosen customer code is handed over through mCust before the dialog opens.
        wFrm.mCust = CInt(drVAL(aModi(0), True))
        wFrm.MinimizeBox = False
        wFrm.ShowDialog()

    End Sub

    Private Sub bt거래처파일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If drVAL(aModi(0), True) = 0 Then
            MsgBox("거래처가 선택되지 않았습니다.!")
            Exit Sub
        End If

        ' F거래처화면 builds the customer form for the chosen code, and it is shown as a modal dialog.
        Dim wFrm As Form = F거래처화면("FORM", CInt(drVAL(aModi(0), True)), 0, 0)
        wFrm.MinimizeBox = False
        wFrm.ShowDialog()

    End Sub

    Private Sub bt최근거래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Works only when ALLOC.사용중(1324) returns True. wFrm is typed as Object, so InitD,
        ' Btn_Haeje and bt수정_Click are resolved at run time.
        If ALLOC.사용중(1324) = True Then

            Dim wFrm As Object = New GuraeGet("FORM", 0, 0, 0)

            Dim rtn As Integer
            ' The text box value is passed as both arguments. A positive result is treated as a
            ' customer number, and anything else ends the handler.
            rtn = wFrm.InitD(tb거래처.Text, tb거래처.Text)

            If rtn > 0 Then
                wFrm = F거래처화면("FORM", rtn, 0, 0)
                wFrm.Btn_Haeje = False

                wFrm.ShowDialog()

                ' An OK result runs the customer form's save handler. Any other result opens a
                ' single-select 거래처목록 browser positioned on the same number.
                If wFrm.DialogResult = Windows.Forms.DialogResult.OK Then

                    wFrm.bt수정_Click()

                Else
                    wFrm = New XBROW("거래처목록", True, "", "")
                    wFrm.Chk_Single = True
                    wFrm.ShowDialogXR(rtn)

                End If

            End If
        End If
    End Sub
#End Region

End Class
