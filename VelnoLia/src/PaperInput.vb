' A paper-usage licence form: it checks and refills a locally stored, encrypted page allowance,
' either from a purchase code typed into tb구매코드 or from a record fetched from a host database. The
' PAGE entry holds an 8-character encrypted prefix, a 2-character code number and an encoded page
' total, while 증가용지값 holds the remaining count; sub용지카운트증가 writes both and F용지카운트 reads and checks
' them. F용지카운트 is also called from outside, decrements the count by each use, and opens this form
' modally when the allowance fails. The query methods share the ooCmd and ooReader fields, so only
' one query may be open at a time.
Imports System.Data.OleDb

Partial Public Class PaperInput

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Built from the local connection string when the form is created; F최초무료승인 replaces it with a
    ''' new connection each time it runs.
    ''' </summary>
    Private ooConn As OleDbConnection = New System.Data.OleDb.OleDbConnection(config.ConnStr)
    Private ooCmd As OleDbCommand
    Private ooReader As OleDbDataReader


    ''' <summary>
    ''' Sets up colours and help text, disables ordering without company details, then hides the
    ''' auto-entry buttons when the current allowance already validates.
    ''' </summary>
    Private Sub PaperInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '<logic : 시스템 -> 파일로드처리 : PaperInput>
        KeyPreview = True
        '<logic : config.cfgFCOLOR >
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            ' Custom colours apply only when cfgFCOLOR is nonzero; the buttons are recoloured to
            ' match the new background.
            util.F버튼색상처리(Me.BackColor, bt도움말, bt수동입력, Me.bt자동입력, bt전자계산서, bt용지주문, bt용지코드요청글자동작성)
        End If

        Label2.Text = "1. 아래 고객코드를 어느곳에서도 메모합니다. " & _
                        "2. 홈페이지 http://www.clinicsoft.example에서 [용지 주문시 추천글 작성 방법]에 의해 추천글을 작성, 입력합니다. "

        '<logic : 사용자정보파일(config.OPT) 사업자 정보 목록 : config.envFile>
        If util.STRT(config.svCOMPANY, "", "") = "" Or config.svCOMPTEL.Trim = "" Or config.svCOMPNO.Trim = "" Then
            Me.Cursor = Cursors.Arrow
            MsgBox("전화번호 누락으로 용지를 주문 할수 없습니다." & vbLf & "원무>서류발급>병/의원정보관리 에서 상호 및 전화번호를 등록후 이용바랍니다.", MsgBoxStyle.Critical, "진행실패")
            bt수동입력.Enabled = False
            bt자동입력.Enabled = False
            tb구매코드.Enabled = False
        End If

        ' In demo mode both group boxes are disabled regardless of the checks above.
        gb1.Enabled = Not config.x데모용
        gb2.Enabled = Not config.x데모용

        '<logic : 상호 설정 : config.svCOMPANY>
        tb상호.Text = config.svCOMPANY.Trim

        '상호, 코드 체크후, CALL F용지카운트
        Dim b As Boolean = Me.F용지카운트(0, True)
        ' F용지카운트 runs in validation-only mode, so it never decrements the count here, though it
        ' can still call F코드다른경우 and refresh the allowance when fewer than 100 pages remain.
        bt자동입력.Visible = Not b
        bt용지코드요청글자동작성.Visible = Not b
    End Sub


    ''' <summary>
    ''' Accepts a code typed by hand: its first 8 characters must equal the encrypted company name,
    ''' period and code number, for either the current or the next period.
    ''' </summary>
    Private Sub bt수동입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수동입력.Click
        Dim cCODE As String, cFNO As String
        Dim cCOMPANY As String, cENCOD9F As String, cENCOD1F As String
        Dim c사업자번호 As String
        Dim cNEWCODE As String
        Dim nPAGE As Integer
        cCOMPANY = util.STRT(config.svCOMPANY, "", "")
        cCODE = tb구매코드.Text.ToUpper
        ' Characters 9 and 10 of the code select the page amount, e.g. "05" gives nPAGE = 500.
        cFNO = util.SUBS(cCODE, 9, 2)
        nPAGE = Val(cFNO) * 100
        ' The period is the first four characters of the server date text; the first two are read
        ' as the year and the next two as the month.
        c사업자번호 = util.SUBS(util.STRT(util.DTOC(config.x서버시계, False, 0), "", ""), 1, 4)
        Dim nYY As Integer
        nYY = Val(util.SUBS(c사업자번호, 1, 2))
        Dim nMM As Integer
        nMM = Val(util.SUBS(c사업자번호, 3, 2)) + 1
        ' Month rollover, e.g. "2411" gives 24 and 12 and the next-period code "2412", while
        ' "2412" gives 24 and 13, which becomes 25 and 12, so "2512".
        If nMM = 13 Then
            nYY = nYY + 1
            nMM = 12
        End If
        cNEWCODE = util.STRZERO(nYY, 2) & util.STRZERO(nMM, 2)

        cENCOD9F = FEncry.X_ENCRY(cCOMPANY & cFNO, 8)
        cENCOD1F = FEncry.X_ENCRY(cCOMPANY & c사업자번호 & cFNO, 8)
        Dim cENCOD1F_NEW = FEncry.X_ENCRY(cCOMPANY & cNEWCODE & cFNO, 8)

        Dim cTEMP As String

        cTEMP = util.SUBS(cCODE, 1, 8)
        ' Either match falls through to the write below; anything else aborts without changing the
        ' stored allowance.
        If cENCOD1F.ToUpper = cTEMP Then
        ElseIf cENCOD1F_NEW.ToUpper = cTEMP Then
        Else
            MsgBox("입력하신 용지코드가 일치하지 않습니다." & vbLf & "다시 확인후 입력바랍니다.", MsgBoxStyle.Critical, "진행실패")
            Return
        End If

        sub용지카운트증가(cFNO)


        MsgBox("용지 입력이 정상 처리 되었습니다.", MsgBoxStyle.Information, "적용완료")

        Me.Close()
    End Sub

    ''' <summary>
    ''' Fetches the purchase code from the host users row matched by company name only, adds to the
    ''' host page total, and stores the allowance locally.
    ''' </summary>
    Private Sub Bt자동입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt자동입력.Click
        ' Without a host connection the button stops at once; existing paper keeps working.
        If config.is호스트OK = False Then
            MsgBox("인터넷접속중 문제가 발생하여 자동입력을 " & vbLf & "사용할수 없습니다. 용지는 정상 사용하실수 있습니다.", MsgBoxStyle.Information, "알림")
            Return
        End If

        Dim cFNO As String
        Dim cCODE As String
        Dim nPAGE As Integer
        Dim oooConn As System.Data.OleDb.OleDbConnection

        Me.Cursor = Cursors.WaitCursor

        Try
            oooConn = New System.Data.OleDb.OleDbConnection(config.HostConnStr)
            oooConn.Open()
            ooCmd = oooConn.CreateCommand()
            ooCmd.CommandText = "SELECT 추천글 FROM users WHERE " & _
                                "name = ?"
            ooCmd.Parameters.AddWithValue("?", util.STRT(config.svCOMPANY, "", ""))
            ooReader = ooCmd.ExecuteReader()

            If ooReader.Read() Then
                ' A row with an empty recommendation post cannot be used for automatic entry.
                If util.NullToStr(ooReader("추천글")) = "" Then
                    ooReader.Close()
                    Me.Cursor = Cursors.Arrow
                    MsgBox("용지 구매시 추천글 없이 구매하셨습니다." + vbLf + "최초 용지구매 추천글 없이 구매하신경우 자동입력" + vbLf + "확인 기능을 사용할 수 없습니다.", MsgBoxStyle.Information, "알림")
                    Return
                End If
                ' The row's pass value is shown in the code box, and its characters 9 and 10
                ' become cFNO, exactly as in manual entry.
                tb구매코드.Text = ooReader.Item("pass")
                cCODE = tb구매코드.Text.ToUpper
                cFNO = util.SUBS(cCODE, 9, 2)
                nPAGE = ooReader.Item("no")
                ooReader.Close()

                ' The host's s카운트 column receives a stamp of server time, work name and machine,
                ' joined by " | ".
                Dim nowtime As String = util.DTOC(config.x서버시계, False, 0) + " | " + config.MAINWORK + " | " + config.xCPU
                ooCmd.Parameters.Clear()
                ooCmd.CommandText = "UPDATE users SET s카운트 = ? , no=no+" & nPAGE & " WHERE name = ?"
                ooCmd.Parameters.AddWithValue("?", nowtime)
                ooCmd.Parameters.AddWithValue("?", util.STRT(config.svCOMPANY, "", ""))
                ooCmd.ExecuteNonQuery()
                oooConn.Close()

                ' The local allowance is written only after the host update has run.
                sub용지카운트증가(cFNO)

                Me.Cursor = Cursors.Arrow
                MsgBox("용지 입력이 정상 처리 되었습니다.", MsgBoxStyle.Information, "적용완료")
                Me.Close()
            Else
                ooReader.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox("등록된 정보가 없습니다. 수동입력을 이용하세요", MsgBoxStyle.Critical, "알림")
                Return
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("연결할수 없습니다. 네트웍 환경을 점검하여 주세요", MsgBoxStyle.Critical, "확인")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the PAGE entry as prefix + code number + encoded 5-digit total and resets the
    ''' remaining count to that total, e.g. "05" stores 00500 and 500.
    ''' </summary>
    Private Sub sub용지카운트증가(ByVal cFNO As String)

        Dim cENCOD2F As String, cCOMPANY As String, nPAGE As Integer

        nPAGE = util.drVAL(cFNO, True) * 100

        cCOMPANY = util.STRT(config.svCOMPANY, "", "")
        cENCOD2F = FEncry.X_ENCRY(cCOMPANY & cFNO, 8)
        Initial.svWrite("PAGE", cENCOD2F & cFNO & FEncry.F인코드(util.STRZERO(nPAGE, 5)), False, "")

        '파일에 대고 정상증가한양식 입력
        Initial.svWrite("증가용지값", util.PSTR(nPAGE), False, "")

    End Sub

    ''' <summary>
    ''' Returns True when use may go on. With nPAGE it subtracts that many pages from the remaining
    ''' count; with is유효성검사only it only checks. Paid VIP users always pass.
    ''' </summary>
    Function F용지카운트(ByVal nPAGE As Decimal, Optional ByVal is유효성검사only As Boolean = False) As Boolean
        '정상사용은 True
        Dim cENCOD9F_old As String, cENCOD1F As String
        Dim cCOMPANY As String, nPAGENO As Decimal, cFNO As String
        Dim nLIMIT_do As Integer = 100

        If MainUt.VIP유료(False) = True Then
            Return True
        End If

        cCOMPANY = util.STRT(config.svCOMPANY, "", "")

        ' Reads the same layout that sub용지카운트증가 writes: characters 1-8 are the prefix, 9-10 the
        ' code number, and 11 onward the encoded total.
        Dim Read_PageInfo As String = Initial.svRead("PAGE", False)
        Dim Read_nPAGENO As Decimal = Initial.svRead숫자("증가용지값", False)
        cFNO = util.SUBS(Read_PageInfo, 9, 2)

        ' With no stored code number, a host s카운트 value not earlier than today's DTOC4 date text,
        ' compared as strings, lets use go on without checking the local allowance.
        If cFNO = "" Then

            If config.is호스트OK = True Then
                Dim oooConn_net As System.Data.OleDb.OleDbConnection
                oooConn_net = New System.Data.OleDb.OleDbConnection(config.HostConnStr)
                oooConn_net.Open()
                Try
                    ooCmd = oooConn_net.CreateCommand()
                    ooCmd.CommandText = "SELECT s카운트 FROM users WHERE name = ? AND comp번호 = ?"
                    ooCmd.Parameters.AddWithValue("?", util.STRT(config.svCOMPANY, "", ""))
                    ooCmd.Parameters.AddWithValue("?", config.svCOMPNO.Trim)
                    ooReader = ooCmd.ExecuteReader()
                    If ooReader.Read() Then
                        If util.NullToStr(ooReader("s카운트")) >= util.DTOC4(config.x서버시계, False) Then
                            ooReader.Close()

                            Return True


                        End If
                    End If
                    ooReader.Close()

                Catch ex As Exception


                Finally

                    oooConn_net.Close()
                End Try

            End If

        End If

        cENCOD9F_old = FEncry.X_ENCRY(cCOMPANY & cFNO, 8)
        cENCOD1F = util.SUBS(Read_PageInfo, 1, 8)

        '<logic : 팝사이트에서 높은번호에 구매하고, 낮은번호에 계속사용했을경우 : 'nPAGENO' >
        If cENCOD9F_old <> cENCOD1F Then
            cCOMPANY = config.svCOMPANY.Trim
            cENCOD9F_old = FEncry.X_ENCRY(cCOMPANY & cFNO, 8)
            cENCOD1F = util.SUBS(Read_PageInfo, 1, 8)

        End If

        ' The decoded total from position 11 onward; a value that cannot be read gives 0, which
        ' fails every check below.
        nPAGENO = util.drVAL(FEncry.F디코드(util.SUBS(Read_PageInfo, 11, 10000000)), True)


        If is유효성검사only Then
            ' Valid means a positive total, a positive remaining count, remaining not above the
            ' total, and a matching prefix.
            If nPAGENO > 0 And Read_nPAGENO > 0 And nPAGENO >= Read_nPAGENO And cENCOD9F_old = cENCOD1F Then
                ' Below 100 remaining pages, a refresh from the host is tried; if it fails,
                ' validation fails even though pages remain.
                If Read_nPAGENO < nLIMIT_do Then
                    '<logic : F용지카운트>
                    If F코드다른경우("") = False Then
                        Return False
                    End If
                End If
                Return True
            End If
            Return False

        End If

        If nPAGENO > 0 And Read_nPAGENO > 0 And nPAGENO >= Read_nPAGENO And cENCOD9F_old = cENCOD1F Then
            If Read_nPAGENO < nLIMIT_do Then
                '<logic : F용지카운트>
                If F코드다른경우("") = False Then
                    ' If the refresh fails, the form opens modally so the user can enter a code,
                    ' and use is still allowed.
                    Me.ShowDialog()
                    Return True

                End If
                ' Re-read because a successful refresh has just rewritten the remaining count.
                Read_nPAGENO = Initial.svRead숫자("증가용지값", False)
            End If
            ' Can go below zero; the next call then fails the positive-count check.
            Initial.svWrite("증가용지값", util.PSTR(Read_nPAGENO - nPAGE), False, "")
            Return True

        Else
            '<logic : F용지카운트>
            If F코드다른경우("") = True Then
                Return True
            End If

            If MainUt.is공휴일("") = True Then
                Return True
            End If

            ' With no PAGE entry at all, the first-use grant is tried and use is allowed whatever
            ' it returns.
            If Read_PageInfo = "" Then

                Call F최초무료승인(cCOMPANY)

                MsgBox("투바이 우측하단 '용지주문'클릭으로 추천글 작성이 가능하나, 용지 만매 이상 " & vbLf & "구매이력이 있으신 경우 팝업 웹사이트 아이디(=상호) 기억. " & vbLf & "사업자번호 확인후 카드결제 바랍니다.", _
                 MsgBoxStyle.Information, "알림")
                Return True
                '<logic : 1 인터넷 2 ,페이지가 맞지않음> '첫 페이지 수동구입으로 앞번호 건너뛰고, 100번 사면 인터넷에 자동입력할때 
                '<logic : 수동을 101번에 확인하면, 한달 계속 다른 자동입력을 쓸수없음.>
            ElseIf cENCOD9F_old <> cENCOD1F Then

                If F최초무료승인(cCOMPANY) = False Then

                    MsgBox("용지 신청 후 한달 또는, 만매 이상 사용후 계속해서 서비스 받으실 분은 " & vbLf & "용지신청 후 한달 또는, 만매 또 다시 사용후 서비스받으세요.", MsgBoxStyle.Information, "알림")

                End If

            ElseIf nPAGENO < Read_nPAGENO Then
                If F최초무료승인(cCOMPANY) = False Then
                    MsgBox("용지 신청 후 한달 또는, 만매 이상 사용후 계속해서 서비스 받으실 분은 " & vbLf & "용지신청 후 한달 또는, 만매 또 다시 사용후 서비스받으세요.", MsgBoxStyle.Information, "알림")
                End If

            End If
            ' Every remaining invalid case shows the mismatch message, opens the form modally and
            ' returns False.
            MsgBox("등록하신 용지코드와 일치하지 않습니다.", MsgBoxStyle.Critical, "진행실패")
            Me.ShowDialog()

            Return False

        End If

    End Function

    ''' <summary>
    ''' Looks up the host row by company name and business number, refreshes the local allowance
    ''' from it, and returns True on success; get에러문구 carries the reason text back to the caller.
    ''' </summary>
    Private Function F코드다른경우(ByRef get에러문구 As String) As Boolean
        Dim cFNO As String, cCODE As String, nPAGE As Integer, nowtime As String

        get에러문구 = ""

        ' Fails at once, with only the reason text set, when the host is unavailable.
        If config.is호스트OK = False Then
            get에러문구 = "기능사용을 위해서 인터넷 접속이 필요합니다. 인터넷접속상태 및 방화벽환경을 점검해 주세요."

            Return False

        End If

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim oooConn As System.Data.OleDb.OleDbConnection
            oooConn = New System.Data.OleDb.OleDbConnection(config.HostConnStr)
            oooConn.Open()
            ooCmd = oooConn.CreateCommand()
            ooCmd.CommandText = "SELECT 추천글 FROM users WHERE " & _
                                "name = ? AND comp번호 = ?"
            ooCmd.Parameters.AddWithValue("?", util.STRT(config.svCOMPANY, "", ""))
            ooCmd.Parameters.AddWithValue("?", config.svCOMPNO.Trim)
            ooReader = ooCmd.ExecuteReader()
            If ooReader.Read() Then
                If util.NullToStr(ooReader("추천글")) = "" Then
                    ooReader.Close()
                    Me.Cursor = Cursors.Arrow
                    get에러문구 = "추천글 미입력"
                    MsgBox("추천글이 입력되어있지 않습니다. 자동입력을 완료할 수 없습니다." + vbLf + _
                           "용지 구매시 추천글을 입력하지 않으셨거나, " + vbLf + _
                           "원무>서류발급>병의원정보관리 에서 변경 된 상호로 구매하셨다면 " + vbLf + _
                           "변경 전 상호로 다시 이용 바랍니다.", MsgBoxStyle.Information, "알림")
                    Return False
                End If

                tb구매코드.Text = ooReader.Item("pass")

                cCODE = tb구매코드.Text.ToUpper
                cFNO = util.SUBS(cCODE, 9, 2)
                nPAGE = ooReader.Item("no")
                ooReader.Close()

                nowtime = util.DTOC(config.x서버시계, False, 0) + " | " + config.MAINWORK + " | " + config.xCPU
                ooCmd.Parameters.Clear()
                ooCmd.CommandText = "UPDATE users SET s카운트 = ? , no=no+" & _
                                    " WHERE name = ? AND comp번호 = ?"
                ooCmd.Parameters.AddWithValue("?", nowtime)
                ooCmd.Parameters.AddWithValue("?", util.STRT(config.svCOMPANY, "", ""))
                ooCmd.Parameters.AddWithValue("?", config.svCOMPNO.Trim)
                ooCmd.ExecuteNonQuery()
                oooConn.Close()

                ' Same local write as manual entry, using characters 9-10 of the fetched code.
                sub용지카운트증가(cFNO)

                Me.Cursor = Cursors.Arrow
                ' The success path still sets a reason text and shows a notice before returning
                ' True.
                get에러문구 = "용지 코드 칸에 아직 추천 글이 달리지 않았습니다. (달린뒤 이용가능)"
                MsgBox("먼저 해당 상호명의 추천 글을 게시해 주세요.", MsgBoxStyle.Information, "알림")
                Return True
            Else
                ooReader.Close()
                oooConn.Close()
                get에러문구 = "등록된 정보가 없습니다. 상호입력 및 추천글 작성이 정확했는지 점검해 주세요."
                Me.Cursor = Cursors.Arrow
                Return False
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            get에러문구 = "연결할수 없습니다." + vbLf + "1. 상호명(파리, 달팽이 등)을 한번 확인해 주시거나, " + vbLf + _
                          "2. 네트웍 환경을 점검하여 주시기 바랍니다.(정품인증제외)"
            MsgBox(get에러문구, MsgBoxStyle.Information, "알림")

            util.F에러리포트("투바이 자동입력처리 : " + ex.Message, "F코드다른경우", False)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Grants a fixed starter allowance when the local table for the current year holds fewer than
    ''' 50 rows; otherwise returns False and writes nothing.
    ''' </summary>
    Function F최초무료승인(ByVal cNAME As String) As Boolean
        Dim cENCOD1F As String

        ooConn = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        ooConn.Open()
        ooCmd = ooConn.CreateCommand()
        ' The table name is the fixed text plus util.cYY of the server year, so the count restarts
        ' with each year's table.
        ooCmd.CommandText = "SELECT COUNT(*) FROM DFFFO_LG" & util.cYY(config.x서버시계.Year)
        If ooCmd.ExecuteScalar < 50 Then
            ooConn.Close()

        Else
            ooConn.Close()
            Return False
        End If

        '1년이하신규 용지를 50매로 늘려준다.

        cENCOD1F = FEncry.X_ENCRY(cNAME & "99", 8)

        ' Uses code number "99" and a fixed encoded total with the standard PAGE layout, so F용지카운트
        ' can verify it with the same prefix rule.
        Initial.svWrite("PAGE", cENCOD1F & "99" & FEncry.F인코드("51"), False, "")

        ' The remaining count is set to a fixed value independent of the total written above.
        Initial.svWrite("증가용지값", "15000000", False, "")

        Return True

    End Function

    ''' <summary>
    ''' Builds three parameter strings, Base64-encodes their UTF-8 bytes and opens the ordering page
    ''' in the browser with them as k1, k3 and k4.
    ''' </summary>
    Private Sub bt용지주문_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt용지주문.Click
        '<logic : 시스템 -> 파일로드처리 : 단축키-JpaperGetWeb>
        Dim str = VatUtil.sv공급자대체("단축키", "", "", False, 0) + " /mode=download" + " " + VatUtil.sv공급자대체("단축키", "", "", False, 0) + "-menu=" + config.xCPU

        Dim str15 = VatUtil.sv공급자대체("단축키", "", "", False, 0) & "&work=" & VatUtil.sv공급자대체("단축키", "", "", False, 0) & "&zip=" & config.svCOMPZIP & _
                    "&p1=" & VatUtil.sv공급자대체("단축키", "", "", False, 0) & "&p2=" & VatUtil.sv공급자대체("단축키", "", "", False, 0) & _
                    "&p3=" & VatUtil.sv공급자대체("단축키", "", "", False, 0) & "&p4=" & VatUtil.sv공급자대체("단축키", "", "", False, 0) & _
                    "&p5=" & VatUtil.sv공급자대체("단축키", "", "", False, 0) & "&ver=" & config.short버전 & "&worknum=" & CStr(config.cfgFWORK) & _
                    "&no=" & config.svCOMPNO & "&com=" & config.svCOMPANY

        Dim key As String = VatUtil.sv공급자대체("단축키", "", "", False, 0)


        ' Base64 only makes the values safe to place in a query string; it does not encrypt them.
        Dim nocrypt As Byte() = System.Text.Encoding.UTF8.GetBytes(str)
        Dim out1 As String = Convert.ToBase64String(nocrypt)

        Dim nocrypt1 As Byte() = System.Text.Encoding.UTF8.GetBytes(str15)
        Dim out15 As String = Convert.ToBase64String(nocrypt1)

        Dim nocrypt3 As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        Dim out3 As String = Convert.ToBase64String(nocrypt3)


        Dim 주소 As String = "https://sale.clinicsoft.example/pop/printcode.php?"
        Dim 실행 As String = "iexplore.exe"

        Process.Start(실행, 주소 & "k1=" + out1 + "&k3=" + out15 + "&k4=" + out3)
    End Sub
    ''' <summary>
    ''' KeyPreview, set on load, lets Escape close the form from any focused control.
    ''' </summary>
    Private Sub KeyUpKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        '<logic : 사용자정의-조회 : PaperInput>
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim help As New QNAhelp
        help.url = UtilWebService.url_Help(803)
        help.Show()
    End Sub

    ''' <summary>
    ''' Looks up e-invoices on the host by business number and acts on the first row's status.
    ''' </summary>
    Private Sub bt전자계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자계산서.Click
        Dim sql As String = ""
        Dim obj전자계산서DA As System.Data.OleDb.OleDbDataAdapter
        Dim table As New System.Data.DataTable

        ' Tax mode 1 has no lookup; every other mode queries the old tax host.
        Select Case config.xTaxWay
            Case 1
                MsgBox("바로빌 버젼은 전자계산서 조회가 되지 않습니다.", MsgBoxStyle.OkOnly)
            Case Else
                Dim hostConner As New System.Data.OleDb.OleDbConnection(config.HostTaxOldConnStr)
                sql = "SELECT vatce.소계,vatce.세액,vatce.상태,vatce.승인번호,vatce.작성일,vatce.공급받자상호, " & _
                         "vatce.vcode,vatce.일자 FROM vatce left join vat on vatce.vcode=vat.vcode " & _
                         "WHERE vatce.공급자사업자등록번호 = ?"

                obj전자계산서DA = New OleDb.OleDbDataAdapter(sql, hostConner)
                obj전자계산서DA.SelectCommand.Parameters.AddWithValue("?", If(config.svCOMPNO, ""))

                ' Any fill error is reported as missing server data and ends the handler.
                Try
                    obj전자계산서DA.Fill(table)
                Catch excetion As System.Exception
                    MsgBox("서버 테이블에 전자계산서 정보가 없습니다.", MsgBoxStyle.OkOnly)
                    Return
                End Try

                ' Zero rows is reported as a communication failure.
                If table.Rows.Count = 0 Then
                    MsgBox("통신실패", MsgBoxStyle.Information, "알림")
                    Return
                End If


                Dim pView As DataRow = table.Rows(0)

                ' The four listed statuses are handled; every other status shows the status and
                ' the first 8 characters of the approval number.
                Select Case VatUtil.P전자계산서상태(util.NullToStr(pView("상태")), False)
                    Case "전송완료", "취소완료", "국세청접수", "승인거부"

                        ' "전송완료" goes to util.SIGN; the other three open the partner dashboard for
                        ' that approval number.
                        If util.NullToStr(pView("상태")) = "전송완료" Then
                            util.SIGN("PAGE", 2, "용지 주문시 [전송완료 -> 승인거부]로 바뀐 경우 확인", True, False, True)
                        Else
                            Dim tax As New InterNet("http://printtax.bizrobo.com/" + "partner/webbill/dashboard.aspx?cc=" + config.svCOMPNO + "&invoicercono=" + util.NullToStr(pView("승인번호")))
                            tax.Show()

                        End If

                    Case Else
                        MsgBox("전자계산서 상태를 확인하세요.", MsgBoxStyle.Information, "전자계산서 상태 : " & VatUtil.P전자계산서상태(CStr(pView("상태")), False) & vbLf & vbLf & util.drLEFT(CStr(pView("승인번호")), 8))

                End Select
                pView = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' Builds an HTML message with the specialty name, company, phone, business number, work name
    ''' and user count, and passes it to the messenger with no recipients.
    ''' </summary>
    Private Sub bt용지코드요청글자동작성_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt용지코드요청글자동작성.Click
        Dim 주사용과 = util.F특수업종명()

        Dim 상호 = "<font size=+1 color=blue>" + config.svCOMPANY + "("


        Dim 전화 = config.svCOMPTEL + ")</font>[" + config.svCOMPNO + "] " + config.MAINWORK

        Dim 원무 = "용지 구매 코드 요청"

        Dim title As String = config.xID
        Dim msg As String = "<font color='blue'>" + 주사용과 + 상호 + 전화 + CStr(config.xUSERS)

        Dim [to] = ""
        Dim cc = ""
        Dim bcc = ""
        Dim is굵기 = True
        Dim is색 = True
        Dim is취소선 = False
        Dim index = -1

        ' Bold and colour are on and strikethrough off; index -1 is passed unchanged to
        ' util.F메신저처리.
        util.F메신저처리(msg, title, 원무, [to], cc, bcc, is굵기, is색, is취소선, index, False, "", "", "")
    End Sub
End Class
