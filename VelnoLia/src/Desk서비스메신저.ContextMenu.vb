' Handles the messenger grid's context menu and its search box. Most handlers read the active row
' of fpS, copy its cells into hql and the shared xMAC복사 array, and then run a query, open another
' form, or delete the row. The four alarm items keep hqi and their check marks in step. The
' refresh handlers and the search box pass a mode number to 새로고침: -1, -2 or 0.
Option Strict Off
Option Explicit On
Imports FarPoint
Imports System.Windows
Imports WindowsApplication1.xWEBSVC
Imports FarPoint.Win.Spread

Partial Public Class Desk서비스메신저
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the four alarm menu handlers below: 1, 2 or 3, or 9999 when the alarm is off.
    ''' </summary>
    Dim hqi As Integer

    ''' <summary>
    ''' Looks records up in two stages. The first query uses xMAC복사(1), plus xMAC복사(2) when that is
    ''' not blank. The second query, by xMAC복사(0), runs only if the first returns no rows. Five
    ''' columns of each found row are joined into sqls2 and shown in one message box. If neither
    ''' query finds rows, SIGN reports it.
    ''' </summary>
    Private Sub ctmMAC검색_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctmMAC검색.Click

        ' A True result from m.Q cancels this handler, while htm and ctm상호검색 exit on a False
        ' result.
        If m.Q(3488) Then Exit Sub


        Dim dts As System.Data.OleDb.OleDbDataAdapter
        Dim dtc As System.Data.OleDb.OleDbCommandBuilder
        Dim sqls, sqls2 As String
        Dim dt As DataTable
        Dim Conn As System.Data.OleDb.OleDbConnection
        Dim i As Integer
        Dim r As Integer

        r = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then Exit Sub


        hql = fpS.Cells(r, hqk.pos(m.T(770052), True, True)).Value

        xMAC복사(0) = fpS.Cells(r, hqk.pos(m.T(770070), True, True)).Text
        xMAC복사(1) = fpS.Cells(r, hqk.pos(m.T(770078), True, True)).Text
        xMAC복사(2) = fpS.Cells(r, hqk.pos(m.T(770086), True, True)).Text

        Conn = New System.Data.OleDb.OleDbConnection(HostConnStr)

        sqls = "" : sqls += m.T(770096) + xMAC복사(1) + m.T(770130)
        ' A blank or all-space xMAC복사(2) leaves the extra condition out, so the first query then
        ' depends on xMAC복사(1) alone.
        If xMAC복사(2).Trim() <> "" Then
            sqls += m.T(770138) + xMAC복사(2) + m.T(770182) + xMAC복사(2) + m.T(770230)
        End If
        sqls = m.T(770238) + sqls + m.T(770316)

        dts = New System.Data.OleDb.OleDbDataAdapter(sqls, Conn)
        dtc = New System.Data.OleDb.OleDbCommandBuilder(dts)
        dt = New DataTable
        Try
            dts.Fill(dt)
        Catch ex As Exception
            ' A failed fill reports the SQL text and the error message, and the handler stops
            ' without trying the second query.
            F에러리포트(m.T(770376) & sqls & m.T(770432) & ex.Message, m.T(770438), False)
            Exit Sub
        End Try

        sqls2 = m.T(770472)
        For i = 0 To dt.Rows.Count - 1
            With dt.Rows(i)
                sqls2 += NullToStr(.Item(m.T(770510))) & m.T(770522) & NullToStr(.Item(m.T(770528))) & m.T(770550) & NullToStr(.Item(m.T(770556))) & m.T(770574) & NullToStr(.Item(m.T(770580))) & m.T(770600) & NullToStr(.Item(m.T(770606))) & m.T(770628)
            End With
        Next
        ' The sqls2 built from the first result is shown only when that result has rows; otherwise
        ' it is rebuilt from the second result.
        If dt.Rows.Count = 0 Then
            sqls = m.T(770636) + xMAC복사(0) + m.T(770738)

            dts = New System.Data.OleDb.OleDbDataAdapter(sqls, Conn)
            dtc = New System.Data.OleDb.OleDbCommandBuilder(dts)
            dt = New DataTable
            Try
                dts.Fill(dt)
            Catch ex As Exception
                F에러리포트(m.T(770802) & sqls & m.T(770858) & ex.Message, m.T(770864), False)
                Exit Sub
            End Try

            sqls2 = m.T(770898)
            For i = 0 To dt.Rows.Count - 1
                With dt.Rows(i)
                    sqls2 += NullToStr(.Item(m.T(770926))) & m.T(770938) & NullToStr(.Item(m.T(770944))) & m.T(770966) & NullToStr(.Item(m.T(770972))) & m.T(770990) & NullToStr(.Item(m.T(770996))) & m.T(771016) & NullToStr(.Item(m.T(771022))) & m.T(771044)
                End With
            Next
            If dt.Rows.Count = 0 Then
                SIGN(m.T(771052), 2, m.T(771066), True, False, True)
            Else
                MsgBox(sqls2)
            End If
        Else
            MsgBox(sqls2)
        End If
    End Sub


    ''' <summary>
    ''' Copies the active row into xMAC복사(0) to (3). Index 1 comes from a cell cleaned by two STRT
    ''' replacements. xMAC복사(0) is then passed to SIGN, and MainUt.F순상호 of it is stored in
    ''' x상담창_상호검색.
    ''' </summary>
    Private Sub htm(ByVal a As Object, ByVal b As EventArgs) Handles ctm서비스등록으로검색.Click

        If Not m.Q(3492) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim s As String


        i = fpS.ActiveRowIndex
        ' The wait cursor is already set at this point, so it is reset before leaving on an empty
        ' sheet.
        If fpS.RowCount = 0 Then Me.Cursor = Cursors.Arrow : Exit Sub
        s = fpS.Cells(i, hqk.pos(m.T(771078), True, True)).Text
        s = STRT(s, m.T(771086), "")
        s = STRT(s, m.T(771092), m.T(771098))

        hql = fpS.Cells(i, hqk.pos(m.T(771104), True, True)).Value

        xMAC복사(0) = fpS.Cells(i, hqk.pos(m.T(771122), True, True)).Text
        xMAC복사(1) = s
        xMAC복사(2) = fpS.Cells(i, hqk.pos(m.T(771130), True, True)).Text
        xMAC복사(3) = fpS.Cells(i, hqk.pos(m.T(771140), True, True)).Text


        SIGN(xMAC복사(0), 1, m.T(771152), False, False, True)
        x상담창_상호검색 = MainUt.F순상호(xMAC복사(0))


        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The four alarm items work as one choice: each sets hqi and leaves only its own item checked.
    ''' </summary>
    Private Sub ctm알람1_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm알람1.Click

        hqi = 1
        ctm알람OFF.Checked = False
        ctm알람1.Checked = True
        ctm알람2.Checked = False
        ctm알람3.Checked = False

    End Sub

    Private Sub ctm알람2_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm알람2.Click

        hqi = 2
        ctm알람OFF.Checked = False
        ctm알람1.Checked = False
        ctm알람2.Checked = True
        ctm알람3.Checked = False

    End Sub

    Private Sub ctm알람3_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm알람3.Click

        hqi = 3
        ctm알람OFF.Checked = False
        ctm알람1.Checked = False
        ctm알람2.Checked = False
        ctm알람3.Checked = True

    End Sub

    Private Sub ctm알람OFF_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm알람OFF.Click

        hqi = 9999
        ctm알람OFF.Checked = True
        ctm알람1.Checked = False
        ctm알람2.Checked = False
        ctm알람3.Checked = False

    End Sub

    Private Sub ctm관련MAC등록자료_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm관련MAC등록자료.Click

        If m.Q(3496) Then Exit Sub


        Dim r As Integer
        Dim sqls As String

        r = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then Exit Sub

        hql = fpS.Cells(r, hqk.pos(m.T(771182), True, True)).Value

        xMAC복사(0) = fpS.Cells(r, hqk.pos(m.T(771200), True, True)).Text
        xMAC복사(1) = fpS.Cells(r, hqk.pos(m.T(771208), True, True)).Text
        xMAC복사(2) = fpS.Cells(r, hqk.pos(m.T(771216), True, True)).Text


        ' A blank xMAC복사(2) is reported through SIGN and nothing is queried.
        If xMAC복사(2).Trim() = "" Then SIGN(m.T(771226), 2, m.T(771246), True, False, True) : Exit Sub

        If xJIGWON = m.T(771258) Then
            ' Single quotes are doubled because the word is spliced into SQL text, so a'b becomes
            ' a''b. An empty word selects the query that has no search term.
            Dim sWord As String = tb검색.Text.Trim().Replace("'", "''")
            If sWord <> "" Then
                sqls = m.T(771264) & xMAC복사(2).Trim() & m.T(771300) & xMAC복사(2).Trim() & m.T(771350) & xMAC복사(1) & m.T(771396) & sWord & m.T(771436)
            Else
                sqls = m.T(771444) & xMAC복사(2).Trim() & m.T(771480) & xMAC복사(2).Trim() & m.T(771530) & xMAC복사(1) & m.T(771576)
            End If

            Me.Cursor = Cursors.WaitCursor
            F독립폼관리(New DeskDownLoad(0, sqls), "", False, False)
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' Strips seven patterns from the question text with STRT. It then sets up an XBROW in a fixed
    ''' order (WORK, search text, F검색문자열, F조회환경, ItemForm, DataLoad) before showing it modally.
    ''' </summary>
    Private Sub ctm상호검색_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm상호검색.Click

        If Not m.Q(3500) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor


        Dim big As XBROW
        Dim s As String
        s = tb질문업체.Text
        s = STRT(s, m.T(771584), "")
        s = STRT(s, m.T(771594), "")
        s = STRT(s, m.T(771600), "")
        s = STRT(s, m.T(771610), "")
        s = STRT(s, m.T(771620), "")
        s = STRT(s, m.T(771630), "")
        s = STRT(s, m.T(771640), "")

        big = New XBROW
        big.WORK = m.T(771650)
        big.tb검색.Text = s
        big.F검색문자열(s)
        big.F조회환경()
        big.ItemForm()
        big.DataLoad(False)
        big.isLoad = True

        ' The label stays disabled while the dialog is open and is enabled again once it closes.
        lb평균처리시간라벨.Enabled = False

        big.ShowDialog()

        lb평균처리시간라벨.Enabled = True

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Every exit after the label is disabled enables it again, so any new early exit must do the
    ''' same.
    ''' </summary>
    Private Sub ctm삭제_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm삭제.Click
        If m.Q(3504) Then Exit Sub


        Dim r, str As Integer
        Dim rtn As Boolean

        lb평균처리시간라벨.Enabled = False
        r = fpS.ActiveRowIndex
        ' A row can be deleted only when its cell in column 0 is selected.
        If fpS.IsSelected(r, 0) = False Then
            SIGN(m.T(771664), 2, m.T(771706), True, False, True)
            lb평균처리시간라벨.Enabled = True
            Exit Sub
        End If

        Call F선택행입력세팅()
        ' The age and owner checks below are skipped when xJIGWON matches the m.T value or hqv
        ' begins with any of three prefixes.
        If xJIGWON <> m.T(771718) And drLEFT(hqv, 7) <> m.T(771724) And drLEFT(hqv, 6) <> m.T(771742) And drLEFT(hqv, 6) <> m.T(771758) Then

            hqo = fpS.Cells(r, hqk.pos(m.T(771774), True, True)).Text

            ' Passes when hqx matches the m.T value or when the date in the first ten characters
            ' of hqo is more than 30 days before x서버시계. For example, a row 31 days old passes and
            ' one 29 days old is refused.
            If hqx = m.T(771784) Or CTOD(drLEFT(hqo, 10)) < x서버시계.AddDays(-30) Then
            Else
                MsgBox(m.T(771792))
                lb평균처리시간라벨.Enabled = True
                Exit Sub
            End If

            ' The delete is refused unless this cell equals hph.
            If fpS.Cells(r, hqk.pos(m.T(771856), True, True)).Text <> hph Then
                MsgBox(m.T(771864))
                lb평균처리시간라벨.Enabled = True
                Exit Sub
            End If
        End If


        ' The title shows r + 1, so active row index 4 appears as row 5.
        If MsgBox(m.T(771898) & drLEFT(hqv, 20), MsgBoxStyle.YesNo, m.T(771932) & (r + 1) & m.T(771946) & fpS.Cells(r, hqk.pos(m.T(771952), True, True)).Text) = MsgBoxResult.No Then
            lb평균처리시간라벨.Enabled = True
            Exit Sub
        End If

        str = fpS.Cells(r, hqk.pos(m.T(771960), True, True)).Value

        Dim S, Sqls As String

        Sqls = m.T(771978) & str
        S = ""

        ' When the call returns False, S holds the text shown to the user and no refresh happens.
        rtn = UtilWebService.NoneQryHome(Sqls, S)
        If Not rtn Then
            MsgBox(S)
            lb평균처리시간라벨.Enabled = True
            Exit Sub
        End If

        ' In 보조창 mode the refresh uses -2, otherwise -1, the same modes that htv and htu use.
        If is보조창모드 Then
            새로고침(-2)
        Else
            새로고침(-1)
        End If

        lb평균처리시간라벨.Enabled = True
    End Sub

    ''' <summary>
    ''' htu and htv have no Handles clause in this file. htu first sets auto refresh to match the
    ''' checkbox's visibility.
    ''' </summary>
    Private Sub htu(ByVal a As Object, ByVal b As EventArgs)
        ck자동갱신.Checked = ck자동갱신.Visible

        새로고침(-1)

    End Sub

    Private Sub htv(ByVal a As Object, ByVal b As EventArgs)
        새로고침(-2)

    End Sub

    Private Sub tb검색_KeyUp(ByVal a As Object, ByVal b As KeyEventArgs) Handles tb검색.KeyUp

        ' hpl is set to the current time on every key release, not only on Enter.
        hpl = Now
        ' Enter switches auto refresh off and then refreshes with mode 0.
        If b.KeyCode = Keys.Return Then
            ck자동갱신.Checked = False
            새로고침(0)
        End If

    End Sub

End Class
