Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Excel
Imports FarPoint.Win.Spread.CellType
Imports System.Data
Imports System.Data.Odbc
Imports System.Math
Imports lormeLia
Imports System.Web
Imports systembase.graphic
Imports systembase.cfFile
Imports System.Data.OleDb

Partial Public Class DeskASstat
    Inherits System.Windows.Forms.Form
    Dim ena As System.Data.OleDb.OleDbDataAdapter
    Dim enq As Integer
    Dim enr As Integer
#Region "Display"

    ''' <summary>
    ''' Chooses a screen by the text in column 0 of the active row. Most cases reuse an open form
    ''' found by menuGO.F폼존재 and create one only when it returns Nothing. When cfg숫자 for the
    ''' parent-screen setting is 0, the form becomes an MDI child of n메인폼. A row whose text matches
    ''' no case does nothing.
    ''' </summary>
    Private Sub bt세부내역_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt세부내역.Click
        '특정 Row의 세부 정보를 보여준다...ROW 에서 
        Dim irow As Integer
        Dim AAA As System.Windows.Forms.Form
        Dim ItemG As System.Windows.Forms.Form
        irow = Fp통계S.ActiveRowIndex
        Select Case Fp통계S.Cells(irow, 0).Text
            Case "건강보험공단 청구중"
                ' The two claim rows open their screen only when xJIGWON is "K"; otherwise
                ' clicking them does nothing.
                If xJIGWON = "K" Then
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    AAA = menuGO.F폼존재(DEF건강보험공단통보분, "")
                    If AAA Is Nothing Then AAA = New DeskDownLoad(2, "")
                    If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then AAA.MdiParent = n메인폼
                    AAA.WindowState = FormWindowState.Normal
                    AAA.Show()
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                End If
            Case "의료보호청구중"
                If xJIGWON = "K" Then
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    AAA = menuGO.F폼존재(DEF의료보호통보분, "")
                    If AAA Is Nothing Then AAA = New DeskDownLoad(4, "")
                    If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then AAA.MdiParent = n메인폼
                    AAA.WindowState = FormWindowState.Normal
                    AAA.Show()
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                End If
            Case DEF허가업무실적
                AAA = menuGO.F폼존재(DEF허가업무실적디스크, "")
                If AAA Is Nothing Then AAA = New DeskAspPermit
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then AAA.MdiParent = n메인폼
                AAA.Show()
            Case "특수업종 통계"
                '특수업종 통계 불러내기...
                Dim frm_tome As New Desk특수업종
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then frm_tome.MdiParent = n메인폼
                frm_tome.Show()

            Case "보건소 업무실적"
                AAA = menuGO.F폼존재(DEF보건소업무디스크, "")
                If AAA Is Nothing Then AAA = New DeskLanPermit()
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then AAA.MdiParent = n메인폼
                AAA.WindowState = FormWindowState.Normal
                AAA.Show()
            Case DEF보험자별통계
                Dim frm_test As New DeskDbHosting()
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then frm_test.MdiParent = n메인폼
                frm_test.Show()
            Case DEF문자통계
                ItemG = menuGO.F폼존재(DEF문자전송디스크, "")
                If ItemG Is Nothing Then ItemG = New SMSman(True)
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then ItemG.MdiParent = n메인폼
                ItemG.Show()
            Case DEF팩스통계
                ItemG = menuGO.F폼존재(DEF팩스전송매수, "")
                If ItemG Is Nothing Then ItemG = New FaxCount()
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then ItemG.MdiParent = n메인폼
                ItemG.Show()
            Case DEF이메일통계
                ItemG = menuGO.F폼존재(DEF이메일전송매수, "")
                If ItemG Is Nothing Then ItemG = New eMailCount()
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then ItemG.MdiParent = n메인폼
                ItemG.Show()
            Case "전자세금계산서 통계"
                ItemG = menuGO.F폼존재(DEF전자세금계산서전송, "")
                If ItemG Is Nothing Then ItemG = New eTaxCount()
                If cfg숫자(DEF부모화면, DEF부모화면설정, "") = 0 Then ItemG.MdiParent = n메인폼
                ItemG.Show()
            ' Rewrites the stored 구급번호 values first, then hands the same event arguments to the
            ' double-click handler.
            Case "KAPC방문실적현황", DEF보건소업무
                F설치확인()
                '기존의 보건소 업무를 불러낸다.(방문실적)
                Call CellDoubleClick(eventSender, eventArgs)

        End Select
    End Sub

    ''' <summary>
    ''' Reads every row of 동물구급병원순번정리 and sets 구급번호 to the value that ASCAN값 returns for the row's
    ''' 병원코드 from aJigwon. Changed rows are then written back in one Update call.
    ''' </summary>
    Private Sub F설치확인()
        '다음의 업데이트는 한번만 실행하면 된다
        Dim cmb As OleDb.OleDbCommandBuilder
        Dim Conn As OleDb.OleDbConnection
        Conn = New System.Data.OleDb.OleDbConnection(HostConnStr)

        ena = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM 동물구급병원순번정리 ", Conn)
        ' The command builder produces the UPDATE statement from the SELECT, so the table must
        ' expose a primary key or unique column, or Update fails.
        cmb = New OleDb.OleDbCommandBuilder(ena)
        Dim i, nCo As Integer
        Dim dt1 As DataTable
        dt1 = New DataTable()
        ena.Fill(dt1)
        Dim hosp As String
        Dim dr As DataRow
        Dim old구급번호 As String

        For nCo = i To dt1.Rows.Count - 1
            dr = dt1.Rows(nCo)
            hosp = NullToStr(dr.Item("병원코드"))
            ' Outside "K", a code with no match keeps its old number. Under "K", the empty result
            ' is written, which clears the number.
            old구급번호 = ASCAN값(aJigwon, hosp, 0, 1) : If old구급번호 = "" And xJIGWON <> "K" Then GoTo NextRow
            dr.Item("구급번호") = old구급번호
