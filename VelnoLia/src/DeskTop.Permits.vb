' Handles service records, item picking and the permission menus for the customer and item held in
' intCUS and intITM. A click on the item sheet sets intITM. The service-record button needs both
' values and non-blank text. It inserts a record under a new number, and for one item code it also
' writes a linked record to the host database and stores that record's id locally. The permission
' menus open their forms with intCUS. One menu edits two customer values through the JIGWON dialog
' and writes them back.
Imports dzNet
Imports system.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices
Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj


Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A value of 0 means no customer or item is chosen, and bt상담기록_Click and mn기타승인위임_Click stop
    ''' on it. Fp품목_CellClick sets intITM from the clicked row.
    ''' </summary>
    Private intCUS As Integer
    Private intITM As Integer
    ''' <summary>
    ''' Header-to-column lookup that Fp품목_CellClick uses to find the item-code cell.
    ''' </summary>
    Private fp As fp유틸
    ''' <summary>
    ''' Sent to the host database in the linked record. The local of the same name in mn기타승인위임_Click
    ''' hides this field, so assignments there leave it unchanged.
    ''' </summary>
    Private strHDSN As String


#Region "tbsvcIOsheet"

    ''' <summary>
    ''' Runs only when e6EgGHlmH(3060) is True. The customer, item and text checks come first, in
    ''' that order. Each failure shows a SIGN message and, for customer and text, moves focus,
    ''' before any connection is opened.
    ''' </summary>
    Private Sub bt상담기록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상담기록.Click
        If e6EgGHlmH(3060) Then
            Dim nextS상담 As Integer = 0
            Dim commS상담 As OleDbCommand

            If intCUS = 0 Then
                SIGN(eaFkVdCf4(717022), 1, eaFkVdCf4(717046), True, False, True)
                tb거래처검색.Focus()
                Exit Sub
            End If
            If intITM = 0 Then
                SIGN(eaFkVdCf4(717058), 1, eaFkVdCf4(717080), True, False, True)
                Exit Sub
            End If
            If tb서비스내역.Text.Trim() = "" Then
                Sign(eaFkVdCf4(717092), 1, eaFkVdCf4(717120), True, False, True)
                tb서비스내역.Focus()
                Exit Sub
            End If

            Dim connS상담 As New OleDbConnection(ConnStr)
            Dim S상담 As New TIOSHEET
            connS상담.Open()
            Try
            ' TIOSHEET is created only to get the next number from F신규번호 for today's DTOC date
            ' text, and it is disposed right after.
            Dim newS상담 As Integer = S상담.F신규번호(connS상담, DTOC(config.x서버시계, False, 0), "", "", True)
            S상담.Dispose()


            commS상담 = connS상담.CreateCommand()
            ' OleDb binds parameters by position, so the order of these Add calls must match the
            ' placeholders in the statement built below. Adding, removing or reordering one shifts
            ' every value after it.
            commS상담.Parameters.Add(eaFkVdCf4(717132), OleDbType.Integer).Value = newS상담
            commS상담.Parameters.Add(eaFkVdCf4(717144), OleDbType.Integer).Value = 0
            commS상담.Parameters.Add(eaFkVdCf4(717162), OleDbType.VarChar, 8).Value = DTOC(config.x서버시계, False, 0)
            commS상담.Parameters.Add(eaFkVdCf4(717178), OleDbType.Integer).Value = intITM
            commS상담.Parameters.Add(eaFkVdCf4(717200), OleDbType.Integer).Value = intCUS
            commS상담.Parameters.Add(eaFkVdCf4(717214), OleDbType.Integer).Value = config.xKIND.AS상
            commS상담.Parameters.Add(eaFkVdCf4(717228), OleDbType.VarChar, 255).Value = tb서비스내역.Text
            commS상담.Parameters.Add(eaFkVdCf4(717242), OleDbType.[Decimal]).Value = 0
            commS상담.Parameters.Add(eaFkVdCf4(717258), OleDbType.[Decimal]).Value = 1
            commS상담.Parameters.Add(eaFkVdCf4(717268), OleDbType.[Decimal]).Value = 0
            commS상담.Parameters.Add(eaFkVdCf4(717280), OleDbType.[Decimal]).Value = 0
            commS상담.Parameters.Add(eaFkVdCf4(717292), OleDbType.Integer).Value = cfg영업고정코드
            commS상담.Parameters.Add(eaFkVdCf4(717302), OleDbType.Integer).Value = 0
            commS상담.Parameters.Add(eaFkVdCf4(717320), OleDbType.[Decimal]).Value = 0
            commS상담.Parameters.Add(eaFkVdCf4(717332), OleDbType.VarChar, 255).Value = TimeStamp()
            commS상담.Parameters.Add(eaFkVdCf4(717348), OleDbType.Integer).Value = 0

            ' The statement text includes the server clock's year, passed through cYY. The record
            ' therefore goes to whatever the year part names for the current server year.
            commS상담.CommandText = eaFkVdCf4(717364) & cYY(x서버시계.Year) & eaFkVdCf4(717396) & _
                                    REPL(eaFkVdCf4(717590), 15) & eaFkVdCf4(717598)

            ' The insert runs first, then a second statement on the same command reads nextS상담.
            ' Both run on this connection in that order. On any error the message is shown and the
            ' sub exits, and the outer Finally still disposes the connection.
            Try
                commS상담.ExecuteNonQuery()

                commS상담.CommandText = eaFkVdCf4(717606)
                nextS상담 = commS상담.ExecuteScalar()

            Catch ex As Exception
                MsgBox(ex.Message & eaFkVdCf4(717644))
                Exit Sub
            End Try


            ''##gura7000 데이터 동기화 오류 수정

            If intITM = 1422 Then
                Dim connGura As New OleDbConnection(HostConnStr)
                Dim nextGura As Integer = 0

                connGura.Open()

                commS상담 = connGura.CreateCommand()
                commS상담.Parameters.Add(eaFkVdCf4(717660), OleDbType.VarChar, 50).Value = eaFkVdCf4(717678)
                commS상담.Parameters.Add(eaFkVdCf4(717684), OleDbType.VarChar, 50).Value = strHDSN
                commS상담.Parameters.Add(eaFkVdCf4(717702), OleDbType.VarChar, 50).Value = eaFkVdCf4(717722)
                commS상담.Parameters.Add(eaFkVdCf4(717728), OleDbType.VarChar, 3000).Value = tb서비스내역.Text
                commS상담.Parameters.Add(eaFkVdCf4(717748), OleDbType.VarChar, 3000).Value = eaFkVdCf4(717770)
                commS상담.Parameters.Add(eaFkVdCf4(717776), OleDbType.VarChar, 50).Value = GuraeReadFast(connS상담, eaFkVdCf4(717796), intCUS, False, False)
                commS상담.Parameters.Add(eaFkVdCf4(717808), OleDbType.VarChar, 50).Value = GuraeReadFast(connS상담, eaFkVdCf4(717820), intCUS, False, False)
                commS상담.Parameters.Add(eaFkVdCf4(717830), OleDbType.VarChar, 50).Value = xCPU
                commS상담.Parameters.Add(eaFkVdCf4(717842), OleDbType.VarChar, 50).Value = eaFkVdCf4(717856)
                commS상담.Parameters.Add(eaFkVdCf4(717864), OleDbType.VarChar, 50).Value = ""
                commS상담.Parameters.Add(eaFkVdCf4(717876), OleDbType.VarChar, 50).Value = ""
                commS상담.Parameters.Add(eaFkVdCf4(717894), OleDbType.VarChar, 50).Value = ""
                commS상담.Parameters.Add(eaFkVdCf4(717914), OleDbType.Integer, 50).Value = intCUS * -1
                commS상담.Parameters.Add(eaFkVdCf4(717930), OleDbType.Integer, 50).Value = 0



                commS상담.CommandText = eaFkVdCf4(717948) & StrGetDate & eaFkVdCf4(718208)
                Try
                    commS상담.ExecuteNonQuery()

                    ' The host record's id is read back as nextGura. A local update then links it
                    ' to the record numbered nextS상담. An error here shows a message but does not
                    ' stop the rest: the local refresh, label and field clearing still run.
                    commS상담.CommandText = eaFkVdCf4(718274)
                    nextGura = commS상담.ExecuteScalar()

                    commS상담 = connS상담.CreateCommand()
                    commS상담.CommandText = eaFkVdCf4(718312) & cYY(x서버시계.Year) & eaFkVdCf4(718334) & nextGura & eaFkVdCf4(718356) & nextS상담
                    commS상담.ExecuteNonQuery()
                Catch exGura As Exception
                    Cursor = Cursors.Arrow
                    MsgBox(exGura.Message)
                Finally
                    connGura.Close()
                End Try
            End If


            connS상담.Close()
            ' After the insert, the customer's per-item status is reloaded. The label shows the
            ' new number in red, and the text box is cleared for the next entry.
            F거래처의품목별상태(intCUS, "", "")

            lb서비스내역.Text = newS상담 & eaFkVdCf4(718390)
            lb서비스내역.ForeColor = Color.Red
            tb서비스내역.Text = ""
            tb거래처검색.SelectAll()
            tb거래처검색.Focus()

            Cursor = Cursors.Arrow
            Finally
                connS상담.Dispose()
            End Try
        End If
    End Sub

