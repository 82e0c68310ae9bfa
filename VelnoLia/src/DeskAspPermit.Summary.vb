Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

#Region " 승인처리 "
    ''' <summary>
    ''' Counts rows per 사용자 and shows a summary box. The period comes from the active row's 제품 cell
    ''' and each row's 청구월 cell, both passed through util.drLEFT with 5 for "년월" or 8 for "일". With
    ''' "전체", every row counts.
    ''' </summary>
    Private Sub ekm(ByVal e구분 As String)

        Dim r As Integer = FpS.ActiveRowIndex
        Dim e제품 As String

        e제품 = Me.FpS.Cells(r, ehz.pos("제품", True, True)).Text
        Dim e청구여부 As String = ""
        Dim e사번 As String = ""
        Dim e사용자 As String = ""
        Dim arEid As New ArrayList
        Dim arCnt As New ArrayList
        Dim i, j As Int32
        Dim iCntAll, iDup As Int32
        Dim x As String


        If e구분 = "년월" Then
            e제품 = util.drLEFT(e제품, 5)
        ElseIf e구분 = "일" Then
            e제품 = util.drLEFT(e제품, 8)
        Else
            e제품 = "전체"
        End If

        For i = 0 To FpS.Rows.Count - 1

            e청구여부 = FpS.Cells(i, ehz.pos("청구월", True, True)).Text
            e사번 = FpS.Cells(i, ehz.pos("사번", True, True)).Text

            If e구분 = "년월" Then
                e청구여부 = util.drLEFT(e청구여부, 5)
            ElseIf e구분 = "일" Then
                e청구여부 = util.drLEFT(e청구여부, 8)
            End If

            If (e구분 = "전체") Or (e제품 = e청구여부) Then
                e사용자 = Me.FpS.Cells(i, ehz.pos("사용자", True, True)).Text

                ' arEid and arCnt are parallel lists. Position j in arEid names the user whose
                ' {rows, rows with 사번} pair sits at position j in arCnt.
                j = arEid.IndexOf(e사용자)

                If j = -1 Then
                    arEid.Add(e사용자)
                    arCnt.Add({0, 0})
                    j = arCnt.Count - 1
                End If

                ' Option Strict Off allows late binding, so the Integer array element can be read
                ' and written through the ArrayList's Object item.
                arCnt.Item(j)(0) = arCnt.Item(j)(0) + 1
                iCntAll += 1

                ' A row counts as 중복 when its 사번 cell holds any non-blank text.
                If e사번.Trim.Length > 0 Then
                    arCnt.Item(j)(1) = arCnt.Item(j)(1) + 1
                    iDup += 1
                End If
            End If

        Next

        x = ""

        For i = 0 To arEid.Count - 1
            ' Each line shows total rows, then rows without 사번. Example: user A with 사번 "1" and a
            ' blank, and user B with a blank, give "[A]2-1건" and "[B]1-1건", then 중복 1, 진단금지 2,
            ' 전체대상 3.
            x = x & "[" & arEid.Item(i) & "]" & arCnt.Item(i)(0) & "-" & (arCnt.Item(i)(0) - arCnt.Item(i)(1)) & "건" & vbCr & vbLf
        Next
        x = x & "중복 : " & iDup.ToString & "건 " & vbCr & vbLf
        x = x & "진단금지 : " & (iCntAll - iDup).ToString & "건 " & vbCr & vbLf
        x = x & "전체대상 : " & iCntAll.ToString & "건 " & vbCr & vbLf

        MsgBox(x, MsgBoxStyle.Information, e제품)

    End Sub
    ''' <summary>
    ''' Reads the active row, checks the server-clock deadline, asks for confirmation, sets 키종료 in
    ''' Use키 on the host database, writes a log to the other database, then calls eim with the row's
    ''' 번호.
    ''' </summary>
    Private Sub bt승인종료_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt승인종료.Click

        Dim r As Integer = FpS.ActiveRowIndex
        ' Stops on an empty grid before any cell read uses the active row.
        If FpS.RowCount = 0 Then Exit Sub

        Dim e번호 As Int32
        Dim e승인일시, e사번, e부서코드 As String
        Dim e종료사번 As String
        Dim e사용자수 As Int32
        Dim e종료일자 As String
        Dim e청구여부 As String
        Dim e프로그램 As String
        Dim e포맷 As String
        Dim e청구일자 As String
        Dim e구분명 As String
        Dim e사번명 As String
        Dim b중복 As Boolean


        Dim iKey As Int32

        Dim conn As OleDbConnection


        ' Option Strict Off converts the cell text to Int32 implicitly. Blank or non-numeric text
        ' throws here, before any dialog appears.
        e번호 = FpS.Cells(r, ehz.pos("번호", True, True)).Text
        e승인일시 = FpS.Cells(r, ehz.pos("승인일시", True, True)).Text
        e사번 = FpS.Cells(r, ehz.pos("사번", True, True)).Text
        e부서코드 = FpS.Cells(r, ehz.pos("부서코드", True, True)).Text

        e사번명 = FpS.Cells(r, ehz.pos("사용자명", True, True)).Text

        e사용자수 = CInt(Me.up사용자수.Value)
        e종료일자 = util.DTOC4(Me.dt1.Value, False)
        iKey = FpS.Cells(r, ehz.pos("키", True, True)).Value
        e청구여부 = FpS.Cells(r, ehz.pos("청구월", True, True)).Text
        e프로그램 = CStr(FpS.Cells(r, ehz.pos("프로그램", True, True)).Text)
        e포맷 = CStr(util.drVAL(FpS.Cells(r, ehz.pos("포맷", True, True)).Text, True))
        e청구일자 = FpS.Cells(r, ehz.pos("청구일자", True, True)).Text
        e구분명 = FpS.Cells(r, ehz.pos("구분명", True, True)).Text

        e종료사번 = Me.eib(cb제품명.SelectedIndex)

        ' The two values are compared as strings, so the ordering is correct only when both share
        ' one fixed-width layout.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox("키종료시한을 넘어서 신청할 수 없습니다")
            Exit Sub
        End If

        ' A row with a positive 키 and a non-blank 청구월 ends the method after the dialog, whichever
        ' answer is given. Only the Else path reaches the update.
        If (iKey > 0) And (e청구여부.Trim.Length > 0) Then
            If MsgBox("[" & e청구일자 & "]에 청구된 건입니다." & vbCr & vbLf & _
                "키 종료일이 [" & util.DTOC4(Today.AddDays(-1), False) & "]로 설정되어 있습니다." _
                & vbCr & vbLf & "종료일을 변경합니다 : " & e사번, _
                MsgBoxStyle.YesNo, "[" & e승인일시 & "-" & e번호 & "]") = MsgBoxResult.No Then Exit Sub
            b중복 = True
            Exit Sub
        Else
            If e사번명.Trim.Length = 0 Then
                MsgBox("신규등록은 승인종료할 수 없습니다", MsgBoxStyle.Critical, "[" & e승인일시 & "-" & e번호 & "]")
                Exit Sub
            End If
            If MsgBox("[" & e구분명 & "-" & config.xJIGWON명 & "-" & e프로그램 & "-" & e포맷 & "] [" & _
                e청구일자 & "]에 청구하는 건입니다." & vbCr & vbLf & _
                "키 종료일이 [" & util.DTOC4(Today.AddDays(-1), False) & "]로 설정되어 있습니다." _
                & vbCr & vbLf & "종료일을 변경합니다 : " & e사번, _
                MsgBoxStyle.YesNo, "[" & e승인일시 & "-" & e번호 & "]") = MsgBoxResult.No Then Exit Sub

        End If

        b중복 = False
        conn = New OleDbConnection(config.HostConnStr)

        Dim S As String
        Dim objAdapter As OleDbDataAdapter
        Dim objBuilder As OleDbCommandBuilder
        Dim objTable As DataTable
        Dim objRow As DataRow

        ' 번호 has already passed the Int32 conversion, so only digits reach the query text.
        S = "SELECT * FROM Use키 WHERE 번호 = " & e번호

        objAdapter = New OleDbDataAdapter(S, conn)
        ' The builder derives the UPDATE for objAdapter.Update from this SELECT, which needs Use키
        ' to expose a primary key or unique column. conn is never opened here, so Fill and Update
        ' open and close it themselves.
        objBuilder = New OleDbCommandBuilder(objAdapter)

        objTable = New DataTable
        objAdapter.Fill(objTable)
        If objTable.Rows.Count > 0 Then
            objRow = objTable.Rows(0)
            ' The key end date is set to yesterday, the same value the dialog showed.
            objRow("키종료") = util.DTOC4(Today.AddDays(-1), False)
            ' PC is overwritten with F암호걸기 of the old PC, SN1 and SN2 joined together. Running
            ' this twice on one row feeds the already replaced PC back in.
            objRow("PC") = FEncry.F암호걸기(objRow("PC") & objRow("SN1") & objRow("SN2"), False)
            objRow("주소") = config.xCPU
            objRow("처리") = config.xJIGWON명 & "-" & Format(config.x가상시계, "yyyy/MM/dd")
            objAdapter.Update(objTable)
            objRow = Nothing

        End If

        ' The log goes to config.ConnStr, separate from the host update, so a failed log leaves
        ' the changed key in place. The log is written even when no Use키 row matched 번호.
        conn = New OleDbConnection(config.ConnStr)
        conn.Open()
        MainUt.F작업로그기록(conn, _
            e승인일시 & "-" & e번호 & "-" & _
            e구분명 & "-" & _
            config.xJIGWON명 & "-" & _
            e프로그램 & "-" & _
            e포맷 & "-" & _
            e청구일자 & "-" & _
            "내부-외주" & "-" & _
            util.DTOC4(Today.AddDays(-1), False) & "-" & e사번, 12, False, "", 0, "")
        conn.Close()


        ' Runs only after both the update and the log have completed.
        eim(e번호)

    End Sub
#End Region


End Class