NextRow:
        Next
        ' Only rows whose values were assigned are sent. The adapter opens and closes the
        ' connection itself.
        ena.Update(dt1)
    End Sub

    ''' <summary>
    ''' Writes label c항목 into a new row, then fills the quantity columns from two queries. sqlMON
    ''' must return one row per month, and sqlDAY one row per day. In both, SENDDATE is matched as
    ''' text, and the count is read from column index 1 of the first matching row.
    ''' </summary>
    Function Fax_Email통계(ByVal c항목 As String, ByVal conn As OleDbConnection, ByRef nRow As Integer, ByVal sqlMON As String, ByVal sqlDAY As String)
        Dim i As Integer
        Dim dt2 As DataTable

        ' nRow is passed by reference, so the caller's counter points at this row after the call.
        nRow = nRow + 1
        Fp통계S.Cells(nRow, fp통계유틸.pos("항목", True, True)).Text = c항목

        '당월실적(수량)
        ena = New System.Data.OleDb.OleDbDataAdapter(sqlMON, conn)
        dt2 = New DataTable()
        ena.Fill(dt2)

        ' LIKE with a trailing % matches every SENDDATE that starts with the SUBS slice of the
        ' DTOC4 text. When no row matches, the cell keeps its previous text and is not zeroed.
        dt2.DefaultView.RowFilter = "SENDDATE LIKE  '" & SUBS(DTOC4(elw, False), 1, 7) & "%'"
        If dt2.DefaultView.Count > 0 Then
            Fp통계S.Cells(nRow, fp통계유틸.pos("당월실적(수량)", True, True)).Text = dt2.DefaultView(0).Item(1)
        End If

        '전월실적(수량)
        dt2.DefaultView.RowFilter = "SENDDATE LIKE  '" & SUBS(DTOC4(elx, False), 1, 7) & "%'"
        If dt2.DefaultView.Count > 0 Then
            Fp통계S.Cells(nRow, fp통계유틸.pos("전월실적(수량)", True, True)).Text = dt2.DefaultView(0).Item(1)
        End If

        '전년도실적(수량)
        dt2.DefaultView.RowFilter = "SENDDATE LIKE  '" & SUBS(DTOC4(ely, False), 1, 7) & "%'"
        If dt2.DefaultView.Count > 0 Then
            Fp통계S.Cells(nRow, fp통계유틸.pos("전년도실적(수량)", True, True)).Text = dt2.DefaultView(0).Item(1)
        End If

        '전전년도실적(수량)
        dt2.DefaultView.RowFilter = "SENDDATE LIKE  '" & SUBS(DTOC4(elz, False), 1, 7) & "%'"
        If dt2.DefaultView.Count > 0 Then
            Fp통계S.Cells(nRow, fp통계유틸.pos("전전년도실적(수량)", True, True)).Text = dt2.DefaultView(0).Item(1)
        End If

        '누계실적(수량)
        dt2.DefaultView.RowFilter = "SENDDATE LIKE  '" & SUBS(DTOC4(ema, False), 1, 7) & "%'"
        If dt2.DefaultView.Count > 0 Then
            Fp통계S.Cells(nRow, fp통계유틸.pos("누계실적(수량)", True, True)).Text = dt2.DefaultView(0).Item(1)
        End If
        '전년누계실적(수량)
        dt2.DefaultView.RowFilter = "SENDDATE LIKE  '" & SUBS(DTOC4(emb, False), 1, 7) & "%'"
        If dt2.DefaultView.Count > 0 Then
            Fp통계S.Cells(nRow, fp통계유틸.pos("전년누계실적(수량)", True, True)).Text = dt2.DefaultView(0).Item(1)
        End If
        '전전년누계실적(수량)
        dt2.DefaultView.RowFilter = "SENDDATE LIKE  '" & SUBS(DTOC4(emc, False), 1, 7) & "%'"
        If dt2.DefaultView.Count > 0 Then
            Fp통계S.Cells(nRow, fp통계유틸.pos("전전년누계실적(수량)", True, True)).Text = dt2.DefaultView(0).Item(1)
        End If
        '//////////////////////////////////
        ena = New System.Data.OleDb.OleDbDataAdapter(sqlDAY, conn)
        dt2 = New DataTable()
        ena.Fill(dt2)
        ' Eight daily columns, suffixes 00 to 07 from STRZERO, each filled by an exact SENDDATE
        ' match with the corresponding 일별날짜 entry.
        For i = 0 To 7
            dt2.DefaultView.RowFilter = "SENDDATE = '" & DTOC4(일별날짜(i), False) & "'"
            If dt2.DefaultView.Count > 0 Then
                Fp통계S.Cells(nRow, fp통계유틸.pos("실적(수량)" & STRZERO(i, 2), True, True)).Text = dt2.DefaultView(0).Item(1)
            End If
        Next
        ' Lets the grid repaint after each row. Other queued UI events can also run at this point.
        System.Windows.Forms.Application.DoEvents()
    End Function
    ''' <summary>
    ''' Counts rows rather than summing values. Each cell is the number of rows whose 통계번호 equals a
    ''' slice of the DTOC text for the date. Passing a table back in dt2 skips the query, so one
    ''' loaded table can feed several rows with different c필터 values. The method returns the table
    ''' it used for that purpose.
    ''' </summary>
    Function F기간통계(ByVal c항목 As String, ByVal conn As OleDbConnection, ByRef nRow As Integer, ByVal sql As String, Optional ByVal dt2 As DataTable = Nothing, Optional ByVal c필터 As String = "") As DataTable
        Dim i As Integer
        Dim dt3 As DataTable
        Dim a2 As OleDb.OleDbDataAdapter
        nRow = nRow + 1
        Fp통계S.Cells(nRow, fp통계유틸.pos("항목", True, True)).Text = c항목
        ' Rows labelled 청구분 or 구매분 are shaded pink.
        If c항목 = "청구분" Or c항목 = "구매분" Then
            Fp통계S.Rows(nRow).BackColor = Color.LightPink
        End If
        If dt2 Is Nothing Then
            a2 = New System.Data.OleDb.OleDbDataAdapter(sql, conn)
            dt3 = New DataTable()
            Try
                a2.Fill(dt3)
            Catch ex As Exception
                F에러리포트("통계표수정위로남기고:" & ex.Message, "통계표수정위로남기고", False)
                Return dt3
            End Try
        Else
            dt3 = dt2
        End If

        '//////////////////////////////////
        For i = 0 To 7
            ' c필터 is joined directly before "통계번호", so a non-empty filter must end with its own
            ' connector (for example "... AND "), or the expression is invalid. The daily columns
            ' compare a five-character slice starting at position 4. The period columns below use
            ' a two-character slice from the same position.
            dt3.DefaultView.RowFilter = c필터 & "통계번호 " & " = '" & SUBS(DTOC(일별날짜(i), False, 0), 4, 5) & "'"
            ' With no match, Count is 0, so unlike Fax_Email통계, every cell here is always
            ' overwritten.
            Fp통계S.Cells(nRow, fp통계유틸.pos("합계" & STRZERO(i, 2), True, True)).Text = dt3.DefaultView.Count
        Next

        '당월실적!
        '//////////////////////////////////
        dt3.DefaultView.RowFilter = c필터 & "통계번호" & " = '" & SUBS(DTOC(elw, False, 0), 4, 2) & "'"
        Fp통계S.Cells(nRow, fp통계유틸.pos("당월실적", True, True)).Text = dt3.DefaultView.Count
        '전월실적!
        '//////////////////////////////////
        dt3.DefaultView.RowFilter = c필터 & "통계번호" & " = '" & SUBS(DTOC(elx, False, 0), 4, 2) & "'"
        Fp통계S.Cells(nRow, fp통계유틸.pos("전월실적", True, True)).Text = dt3.DefaultView.Count

        '전년도실적
        '//////////////////////////////////
        dt3.DefaultView.RowFilter = c필터 & "통계번호" & " = '" & SUBS(DTOC(ely, False, 0), 4, 2) & "'"
        Fp통계S.Cells(nRow, fp통계유틸.pos("전년도실적", True, True)).Text = dt3.DefaultView.Count
        '전전년도실적
        '//////////////////////////////////
        dt3.DefaultView.RowFilter = c필터 & "통계번호" & " = '" & SUBS(DTOC(elz, False, 0), 4, 2) & "'"
        Fp통계S.Cells(nRow, fp통계유틸.pos("전전년도실적", True, True)).Text = dt3.DefaultView.Count

        '누계실적!
        '//////////////////////////////////
        dt3.DefaultView.RowFilter = c필터 & "통계번호" & " = '" & SUBS(DTOC(ema, False, 0), 4, 2) & "'"
        Fp통계S.Cells(nRow, fp통계유틸.pos("누계실적", True, True)).Text = dt3.DefaultView.Count
        '전년누계실적!
        '//////////////////////////////////
        dt3.DefaultView.RowFilter = c필터 & "통계번호" & " = '" & SUBS(DTOC(emb, False, 0), 4, 2) & "'"
        Fp통계S.Cells(nRow, fp통계유틸.pos("전년누계실적", True, True)).Text = dt3.DefaultView.Count
        '전전년누계실적!
        '//////////////////////////////////
        dt3.DefaultView.RowFilter = c필터 & "통계번호" & " = '" & SUBS(DTOC(emc, False, 0), 4, 2) & "'"
        Fp통계S.Cells(nRow, fp통계유틸.pos("전전년누계실적", True, True)).Text = dt3.DefaultView.Count
        System.Windows.Forms.Application.DoEvents()
        Return dt3
    End Function

    Private Sub TabControl1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabControl1.SelectedIndexChanged
    End Sub
    Private Sub bt새로고침서비스_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bt새로고침서비스.Click
        ' Rebuilds the whole grid through F조회.
        Call F조회()
    End Sub
    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        ' Changes are acted on only while is로드완료 is True. At those times enq and enr are reset to 0
        ' and Enable_disable(False) is called.
        If is로드완료 = True Then
            enq = 0 : enr = 0
            Enable_disable(False)
        End If
    End Sub
#End Region

End Class