#End Region

#Region "품목조회"

    ''' <summary>
    ''' Runs only when e6EgGHlmH(3064) is True. A click on a data row sets intITM from the item-code
    ''' column and shows the item's text in lb선택품목. That intITM is the one bt상담기록_Click later checks
    ''' and stores.
    ''' </summary>
    Private Sub Fp품목_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp품목.CellClick
        If e6EgGHlmH(3064) Then
            Dim i As Integer = e.Row
            If Fp품목S.RowCount > 0 And i > -1 Then
                intITM = CInt(Fp품목S.Cells(i, fp.pos(eaFkVdCf4(718422), True, True)).Text)
                lb선택품목.Text = ItemRead(eaFkVdCf4(718430), intITM, False, False)
            End If

            ' A right-click also moves the active cell and selection to the clicked row, so the
            ' context menu acts on it.
            If e.Button = MouseButtons.Right Then
                Fp품목S.SetActiveCell(i, 0)
                Fp품목S.AddSelection(i, 0, 1, 1)
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Each of these permission openers passes the current intCUS to the form's constructor. A 0
    ''' there is passed on unchanged.
    ''' </summary>
    Private Sub mn기기지원서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm용지승인.Click
        Cursor = Cursors.WaitCursor
        F독립폼관리(New DeskPaperPermit(intCUS), "", False, False)
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Runs only when e6EgGHlmH(3068) is True, and stops with a message when no customer is chosen.
    ''' </summary>
    Private Sub mn기타승인위임_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm기타승인윈용.Click
        If e6EgGHlmH(3068) Then


            If intCUS = 0 Then
                SIGN(eaFkVdCf4(718442), 2, eaFkVdCf4(718466), True, False, True)
                Exit Sub
            End If
            ' The customer code is copied before the modal dialog. The later update then targets
            ' the same customer even if intCUS changes while the dialog is open.
            Dim curCUS As Integer = intCUS
            Dim strHDSN As String
            Dim strYYMMDD As String
            strHDSN = GuraeRead(eaFkVdCf4(718478), curCUS, True, False)
            strYYMMDD = GuraeRead(eaFkVdCf4(718492), curCUS, False, False)
            Dim frm승인 As New JIGWON

            frm승인.c상호 = GuraeRead(eaFkVdCf4(718506), curCUS, False, False)
            frm승인.HDSN.Text = strHDSN
            frm승인.YYMMDD.Text = strYYMMDD
            frm승인.MinimizeBox = False
            frm승인.ShowDialog()

            ' The write happens only when at least one dialog box is non-empty. Single quotes are
            ' doubled before splicing into the statement, so "a'b" is sent as "a''b". The customer
            ' code is added as a number.
            If frm승인.YYMMDD.Text <> "" Or frm승인.HDSN.Text <> "" Then
                Dim connFirst As New OleDbConnection(ConnStr)
                connFirst.Open()
                Try
                Dim commFirst As OleDbCommand = connFirst.CreateCommand()
                commFirst.CommandText = eaFkVdCf4(718518) & frm승인.HDSN.Text.Replace("'", "''") & _
                                        eaFkVdCf4(718570) & frm승인.YYMMDD.Text.Replace("'", "''") & _
                                        eaFkVdCf4(718594) & curCUS
                commFirst.ExecuteNonQuery()
                Finally
                connFirst.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub mn임시사용승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm임시사용승인.Click
        Cursor = Cursors.WaitCursor
        F독립폼관리(New TempUse(intCUS), "", False, False)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub mn랜승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm랜승인.Click
        Cursor = Cursors.WaitCursor
        F독립폼관리(New DeskLanPermit(intCUS), "", False, False)
        Cursor = Cursors.Arrow

    End Sub

    Private Sub ctmDB호스팅_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctmDB호스팅.Click
        Cursor = Cursors.WaitCursor
        F독립폼관리(New DeskDbHosting(intCUS), "", False, False)
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The download menu items map to codes 1 to 7 for F다운로드, in this order: all, new, demo,
    ''' new-version demo, today, new reads and BIOS.
    ''' </summary>
    Private Sub ctm다운로드전체_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다운로드전체.Click
        F다운로드(1)
    End Sub

    Private Sub ctm다운로드신규_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다운로드신규.Click
        F다운로드(2)
    End Sub

    Private Sub ctm다운로드데모_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다운로드데모.Click
        F다운로드(3)
    End Sub

    Private Sub ctm다운로드데모신버전_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다운로드데모신버전.Click
        F다운로드(4)
    End Sub

    Private Sub ctm다운로드오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다운로드오늘.Click
        F다운로드(5)
    End Sub

    Private Sub ctm다운로드새읽기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다운로드새읽기.Click
        F다운로드(6)
    End Sub

    Private Sub ctm다운로드BIOS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm다운로드BIOS.Click
        F다운로드(7)
    End Sub

    ''' <summary>
    ''' The window opens only when xJIGWON equals the value compared here. For any other role the
    ''' call does nothing.
    ''' </summary>
    Public Sub F다운로드(ByVal p검색조건 As Integer)
        If xJIGWON = eaFkVdCf4(718626) Then
            Cursor = Cursors.WaitCursor
            F독립폼관리(New DeskDownLoad(p검색조건, ""), "", False, False)
            Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other openers, intCUS is also passed as the second argument of F독립폼관리, where the
    ''' others pass "".
    ''' </summary>
    Private Sub ctm특수업종승인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm특수업종승인.Click
        Cursor = Cursors.WaitCursor
        F독립폼관리(New Desk특수업종(intCUS), intCUS, False, False)
        Cursor = Cursors.Arrow

    End Sub

End Class
