Imports System.IO
Imports System.Text
Imports System.Net.Json

Public Class CustTeltaDex10

    Dim m_id As String
    Dim login_ID As String
    Dim mainServer As String
    Dim PASS As String
    Dim db_Name As String
    Dim cnt As Integer
    Dim i As Integer
    Dim cbocnt As Integer
    Dim bNoExec As Boolean
    Dim arr은행코드 As New List(Of String)
    Dim arr은행명 As New List(Of String)
    Dim 치환문 As String
    Dim lmKey As String
    Dim lmId As String
    Dim cdi As System.Diagnostics.ProcessStartInfo
    Dim EXEOrc As System.Diagnostics.Process
    Dim CdFile As String
    Dim ImageName As String
    Dim lm시디모드 As String
    Dim lmSDate As String
    Dim lmRDate As DateTime
    Dim ld_뺄셈 As TimeSpan
    Dim m_old폼크기기본 As String
    Dim m_old폼크기Group As String
    Dim m_old폼크기 As String
    Dim m_fp2폼 As String
    Dim FFMET As fp유틸
    Dim uStart As Boolean
    Dim last_date As DateTime
    Dim Ucnt1 As Integer
    Dim upStart1 As Boolean

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not MainUt.VIPnew유료(False) Then MsgBox("폭파3호는 '유료사용자' 용입니다.") : Me.Close()

        Dim s_data() As String
        Dim ss$ : ss = util.cfgRead("Admin", "", "") : ss = util.STRT(ss, "아이피", "")
        If ss.Trim = "" Then MsgBox("폭파3호 - 설정내용이 없습니다.") : Me.Close()

        s_data = util.drSPLIT(FEncry.F암호풀기(ss), "|", 4, 1000) : mainServer = s_data(0)
        PASS = s_data(1) : login_ID = s_data(2) : m_id = login_ID
        db_Name = s_data(3)
    End Sub

    Private Sub Form_closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal

        Dim ss As String = ""
        ss += util.drSTR(Me.Height, 4)
        ss += util.drSTR(Me.Width, 4)
        ss += util.drSTR(Me.Top, 5)
        ss += util.drSTR(Me.Left, 5)
        Dim I As Integer = 0
        For I = 0 To Me.fpS.Columns.Count - 1
            ss += util.drSTR(Me.fpS.Columns(I).Width, 3)
        Next
        If m_old폼크기 <> ss Then
            util.cfg(m_old폼크기Group, ss)
        End If

        ss = ""
        Dim zI As Integer = 0
        For zI = 0 To Me.fpS.RowCount - 1
            ss = ss & Me.fpS.Cells(zI, FFMET.pos("은행코드", True, True)).Text & Chr(5)
            ss = ss & Me.fpS.Cells(zI, FFMET.pos("은행명", True, True)).Text & Chr(5)
            ss = ss & Me.fpS.Cells(zI, FFMET.pos("예금주계좌", True, True)).Text & Chr(5)
            ss = ss & Me.fpS.Cells(zI, FFMET.pos("예금주", True, True)).Text & Chr(5)
            ss = ss & Me.fpS.Cells(zI, FFMET.pos("이체금액", True, True)).Text & Chr(5)
            ss = ss & Me.fpS.Cells(zI, FFMET.pos("입금통장메모", True, True)).Text & Chr(5)
            ss = ss & Me.fpS.Cells(zI, FFMET.pos("출금통장메모", True, True)).Text & Chr(13) & Chr(10)
        Next

        util.cfg("바로이체", ss)
    End Sub

    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        If util.drRIGHT(Application.StartupPath, 1) = "\" Then
            치환문 = Application.StartupPath
        Else
            치환문 = Application.StartupPath + "\"
        End If

        CdFile = 치환문 + "cd.txt"
        ImageName = 치환문 + "cd_image.bmp"

        List은행선택()

        FFMET = New fp유틸(fp)
        With FFMET
            .spFIELD = New String(,) {{"은행코드", "", ""}, {"은행명", "", ""}, {"예금주계좌", "", ""}, {"예금주", "", ""}, {"이체금액", config.xxPICGUM, ""}, {"입금통장메모", "", ""}, {"출금통장메모", "", ""}}
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
        End With

        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.Locked = True
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell

        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell

        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Dim I As Integer = 0
        For I = 0 To fpS.ColumnCount - 1
            fpS.Columns(I).AllowAutoSort = True
        Next

        fpS.Columns(FFMET.pos("이체금액", True, True)).Locked = False
        fpS.Columns(FFMET.pos("입금통장메모", True, True)).Locked = False
        fpS.Columns(FFMET.pos("출금통장메모", True, True)).Locked = False

        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        bNoExec = True

        Form폼조정()

        fpS.RowCount = 0

        Dim s As String = util.cfgRead("바로이체", "", "")
        Dim s_data() As String = util.drSPLIT(s, Chr(13) & Chr(10), 10, 1000)

        Dim I_row As Integer = 0
        Do While I_row <= s_data.Length - 1
            Dim s_row() As String = util.drSPLIT(s_data(I_row), Chr(5), 10, 1000)
            If s_row(0).Trim = "" Then Exit Do
            fpS.RowCount += 1

            cbocnt = fpS.RowCount - 1

            i = 0
            Do
                fpS.Cells(cbocnt, i).Text = s_row(i)
                i = i + 1
            Loop While i <= 6

            I_row += 1
        Loop

        lb안내.Text = ""

        lb예금주.Text = ""
        bNoExec = True

        pb시디.Visible = False
        tm자동검색.Enabled = True
    End Sub

    Private Sub Form폼조정()
        m_old폼크기 = util.cfgRead(m_old폼크기Group, m_old폼크기기본, "")
        If m_old폼크기.Trim = "" Then m_old폼크기 = m_old폼크기기본

        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(m_old폼크기, 9, 5), True)), CInt(util.drVAL(util.SUBS(m_old폼크기, 14, 5), True)), CInt(util.drVAL(util.SUBS(m_old폼크기, 5, 4), True)), CInt(util.drVAL(util.SUBS(m_old폼크기, 1, 4), True)), False)

        m_fp2폼 = util.SUBS(m_old폼크기, 19, 10000000)
        If m_fp2폼.Trim.Length = 0 Then m_fp2폼 = util.SUBS(m_old폼크기기본, 19, 10000000)

        Dim i As Integer = 0, iW As Integer
        For i = 0 To Me.fpS.Columns.Count - 1
            iW = CInt(util.drVAL(util.SUBS(m_fp2폼, i * 3 + 1, 3), True))
            fpS.Columns(i).Width = IIf(iW <= 0, 30, iW)
        Next
        Dim s As String
        s = util.SUBS(m_fp2폼, fpS.Columns.Count * 3 + 1, 10000000)
    End Sub

    Private Sub List은행선택()
        arr은행코드.Add("00003")
        arr은행명.Add("산업은행")
        arr은행코드.Add("00007")
        arr은행명.Add("수협")
        arr은행코드.Add("00011")
        arr은행명.Add("농협")
        arr은행코드.Add("00020")
        arr은행명.Add("우리은행")
        arr은행코드.Add("00023")
        arr은행명.Add("SC제일은행")
        arr은행코드.Add("00027")
        arr은행명.Add("한국씨티은행")
        arr은행코드.Add("00031")
        arr은행명.Add("대구은행")
        arr은행코드.Add("00032")
        arr은행명.Add("부산은행")
        arr은행코드.Add("00034")
        arr은행명.Add("광주은행")
        arr은행코드.Add("00035")
        arr은행명.Add("제주은행")
        arr은행코드.Add("00037")
        arr은행명.Add("전북은행")
        arr은행코드.Add("00039")
        arr은행명.Add("경남은행")
        arr은행코드.Add("00045")
        arr은행명.Add("새마을금고연합회")
        arr은행코드.Add("00048")
        arr은행명.Add("신협중앙회")
        arr은행코드.Add("00071")
        arr은행명.Add("우체국")
        arr은행코드.Add("00081")
        arr은행명.Add("KEB하나은행")
        arr은행코드.Add("00088")
        arr은행명.Add("신한은행")
        arr은행코드.Add("00089")
        arr은행명.Add("케이뱅크")
        arr은행코드.Add("00090")
        arr은행명.Add("카카오뱅크")
        arr은행코드.Add("00092")
        arr은행명.Add("토스뱅크")
        arr은행코드.Add("00238")
        arr은행명.Add("대화은행")
        arr은행코드.Add("00240")
        arr은행명.Add("삼보은행")
        arr은행코드.Add("00241")
        arr은행명.Add("낙원은행")
        arr은행코드.Add("00261")
        arr은행명.Add("교통은행")
        arr은행코드.Add("90002")
        arr은행명.Add("NH투자증권")
        arr은행코드.Add("90003")
        arr은행명.Add("유안타증권")
        arr은행코드.Add("90004")
        arr은행명.Add("하이투자증권")
        arr은행코드.Add("90005")
        arr은행명.Add("현대차증권")
        arr은행코드.Add("90006")
        arr은행명.Add("미래에셋증권")
        arr은행코드.Add("90008")
        arr은행명.Add("한화투자증권")
        arr은행코드.Add("90009")
        arr은행명.Add("KB투자증권")
        arr은행코드.Add("90010")
        arr은행명.Add("신한금융투자증권")
        arr은행코드.Add("")
        arr은행명.Add("")
        arr은행코드.Add("")
        arr은행명.Add("")
        arr은행코드.Add("")
        arr은행명.Add("")
        arr은행코드.Add("")
        arr은행명.Add("")
        arr은행코드.Add("")
        arr은행명.Add("")
        cb은행코드.Items.Clear()
        For cnt = 0 To arr은행명.Count - 1
            cb은행코드.Items.Add(arr은행명(cnt))
        Next
        cb은행코드.SelectedIndex = 3
    End Sub

    Private Sub bt예금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt예금주.Click
        lm시디모드 = "예금주"
        lmRDate = Now
        Me.Cursor = Cursors.WaitCursor
        Try
            System.IO.File.Delete(CdFile)
            System.IO.File.Delete(ImageName)
        Catch ex As Exception
        End Try

        Dim inputvalue As String = Chr(254) & login_ID & _
                Chr(254) & PASS & Chr(254) & lmKey & Chr(254) & lmId & "" & arr은행코드(cb은행코드.SelectedIndex) & "" & tb예금주계좌.Text & ""
        Dim sw As New StreamWriter(CdFile, True)
        sw.WriteLine(inputvalue)
        sw.Close()

        cdi = New System.Diagnostics.ProcessStartInfo(치환문 + "nircmd.exe", "exec hide """ + CdFile & """ """ + ImageName)
        cdi.WorkingDirectory = 치환문 + ""
        cdi.WindowStyle = ProcessWindowStyle.Hidden
        EXEOrc = New System.Diagnostics.Process
        System.Diagnostics.Process.Start(cdi)
        pb시디.Visible = True
        tm결과찾기.Enabled = True
        lb안내.Text = ""
    End Sub

    Private Function 예금주결과(ByVal sResult As String) As Boolean
        Try
            Dim jsonParser As New JsonTextParser
            Dim obj As JsonObject = jsonParser.Parse(sResult)
            For Each field As JsonObject In CType(obj, JsonObjectCollection)
                Dim fname As String = field.Name
                If fname = "" Then
                    lb예금주.Text = CType(field, JsonStringValue).Value
                    lb안내.Text = "" + lb예금주.Text
                    lb안내.ForeColor = Color.Blue
                    Return True
                End If
            Next
        Catch ex As Exception
        End Try
        lb안내.Text = ""
        lb안내.ForeColor = Color.Red
        Return False
    End Function

    Private Function 이체결과(ByVal sResult As String) As Boolean
        Dim 건수 As Integer
        Dim arrField As JsonObject = Nothing
        Dim jsonParser As New JsonTextParser
        Dim obj As JsonObject
        Try
            obj = jsonParser.Parse(sResult)
        Catch ex As Exception
            lb안내.Text = ""
            lb안내.ForeColor = Color.Red
            MsgBox(lb안내.Text)
            Return False
        End Try
        Dim sValue As String
        For Each field As JsonObject In CType(obj, JsonObjectCollection)
            Dim fname As String = field.Name
            Select Case fname
                Case ""
                    arrField = field
                    Exit For
                Case ""
                    If CType(field, JsonStringValue).Value <> "" Then
                        lb안내.Text = ""
                        lb안내.ForeColor = Color.Red
                        MsgBox(lb안내.Text)
                        Return False
                    End If
            End Select
        Next

        If arrField Is Nothing Then
            lb안내.Text = ""
            lb안내.ForeColor = Color.Red
            MsgBox(lb안내.Text)
            Return False
        End If

        For Each row As JsonObjectCollection In CType(arrField, JsonArrayCollection)
            건수 += 1
            For Each item As JsonObject In row
                sValue = CStr(item.GetValue())
            Next
        Next

        tm자동검색.Enabled = True
        If 건수 > 0 Then
            lb안내.Text = "" & CStr(건수) & ""
            lb안내.ForeColor = Color.Blue
        Else
            lb안내.Text = ""
            lb안내.ForeColor = Color.Red
            MsgBox(lb안내.Text)
        End If
        Return True
    End Function

    Private Sub tm결과찾기_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm결과찾기.Tick
        Dim sr As StreamReader = Nothing
        Dim sResult As String
        ld_뺄셈 = Now.Subtract(lmRDate)
        If ld_뺄셈.TotalSeconds > 120 Then
            Try
                System.IO.File.Delete(CdFile)
            Catch ex As Exception
            End Try
            Me.Cursor = Cursors.Arrow
            pb시디.Visible = False
            tm결과찾기.Enabled = False
            MsgBox("")
        End If
        If Not System.IO.File.Exists(ImageName) Then Exit Sub

        Try
            System.IO.File.Delete(CdFile)
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Arrow
        EXEOrc.Dispose()
        tm결과찾기.Enabled = False

        Try
            sr = New StreamReader(ImageName, Encoding.Default)
            sResult = sr.ReadToEnd()
        Catch ex As Exception
            sResult = ""
        Finally
            If sr IsNot Nothing Then sr.Close()
        End Try

        If sResult.Trim.Length = 0 Then
            pb시디.Visible = False
            lb안내.Text = ""
            lb안내.ForeColor = Color.Red
            Exit Sub
        End If

        Select Case lm시디모드
            Case "이체등록완료"
                이체결과(sResult)
            Case "예금주"
                예금주결과(sResult)
        End Select
        pb시디.Visible = False
    End Sub

    Private Sub bt모두지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt모두지우기.Click
        If MsgBox("", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            fpS.RowCount = 0
        End If
    End Sub

    Private Sub bt이체등록완료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이체등록완료.Click
        lm시디모드 = "이체등록완료"
        lmRDate = Now
        Me.Cursor = Cursors.WaitCursor
        Try
            System.IO.File.Delete(CdFile)
            System.IO.File.Delete(ImageName)
        Catch ex As Exception
        End Try

        Dim sRows As String = ""
        Dim iRow As Integer
        For iRow = 0 To fpS.RowCount - 1
            sRows = sRows + "" + fpS.Cells(iRow, FFMET.pos("은행코드", True, True)).Text + ""
            sRows = sRows + "" + fpS.Cells(iRow, FFMET.pos("예금주계좌", True, True)).Text + ""
            sRows = sRows + "" + CStr(util.drVAL(fpS.Cells(iRow, FFMET.pos("이체금액", True, True)).Text, True)) + ""
            sRows = sRows + "" + util.drLEFT(util.STRT(fpS.Cells(iRow, FFMET.pos("입금통장메모", True, True)).Text, "", ""), 10) + ""
            sRows = sRows + "" + util.drLEFT(util.STRT(fpS.Cells(iRow, FFMET.pos("출금통장메모", True, True)).Text, "", ""), 10) + ""
        Next
        sRows = util.drLEFT(sRows, sRows.Length - 3)

        Dim inputvalue As String = "" & m_id & "" & PASS & "" & mainServer & "" & db_Name & "" & sRows & ""
        Dim sw As New StreamWriter(CdFile, True, Encoding.Default)
        sw.WriteLine(inputvalue)
        sw.Close()

        cdi = New System.Diagnostics.ProcessStartInfo(치환문 + "", "" + CdFile + "" + ImageName)
        cdi.WorkingDirectory = 치환문 + ""
        cdi.WindowStyle = ProcessWindowStyle.Hidden
        EXEOrc = New System.Diagnostics.Process
        System.Diagnostics.Process.Start(cdi)
        pb시디.Visible = True
        tm결과찾기.Enabled = True
        lb안내.Text = ""
    End Sub

    Private Sub bt한줄지우기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt한줄지우기.Click
        If fpS.RowCount = 0 Then Exit Sub
        Dim iRow As Integer = fpS.ActiveRowIndex
        fpS.RemoveRows(iRow, 1)
    End Sub

    Private Sub bt추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt추가.Click
        If Me.fpS.RowCount >= 10 Then
            util.SIGN("건설은행 광주은행은 1회 출금시 10건이 한계입니다.", 2, "", True, False, True)
            Exit Sub
        End If

        If tb예금주계좌.Text.Trim = "" Then
            util.SIGN("건설은행, 광주은행의 출금은 예금주 계좌가 필요합니다.", 2, "", True, False, True)
            tb예금주계좌.Focus() : Exit Sub
        End If

        If util.drVAL(tb이체금액.Text, True) <= 0 Then
            util.SIGN("출금금액을 입력하세요.", 2, "", True, False, True)
            tb이체금액.Focus()
        Else
            Dim I_row As Integer
            fpS.RowCount += 1

            I_row = fpS.RowCount - 1

            fpS.Cells(I_row, FFMET.pos("은행코드", True, True)).Text = arr은행코드(Me.cb은행코드.SelectedIndex)
            fpS.Cells(I_row, FFMET.pos("은행명", True, True)).Text = arr은행명(Me.cb은행코드.SelectedIndex)
            fpS.Cells(I_row, FFMET.pos("예금주계좌", True, True)).Text = Me.tb예금주계좌.Text.Trim
            fpS.Cells(I_row, FFMET.pos("예금주", True, True)).Text = Me.lb예금주.Text.Trim
            fpS.Cells(I_row, FFMET.pos("이체금액", True, True)).Text = CStr(util.drVAL(CStr(util.drVAL(Me.tb이체금액.Text, True)), True))
            fpS.Cells(I_row, FFMET.pos("입금통장메모", True, True)).Text = Me.tb받는통장메모.Text.Trim
            fpS.Cells(I_row, FFMET.pos("출금통장메모", True, True)).Text = Me.tb내통장메모.Text.Trim
        End If
    End Sub

    Private Sub tb예금주계좌_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb예금주계좌.TextChanged
        lb예금주.Text = ""
    End Sub

End Class
