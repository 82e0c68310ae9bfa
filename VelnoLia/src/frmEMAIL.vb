' Sends a generated document by email, or only builds it as a PDF, from a form whose settings
' persist per user. Load reads two fixed-width settings strings through cfgRead: one for the send
' mode and SMTP settings, one for three optional extra attachment files. It fills the controls
' from them, and FormClosing rebuilds both strings in the same layout and writes them back only
' when they changed. The send button validates the addresses, splits the recipients on commas and
' calls 메일송신, which sends one message per recipient, either through System.Net.Mail or, for two
' listed hosts, through a late-bound CDO object, and logs each one. _IS초기화 stays False until Load
' has filled every control, so the check-change handlers do nothing before then;
' ck파일첨부1_CheckedChanged rebuilds _pa파일첨부추가, which both send paths read.
Option Explicit On
Imports System.IO
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Net
Imports System
Imports System.Text
Imports System.Net.Mail
Imports System.Net.Mime


Public Class frmEMAIL
    ''' <summary>
    ''' When True, Activated builds the PDF, opens it and closes the form, so the mail controls are
    ''' never used.
    ''' </summary>
    Public isPDF작성only As Boolean
    ''' <summary>
    ''' A positive value is read through DBUtil.GuraeRead and fills the department/contact combo, a
    ''' negative value is read through DBUtil.SaRead using its absolute value, and zero leaves the
    ''' recipient empty.
    ''' </summary>
    Public p이메일거래처 As Integer
    Public p문서명 As String
    ''' <summary>
    ''' Must be assigned before Load, because Load, Timer1_Tick and both send paths read its Length;
    ''' an empty array disables the mode choice and makes Timer1_Tick close the form.
    ''' </summary>
    Public pa첨부파일() As String
    Public ErrorMsg As String
    ''' <summary>
    ''' Extra attachment paths from the three file checkboxes; it starts with no elements and is
    ''' cleared and refilled by ck파일첨부1_CheckedChanged.
    ''' </summary>
    Dim _pa파일첨부추가(-1) As String
    Dim _Is성공 As String
    ''' <summary>
    ''' Set only at the end of Load, so CheckedChanged events raised while Load assigns control
    ''' values return early.
    ''' </summary>
    Dim _IS초기화 As Boolean 'Cob
    ' ENV설정이 없을 경우 기본 설정
    Dim pn이메일로그 As String = "mailcfg" & Trim(config.UID)
    ''' <summary>
    ''' Layout: position 1 is the PDF flag, 2 is user SMTP, 3 is SSL, then the host padded to 37
    ''' from position 4, the port to 10 from 40, the ID to 50 from 50, and the password to 50 from
    ''' 100, for 150 characters in all.
    ''' </summary>
    Dim p메일로그기본 As String = "NYY" & ASPACE("samsung.co.kr", 37) & ASPACE("25", 10) & ASPACE("id", 50) & ASPACE("pwd", 50)
    ''' <summary>
    ''' Holds the mail settings string as read at Load; FormClosing compares its rebuilt string with
    ''' this one to skip unchanged writes.
    ''' </summary>
    Dim pmETC As String
    Dim pn파일첨부경로 As String = "mailfile" & Trim(config.UID)
    ''' <summary>
    ''' Layout: three Y/N flags, then three paths each padded to 50 characters, starting at
    ''' positions 4, 54 and 104.
    ''' </summary>
    Dim p파일첨부경로기본 As String = "NNN" & ASPACE("C:\Program.bat", 50) & ASPACE("C:\", 50) & ASPACE("D:\test.exe", 50)
    Dim p파일첨부설정 As String

    ''' <summary>
    ''' Activated can fire many times, so the extra-file group and the extra attachment list are
    ''' refreshed on each activation; a file removed in the meantime gets its checkbox cleared.
    ''' </summary>
    Private Sub frmEMAIL_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If isPDF작성only Then
            Dim isCHECK As Boolean
            isCHECK = PDF만들기(tb제목.Text.ToString, False, pa첨부파일, "")
            If isCHECK Then
                System.Diagnostics.Process.Start("IExplore.exe", Application.StartupPath & "\document.pdf")
            End If
            Me.Close()
        End If

        ' The extra-file group is shown only with user SMTP on and rdPDF still enabled, which is
        ' the same condition under which ck파일첨부1_CheckedChanged collects extra files.
        gb파일첨부추가.Visible = ck사용자SMTP.Checked And rdPDF.Enabled
        ck파일첨부1_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The append order and pad widths must match the SUBS offsets used in Load. With three flags,
    ''' the host fills characters 4 to 40 and the port therefore starts at 4 + 37 = 41. This Load
    ''' reads it at 40, so any change to a width must be made in both places.
    ''' </summary>
    Private Sub frmEMAIL_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim v As String = ""
        v = v & StrIF(rdPDF.Checked, "Y", "N") ' RDpdf
        v = v & StrIF(ck사용자SMTP.Checked, "Y", "N") ' RD사용자SMTP
        v = v & StrIF(chkSSL.Checked, "Y", "N") ' SSL
        v = v & ASPACE(txtHost.Text.Trim(), 37)
        v = v & ASPACE(txtPort.Text.Trim(), 10)
        v = v & ASPACE(txtID.Text.Trim(), 50)
        v = v & ASPACE(txtPWD.Text.Trim(), 50)
        ' Writes only when the rebuilt string differs from the one read at Load.
        If pmETC <> v Then cfg(pn이메일로그, v)
        '파일 첨부 설정 CHK
        Dim v5 As String = ""
        v5 = v5 & StrIF(ck파일첨부1.Checked, "Y", "N")
        v5 = v5 & StrIF(ck파일첨부2.Checked, "Y", "N")
        v5 = v5 & StrIF(ck파일첨부3.Checked, "Y", "N")
        v5 = v5 & ASPACE(lb파일첨부추가경로1.Text.Trim(), 50)
        v5 = v5 & ASPACE(lb파일첨부추가경로2.Text.Trim(), 50)
        v5 = v5 & ASPACE(lb파일첨부추가경로3.Text.Trim(), 50)
        If p파일첨부설정 <> v5 Then cfg(pn파일첨부경로, v5)
    End Sub

    Private Sub frmEMAIL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ''배경색 변경
        If cfgFCOLOR = 0 Then
            Me.BackColor = Color.FromKnownColor(KnownColor.Control)
        Else
            Me.BackColor = config.cfg메뉴바탕색
        End If


        lb첨부파일안내.Text = ""
        lb파일첨부추가경로1.Text = ""
        lb파일첨부추가경로2.Text = ""
        lb파일첨부추가경로3.Text = ""
        '보내는 form 설정
        Dim sv거래처ID As Integer = 0, svEMAIL As String
        ' The branch ID is looked up only for a customer with svRCOMP > 0 and paid status;
        ' otherwise sv거래처ID stays 0 and the own-company supplier data is used.
        If p이메일거래처 > 0 AndAlso (svRCOMP > 0 And VIP유료(False)) Then sv거래처ID = CInt(DBUtil.GuraeRead("DB거래처지점ID", p이메일거래처, False, False))
        ' The From box gets "C_", the registration number and the branch name. The own-company
        ' fallback applies only when its registration number is at least 5 characters; otherwise
        ' the designer text stays.
        If sv거래처ID > 0 Then
            tb보내는From.Text = "C_" & sv공급자대체("사업자등록번호", "", "", False, sv거래처ID).Trim() & " " & sv공급자대체("공급자_지점이름", "", "", False, sv거래처ID).Trim() & ""
        ElseIf sv공급자대체("사업자등록번호", "", "", False, 0).Trim().Length >= 5 Then
            tb보내는From.Text = "C_" & sv공급자대체("사업자등록번호", "", "", False, 0).Trim() & " " & sv공급자대체("공급자_지점이름", "", "", False, 0).Trim() & ""
        End If
        ' Hidden here; make부서담당combo shows it again when the customer has contacts with addresses.
        cb부서담당호출.Visible = False
        If p이메일거래처 > 0 Then
            make부서담당combo()
        ElseIf p이메일거래처 < 0 Then
            ' A negative ID selects the SaRead lookup; ABS turns it back into the record ID.
            svEMAIL = NullToStr(DBUtil.SaRead("ID메일", ABS(p이메일거래처), False))
            tb받는To.Text = "S" & NullToStr(DBUtil.SaRead("거래처상호", ABS(p이메일거래처), False)) & "(자)_" & F다중주소만들기(svEMAIL)
        End If

        p문서명 = STRT(p문서명, "", "")
        ' The default subject is the supplier branch name run through STRT, then "_" and the
        ' document name.
        tb제목.Text = STRT(sv공급자대체("공급자_지점이름", "", "", False, 0), " ", "").Trim + "_" + p문서명

        ' An empty result from cfgRead falls back to the built-in default, so the SUBS offsets
        ' below always have a full-length string to read.
        pmETC = cfgRead(pn이메일로그, p메일로그기본, "")
        If pmETC = "" Then
            pmETC = p메일로그기본
        End If

        ' The offsets 1, 2, 3, 4, 40, 50 and 100 follow the layout that FormClosing writes.
        rdPDF.Checked = BooIF(SUBS(pmETC, 1, 1) = "Y", True, False)
        ck사용자SMTP.Checked = BooIF(SUBS(pmETC, 2, 1) = "Y", True, False)
        chkSSL.Checked = BooIF(SUBS(pmETC, 3, 1) = "Y", True, False)
        txtHost.Text = SUBS(pmETC, 4, 37).Trim
        txtPort.Text = SUBS(pmETC, 40, 10).Trim
        txtID.Text = SUBS(pmETC, 50, 50).Trim
        txtPWD.Text = SUBS(pmETC, 100, 50).Trim

        ' The same fallback as above, for the extra-attachment settings string.
        p파일첨부설정 = cfgRead(pn파일첨부경로, p파일첨부경로기본, "")
        If p파일첨부설정 = "" Then
            p파일첨부설정 = p파일첨부경로기본
        End If

        ' Flags at 1 to 3 and paths at 4, 54 and 104, each padded to 50 characters.
        ck파일첨부1.Checked = BooIF(SUBS(p파일첨부설정, 1, 1) = "Y", True, False)
        ck파일첨부2.Checked = BooIF(SUBS(p파일첨부설정, 2, 1) = "Y", True, False)
        ck파일첨부3.Checked = BooIF(SUBS(p파일첨부설정, 3, 1) = "Y", True, False)
        lb파일첨부추가경로1.Text = SUBS(p파일첨부설정, 4, 50).Trim
        lb파일첨부추가경로2.Text = SUBS(p파일첨부설정, 54, 50).Trim
        lb파일첨부추가경로3.Text = SUBS(p파일첨부설정, 104, 50).Trim


        gb사용자SMTP.Visible = ck사용자SMTP.Checked
        'PDF파일로만 되어있으면 이미지 선택을 사용못하게 한다
        If Not VIP유료(False) Or pa첨부파일.Length = 0 Then
            rd복수이미지파일.Checked = True
            rdPDF.Enabled = False
            rd복수이미지파일.Enabled = False
        End If

        If isPDF작성only Then
            Me.Text = "PDF작성"
        End If
        ' Set only after every control is filled; the explicit call below then builds the
        ' attachment info label once.
        _IS초기화 = True
        ' Alpha IME mode so addresses are typed in Latin characters.
        tb받는To.ImeMode = Windows.Forms.ImeMode.Alpha
        rdPDF_SIMG_CheckedChanged(sender, e)
    End Sub
    

    ''' <summary>
    ''' Opens its own connection and sets the recipient to the customer's default address. It then
    ''' reads the row of 거래처3추가정보 with the same ID and checks columns INFOX1 to INFOX20. Each column
    ''' is split on "§", and field 3 is the address while fields 0 and 1 form the label. A row must
    ''' exist for the ID, because Rows(0) is read unchecked. For example, "A§B§x§addr" becomes
    ''' "SA_B(원)_" followed by F다중주소만들기("addr").
    ''' </summary>
    Sub make부서담당combo() '크리스탈 리포트 화면에서만 사용됨...
        Dim conn As New OleDbConnection(ConnStr)
        Dim drt() As String
        Dim dr As DataRow
        Dim strD As String
        Dim i As Integer
        conn.Open()
        Dim s기본주소 As String = NullToStr(DBUtil.GuraeReadFast(conn, "ID메일", p이메일거래처, False, False))
        tb받는To.Text = "S" & NullToStr(DBUtil.GuraeReadFast(conn, "거래처상호", p이메일거래처, False, False)) & "(자)_" & F다중주소만들기(s기본주소)

        cb부서담당호출.Items.Clear()
        ' Item 0 is the customer default, so choosing it again restores the original recipient.
        cb부서담당호출.Items.Add(tb받는To.Text)    '첫번째에 거래처 기본 정보 저장
        Dim ds20 As New DataTable
        Dim da20 As New OleDbDataAdapter("SELECT * FROM 거래처3추가정보 where ID=" & p이메일거래처, conn)
        da20.Fill(ds20)

        dr = ds20.Rows(0)
        For i = 1 To 20
            strD = NullToStr(dr("INFOX" & i))
            drt = drSPLIT(strD, "§", 6, 1000)
            ' Contacts with an empty address field are left out of the combo.
            If drt(3).Trim <> "" Then
                cb부서담당호출.Items.Add("S" & drt(0) & "_" & drt(1) & "(원)_" & F다중주소만들기(drt(3)))
            End If
        Next
        dr = Nothing
        cb부서담당호출.Text = cb부서담당호출.Items(0)
        conn.Close()
        ' The combo replaces gb콤보교체용 only when at least one contact was added beyond the default.
        If cb부서담당호출.Items.Count > 1 Then
            cb부서담당호출.Visible = True
            gb콤보교체용.Visible = False
        Else
            cb부서담당호출.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Collects the caller files and then the extra files, rejects a host name that contains
    ''' Hangul, and hands the two listed hosts to CDO메일송신 when user SMTP is on. Otherwise it builds
    ''' one HTML body and sends a separate MailMessage to each recipient. It returns True only if
    ''' every recipient was sent and logged.
    ''' </summary>
    Private Function 메일송신(ByVal sv보내는사람 As String, ByVal sv받는사람() As String, ByVal sv제목 As String, ByVal sv내용 As String) As Boolean
        Dim pa전송파일(-1) As String
        Dim i As Integer
        Dim pr작성성공여부 As Boolean
        ' pa전송파일 is used only in separate-file mode; PDF mode attaches document.pdf and the extras
        ' instead.
        For i = 0 To pa첨부파일.Length - 1
            arrStrADD(pa전송파일, pa첨부파일(i))
        Next

        For i = 0 To _pa파일첨부추가.Length - 1
            arrStrADD(pa전송파일, _pa파일첨부추가(i))
        Next

        If is한글포함(System.Net.Dns.GetHostName()) Then
            MsgBox("Server Name에 한글 사용은 불가능합니다." + vbCrLf + "제어판 - 시스템 - 일반 - 컴퓨터이름에서 영문으로 변경해 주십시오", MsgBoxStyle.Critical, System.Net.Dns.GetHostName())
            Return False
        End If
        If ck사용자SMTP.Checked Then
            ' The host comparison is case-insensitive through ToLower, but the text is not
            ' trimmed.
            If txtHost.Text.ToString.ToLower = "smtp.nate.com" OrElse _
                txtHost.Text.ToString.ToLower = "smtp.lycos.com" Then
                Return CDO메일송신(sv보내는사람, sv받는사람, sv제목, sv내용)
            End If
        End If

        ' Reply-To keeps the address the user typed, even when the sender is replaced by the fixed
        ' account below because user SMTP is off.
        Dim sv답변주소 As String
        sv답변주소 = sv보내는사람.Trim
        If Not ck사용자SMTP.Checked Then
            sv보내는사람 = "pubmail@nate.com"
        End If
        ' This text appears after 공급받는자 in the footer of the body; without user SMTP it is empty.
        Dim sv보내는이 As String = "보내는이 상호"
        If Not ck사용자SMTP.Checked Then
            sv보내는이 = ""
        End If
        ' The body is built once for all recipients. The user's text goes inside the inner table,
        ' and the supplier name and registration number come from sv공급자대체 with ID 0.
        Dim msg As String = "<HTML><HEAD><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & _
               "<style type=""text/css""><!-- body { font-size: 12px; line-height: 130%; }" & _
               ".style41 {font-size: 12}.style42 {color: #FFFFFF}--></style>" & _
               "</HEAD><BODY bgcolor=""#DFE9FE""><table width=60% align='center' cellpadding='0' cellspacing='0'> " & _
               "<tr bgcolor='#4187EC' ><td height='30' align='center'><font color='#FFFFFF'>공급자 : " & STRT(sv공급자대체("공급자_지점이름", "", "", False, 0), " ", "").Trim() & "</font></td></tr> " & _
               "<tr><td height='40' align='center'> 출력번호  </td></tr><tr bgcolor='#FFF7BF' ><td height='60' align='center'>" & _
               STRT(sv공급자대체("사업자등록번호", "", "", False, 0), " ", "").Trim() & "<font color='black'> " & _
               STRT(sv공급자대체("공급자_지점이름", "", "", False, 0), " ", "").Trim() + "(담당자)" & _
               "</font></td></tr><td height='120px' valign='top' bgcolor='#FFF7BF' ><table width='92%' align='center'>" & sv내용.Trim & _
               "</table></td></tr><tr bgcolor='#4187EC'><td  height='30' align='center'>공급받는자 : " & _
               sv보내는이 + "</td></tr><tr><td height='40' align='center'>거래일자 </td></tr></table></BODY></HTML>"

        Try
            ' The PDF is built once, before the loop. If building fails in PDF mode, the messages
            ' are still sent, but with no attachments.
            If rdPDF.Checked Then
                pr작성성공여부 = PDF만들기(sv제목, True, pa첨부파일, "")
            End If
            For Each sv받는사람주소 As String In sv받는사람
                ' Each recipient gets its own message, so recipients never see each other's
                ' addresses; Finally disposes it, which releases the attachment file handles.
                Dim o메일 As New Global.System.Net.Mail.MailMessage(New MailAddress(sv보내는사람.Trim), New MailAddress(sv받는사람주소))
                Try
                o메일.SubjectEncoding = System.Text.Encoding.UTF8
                o메일.BodyEncoding = System.Text.Encoding.UTF8
                o메일.Subject = sv제목.Trim()
                o메일.Body = msg
                o메일.Priority = MailPriority.High
                o메일.ReplyTo = New System.Net.Mail.MailAddress(sv답변주소)
                o메일.IsBodyHtml = True

                ' PDF mode attaches document.pdf from config.XDIR plus the extras, and never the
                ' caller files individually; the other mode attaches every collected path except
                ' empty strings.
                If rdPDF.Checked Then
                    If pr작성성공여부 Then
                        Dim a순번 As New Attachment(config.XDIR & "\document.pdf")
                        o메일.Attachments.Add(a순번)
                        For i = 0 To _pa파일첨부추가.Length - 1
                            a순번 = New Attachment(_pa파일첨부추가(i))
                            o메일.Attachments.Add(a순번)
                        Next
                    End If
                Else
                    For Each sv첨부파일 As String In pa전송파일
                        If sv첨부파일 <> "" Then
                            Dim a순번 As New Attachment(sv첨부파일)
                            o메일.Attachments.Add(a순번)
                        End If
                    Next
                End If
                    ' A failed send returns False at once. Earlier recipients have already
                    ' received mail, later ones are skipped, and no completion box is shown.
                    If Not ck사용자SMTP.Checked Then
                        If Smtp송신(o메일, True) = False Then Return False
                    ElseIf Smtp송신_사용자(o메일, True) = False Then
                        Return False
                    End If

                    ' ### 전송건별 문서명만 추출후 로그발생 ############################################
                    Dim nn As String = STRT(p문서명, " ", "")
                    ' Counts one sent message per recipient, with its attachment count, under the
                    ' document name run through STRT.
                    F이메일카운트(o메일, nn, o메일.Attachments.Count)
                Finally
                    o메일.Dispose()
                End Try


                '로그기록
                Dim conn As New OleDbConnection(ConnStr)
                conn.Open()
                Dim sv파일 As String = ""
                For i = 0 To _pa파일첨부추가.Length - 1
                    sv파일 = sv파일 & _pa파일첨부추가(i) & "ㆍ"
                Next
                sv파일 = drLEFT(sv파일, sv파일.Length - 1)

                F작업로그기록(conn, sv받는사람주소 & " 기록 : " & o메일.Subject _
                & StrIF(sv파일.Length > 0, "  ", ""), "전자우편 전송건수", False, "", 0, sv파일)

                conn.Close()
            Next
            ' The reported count is the number of recipients, not the number of attachments.
            MsgBox(sv받는사람.Length & " 건 전송되었습니다.", MsgBoxStyle.Information, "전송완료")
            Return True
        Catch ex As Exception
            MsgBox("전송에러: " & ex.Message, MsgBoxStyle.Critical, "에러검토후 재시작 바랍니다")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the same attachment rules and body as 메일송신, but sends each recipient through a
    ''' late-bound CDO.Message configured from the text boxes. SSL is always set to True here
    ''' whatever chkSSL shows, and the connection timeout is 60. The work log has no attachment list
    ''' in this path.
    ''' </summary>
    Private Function CDO메일송신(ByVal sv보내는사람 As String, ByVal sv받는사람() As String, ByVal sv제목 As String, ByVal sv내용 As String) As Boolean
        Dim pa전송파일(-1) As String
        Dim i As Integer
        For i = 0 To pa첨부파일.Length - 1
            arrStrADD(pa전송파일, pa첨부파일(i))
        Next
        For i = 0 To _pa파일첨부추가.Length - 1
            arrStrADD(pa전송파일, _pa파일첨부추가(i))
        Next

        Dim sv보내는이 As String = "보내는이 상호"
        If Not ck사용자SMTP.Checked Then
            sv보내는이 = ""
        End If
        Dim sv답변주소 As String
        sv답변주소 = sv보내는사람.Trim
        Dim msg As String = "<HTML><HEAD><meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">" & _
               "<style type=""text/css""><!-- body { font-size: 12px; line-height: 130%; }" & _
               ".style41 {font-size: 12}.style42 {color: #FFFFFF}--></style>" & _
               "</HEAD><BODY bgcolor=""#DFE9FE""><table width=60% align='center' cellpadding='0' cellspacing='0'> " & _
               "<tr bgcolor='#4187EC' ><td height='30' align='center'><font color='#FFFFFF'>공급자 : " & STRT(sv공급자대체("공급자_지점이름", "", "", False, 0), " ", "").Trim() & "</font></td></tr> " & _
               "<tr><td height='40' align='center'> 출력번호  </td></tr><tr bgcolor='#FFF7BF' ><td height='60' align='center'>" & _
               STRT(sv공급자대체("사업자등록번호", "", "", False, 0), " ", "").Trim() & "<font color='black'> " & _
               STRT(sv공급자대체("공급자_지점이름", "", "", False, 0), " ", "").Trim() + "(담당자)" & _
               "</font></td></tr><td height='120px' valign='top' bgcolor='#FFF7BF' ><table width='92%' align='center'>" & sv내용.Trim & "</table></td></tr>" & _
               "<tr bgcolor='#4187EC'><td  height='30' align='center'>공급받는자 : " & _
               sv보내는이 + "</td></tr><tr><td height='40' align='center'>거래일자 </td></tr></table></BODY></HTML>"

        Dim bl첨부 As Boolean


        Try
            If rdPDF.Checked Then
                bl첨부 = PDF만들기(sv제목, True, pa첨부파일, "")
            End If
            For Each sv받는사람주소 As String In sv받는사람
                Dim oObj As Object = CreateObject("CDO.Message", "")
                oObj.Subject = sv제목.Trim()
                oObj.From = sv보내는사람
                oObj.To = sv받는사람주소
                ' Another "<HTML><BODY>" is placed in front of the full HTML document held in msg.
                oObj.HtmlBody = "<HTML><BODY>" & msg
                oObj.BodyPart.Charset = "utf-8"
                oObj.HTMLBodyPart.Charset = "utf-8"

                If rdPDF.Checked Then
                    If bl첨부 Then
                        oObj.AddAttachment(config.XDIR & "\document.pdf")
                        For i = 0 To _pa파일첨부추가.Length - 1
                            oObj.AddAttachment(_pa파일첨부추가(i))
                        Next
                    End If
                Else
                    For Each sv첨부파일 As String In pa전송파일
                        If sv첨부파일 <> "" Then
                            oObj.AddAttachment(sv첨부파일)
                        End If
                    Next
                End If

                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/sendusing") = 2
                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/smtpserver") = txtHost.Text.ToString()
                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate") = 1
                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/sendusername") = txtID.Text.ToString()
                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/sendpassword") = txtPWD.Text.ToString()
                ' Convert.ToInt16 throws for a non-numeric port or one above 32767; the outer
                ' Catch reports it and returns False.
                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/smtpserverport") = System.Convert.ToInt16(txtPort.Text.ToString())
                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/smtpusessl") = True
                oObj.Configuration.Fields.Item("http://schemas.microsoft.com/cdo/configuration/smtpconnectiontimeout") = 60
                oObj.Configuration.Fields.Update()
                oObj.Send()
                ' This message is never sent; it is built only to give F이메일카운트 the sender and
                ' recipient, with pa전송파일.Length as the count even in PDF mode.
                Dim o메일 As New Global.System.Net.Mail.MailMessage(New MailAddress(sv보내는사람.Trim()), New MailAddress(sv받는사람주소))
                ' ### 전송건별 문서명만 추출후 로그발생 ############################################
                Dim nn As String = STRT(p문서명, " ", "")
                F이메일카운트(o메일, nn, pa전송파일.Length)
                o메일.Dispose()

                '로그기록
                Dim conn As New OleDbConnection(ConnStr)
                conn.Open()
                F작업로그기록(conn, sv받는사람주소 & "" & oObj.Subject, "전자우편 전송건수", False, "", 0)
                conn.Close()
            Next
            MsgBox(sv받는사람.Length & " 건 전송되었습니다.", MsgBoxStyle.Information, "전송완료")
            Return True
        Catch ex As Exception
            MsgBox("전송에러: " + ex.Message, MsgBoxStyle.Critical, "에러검토후 재시작 바랍니다")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds an SmtpClient from the text boxes and sends the given message with explicit
    ''' credentials. No return type is declared, so the result is an Object that holds True or
    ''' False. Any exception is sent to F에러리포트 and shown as a message box before False is returned;
    ''' the Using block disposes the client on both paths.
    ''' </summary>
    Public Function Smtp송신_사용자(ByVal o메일 As System.Net.Mail.MailMessage, Optional ByVal is메시지 As Boolean = True)
        ' 파라메타로 받은 설정으로 메일을 송신합니다.
        Try

            Using SmtpServer As New SmtpClient()
            SmtpServer.Host = txtHost.Text.ToString
            SmtpServer.Port = System.Convert.ToInt16(txtPort.Text.ToString())
            ' Only Checked and Unchecked are handled, so an indeterminate box keeps the client's
            ' default SSL setting.
            If chkSSL.CheckState = CheckState.Checked Then
                SmtpServer.EnableSsl = True
            ElseIf chkSSL.CheckState = CheckState.Unchecked Then
                SmtpServer.EnableSsl = False
            End If
            SmtpServer.UseDefaultCredentials = False
            SmtpServer.Credentials = New System.Net.NetworkCredential(txtID.Text.ToString(), txtPWD.Text.ToString())
            SmtpServer.Send(o메일)
            End Using
            Return True
        Catch ex As Exception
            '에러 메세지 로깅
            F에러리포트("사용자SMTP발송오류 : " & ex.Message)
            MsgBox("메일을 이송시 에러가 발생하였습니다.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "에러 발생")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Requires a From and a To of at least 5 characters that contain "@", a non-empty subject and,
    ''' with user SMTP, a host, ID, port and password, in that order. The first failure focuses its
    ''' field and returns. Each comma-separated recipient is then checked the same way before
    ''' anything is sent.
    ''' </summary>
    Private Sub bt메일보내기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt메일보내기.Click
        If tb보내는From.Text.Trim.Length < 5 Or
            drAT("@", tb보내는From.Text, False) = 0 Then
            SIGN("전자우편주소가 지정되지 않았습니다.", 2)
            tb보내는From.Focus()
            Exit Sub
        End If
        If tb받는To.Text.Trim.Length < 5 Or
            drAT("@", tb받는To.Text, False) = 0 Then
            SIGN("받는사람 전자우편주소가 지정되지 않았습니다.", 2)
            tb받는To.Focus()
            Exit Sub
        End If
        If tb제목.Text.Trim.Length = 0 Then
            SIGN("제목지정은 필수입니다.", 2)
            tb제목.Focus()
            Exit Sub
        End If
        If ck사용자SMTP.Checked Then
            If txtHost.Text.ToString.Trim = "" Then
                MsgBox("사용자 SmtpServer가 설청되지 않았습니다.", MsgBoxStyle.OkOnly, Nothing)
                ' A missing host moves the focus to the CobHost combo rather than to txtHost.
                CobHost.Select()
                Return
            End If
            If txtID.Text.ToString.Trim = "" Then
                MsgBox("사용자 SmtpServer ID가 설청되지 않았습니다.", MsgBoxStyle.OkOnly, Nothing)
                txtID.Select()
                Return
            End If
            If txtPort.Text.ToString.Trim = "" Then
                MsgBox("사용자 SmtpServer Port번호가 설청되지 않았습니다.", MsgBoxStyle.OkOnly, Nothing)
                txtPort.Select()
                Return
            End If
            If txtPWD.Text.ToString.Trim = "" Then
                MsgBox("사용자 SmtpServer 비밀번호가 설청되지 않았습니다.", MsgBoxStyle.OkOnly, Nothing)
                txtPWD.Select()
                Return
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        '받는사람이 2명이상일 경우 분리조정
        Dim sv받는사람() As String = Split(tb받는To.Text.Trim(), ",")
        For Each svitem As String In sv받는사람
            If svitem.Trim.Length < 5 Or
                drAT("@", svitem, False) = 0 Then
                MsgBox("받는사람 전자우편주소가 지정되지 않았습니다.", MsgBoxStyle.Critical, svitem)
                tb받는To.Focus()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
        Next
        ' Sorts the caller's array in place, so the PDF pages and separate attachments follow
        ' alphabetical path order.
        If pa첨부파일.Length > 0 Then Array.Sort(pa첨부파일)
        If 메일송신(tb보내는From.Text.ToString, sv받는사람, tb제목.Text.ToString, STRT(tb내용.Text.ToString, vbLf, vbCrLf)) Then
            ' Only the 영수증 document triggers the SMS notice after a successful send; a failed send
            ' leaves the form open.
            Select Case p문서명
                Case "영수증"
                    메시지로그()
            End Select
            Me.Cursor = Cursors.Arrow
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub 메시지로그()
        ' Runs only when the 문자메시지로그 setting is non-zero and the customer has an SMS number. After
        ' the SMS server login, the remaining messages are limit minus used; for example, 1000 −
        ' 250 gives 750. When the 로그확인 setting is 1, the user can cancel here. The text goes to
        ' the customer's SMS number with the supplier name and the recipient text run through
        ' STRT.
        If cfg숫자("문자메시지로그", "기본scr", "") = 0 Then Exit Sub
        If DBUtil.GuraeRead("SMS", p이메일거래처, False, False).ToString.Trim = "" Then
            MsgBox("대표 폰번호가 SMS에 등록되지 않았습니다.")
            Exit Sub
        End If

        Dim sms As New SMSlogin
        If sms.SMS자동서버로그인(True) Then
            Dim rowSMS As DataRow = pSMS테이블.Rows(0)
            Dim svearn문자수 As Integer = CInt(NullToNum(rowSMS("문자한도수")) - NullToNum(rowSMS("문자사용수")))
            rowSMS = Nothing
            If cfg숫자("문자메시지로그", "로그확인", "") = 1 Then
                If MsgBox("문자서버 로그인 후 잔여문자 확인 가능합니다." + vbCrLf + "현재 누적건수는 " & svearn문자수, MsgBoxStyle.YesNo, "문자로그확인") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            Dim F문자발송 As New SMSimg
            F문자발송.tb발신전화콜백.Text = NullToStr(pSMS테이블.Rows(0)("SMS콜백전화"))
            F문자발송.F데이콤송신(DBUtil.GuraeRead("SMS", p이메일거래처, False, False).ToString, _
                    sv공급자대체("공급자_지점이름", "", "", False, 0) & "ㆍ" & STRT(tb받는To.Text.Trim, " ", "") & "전자우편 발송건ㆍ", "", "", False, "")
            SIGN("접속 불가능시 '인터넷 접속환경'확인 바랍니다.", 2)
        End If
    End Sub
    ''' <summary>
    ''' Each of the three buttons stores the chosen path in its label and then rebuilds the extra
    ''' list, so an already-checked box picks up the new file at once.
    ''' </summary>
    Private Sub bt파일첨부추가1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt파일첨부추가1.Click
        Dim 열기 As New OpenFileDialog
        If 열기.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lb파일첨부추가경로1.Text = 열기.FileName.ToString()
            ck파일첨부1_CheckedChanged(sender, e)
        End If
    End Sub
    Private Sub bt파일첨부추가2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt파일첨부추가2.Click
        Dim 열기 As New OpenFileDialog
        If 열기.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lb파일첨부추가경로2.Text = 열기.FileName.ToString()
            ck파일첨부1_CheckedChanged(sender, e)
        End If
    End Sub
    Private Sub bt파일첨부추가3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt파일첨부추가3.Click
        Dim 열기 As New OpenFileDialog
        If 열기.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lb파일첨부추가경로3.Text = 열기.FileName.ToString()
            ck파일첨부1_CheckedChanged(sender, e)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disables itself, so the focus logic below runs once per enable; it focuses the first of
        ' From, To and subject that still needs input.
        Timer1.Enabled = False
        Me.Focus()

        '보낼 파일 이미지등
        If tb받는To.Text.Trim.Length >= 5 Then
            tb제목.Focus()
        ElseIf tb보내는From.Text.Trim.Length >= 5 Then
            tb받는To.Focus()
        Else
            tb보내는From.Focus()
        End If

        '첨부파일이 하나도 없으면 종료한다.

        If pa첨부파일.Length = 0 Then
            SIGN("첨부된 파일이 존재하지 않습니다.", 1)
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Deletes every file in the startup folder that matches "inchon2008*.jpg". The first failure
    ''' shows a notice and returns False, leaving the remaining files in place.
    ''' </summary>
    Public Shared Function F이미지파일삭제() As Boolean
        Dim dir As New DirectoryInfo(Application.StartupPath)
        Try
            Dim fileInf As System.IO.FileInfo
            For Each fileInf In dir.GetFiles("inchon2008*.jpg")
                File.Delete(fileInf.FullName)
            Next
        Catch ex As Exception
            SIGN("파일을 삭제할 수 없습니다.", 2)
            Return False
        End Try
        dir = Nothing
        Return True
    End Function

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens an empty mailto: link through IExplore.exe.
    ''' </summary>
    Private Sub lb받는메일_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lb받는메일.LinkClicked
        System.Diagnostics.Process.Start("IExplore.exe", "mailto:")
    End Sub
    ''' <summary>
    ''' rdPDF.Checked == True : document.PDF발송
    ''' rdPDF.Checked == False 
    '''       pa첨부파일 폴더에 있는 파일 전송
    ''' </summary>
    Private Sub rdPDF_SIMG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdPDF.CheckedChanged, rd복수이미지파일.CheckedChanged

        ' Builds the attachment info text after initialisation and only when caller files exist.
        ' With 3 caller files and 2 extras, PDF mode shows "첨부파일 3건 + 2개 는". Separate mode shows
        ' "5건 은 …", because + binds tighter than &, so 3 + 2 is added before the text is joined
        ' on.
        If Not _IS초기화 Then Exit Sub
        If pa첨부파일.Length > 0 Then
            If rdPDF.Checked Then
                If pa첨부파일.Length > 0 Then
                    If _pa파일첨부추가.Length > 0 Then
                        lb첨부파일안내.Text = "[첨부파일 안내] 첨부파일 " & pa첨부파일.Length & "건 + " & _pa파일첨부추가.Length & "개 는"
                    Else
                        lb첨부파일안내.Text = "[첨부파일 안내] 첨부파일 " & pa첨부파일.Length & "건 은"
                    End If
                End If
            Else
                lb첨부파일안내.Text = pa첨부파일.Length + _pa파일첨부추가.Length & "건 은 모두 개별 파일로 전송됩니다."
            End If
            If VIP유료(False) Then
                lb일반회원.Visible = False
            End If

        End If
    End Sub

    Private Sub cb부서담당호출_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb부서담당호출.SelectedIndexChanged
        ' Copies the chosen contact line into the recipient box; during Load the guard keeps
        ' Items(0) from overwriting anything.
        If Not _IS초기화 Then Exit Sub
        tb받는To.Text = cb부서담당호출.Text
    End Sub


    Private Sub CobHost_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CobHost.SelectedIndexChanged
        ' Copies the chosen host into txtHost. Indices 0 to 4 turn SSL on and set port 465, except
        ' index 1, which sets 587. Any other index leaves the port and SSL as they are and moves
        ' the focus to the host box.
        Dim index As Int32 = CobHost.SelectedIndex
        txtHost.Text = CobHost.SelectedItem.ToString()


        Select Case index
            Case 0
                chkSSL.CheckState = CheckState.Checked
                txtPort.Text = "465"
            Case 1
                chkSSL.CheckState = CheckState.Checked
                txtPort.Text = "587"
            Case 2
                chkSSL.CheckState = CheckState.Checked
                txtPort.Text = "465"
            Case 3
                chkSSL.CheckState = CheckState.Checked
                txtPort.Text = "465"
            Case 4
                chkSSL.CheckState = CheckState.Checked
                txtPort.Text = "465"
            Case Else
                txtHost.Select()
        End Select
    End Sub

    Private Sub ck사용자SMTP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck사용자SMTP.CheckedChanged
        ' Extra files apply only with user SMTP, so the groups and the extra list are refreshed
        ' together.
        gb사용자SMTP.Visible = ck사용자SMTP.Checked
        gb파일첨부추가.Visible = ck사용자SMTP.Checked And rdPDF.Enabled
        ck파일첨부1_CheckedChanged(sender, e)
    End Sub

    Private Sub ck파일첨부1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck파일첨부3.CheckedChanged, ck파일첨부2.CheckedChanged, ck파일첨부1.CheckedChanged
        ' Clears the list and re-adds each checked path whose file exists. A checkbox whose file
        ' is missing is unchecked, which raises this handler again, so saved flags only keep files
        ' that existed. With user SMTP off or the radios disabled, the list stays empty and the
        ' info label is not refreshed.
        If Not _IS초기화 Then Exit Sub
        ReDim _pa파일첨부추가(-1)
        If ck사용자SMTP.Checked And rdPDF.Enabled Then
            If ck파일첨부1.Checked Then
                If File.Exists(lb파일첨부추가경로1.Text) Then
                    arrStrADD(_pa파일첨부추가, lb파일첨부추가경로1.Text)
                Else
                    ck파일첨부1.Checked = False
                End If
            End If
            If ck파일첨부2.Checked Then
                If File.Exists(lb파일첨부추가경로2.Text) Then
                    arrStrADD(_pa파일첨부추가, lb파일첨부추가경로2.Text)
                Else
                    ck파일첨부2.Checked = False
                End If
            End If
            If ck파일첨부3.Checked Then
                If File.Exists(lb파일첨부추가경로3.Text) Then
                    arrStrADD(_pa파일첨부추가, lb파일첨부추가경로3.Text)
                Else
                    ck파일첨부3.Checked = False
                End If
            End If
            Call rdPDF_SIMG_CheckedChanged(sender, e)
        End If
    End Sub
End Class
