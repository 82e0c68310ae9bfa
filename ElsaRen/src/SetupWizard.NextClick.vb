Imports System.Management
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports System.Security.Principal
Partial Public Class SetupWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the page the user is leaving when Next is pressed, then picks the next page itself
    ''' and sets e.Handled so the wizard control does not take its own step. On a failed check it
    ''' keeps the same index and shows a message. Choices made on earlier pages are carried forward
    ''' in shared fields such as which제품, which제품2, whichDB and which키락제품, and in the folder labels,
    ''' which later pages read into the summary. Most successful steps push the index of the page
    ''' being left onto stack1. Page 9 does the install work in a fixed order: agreement record,
    ''' product code, unpacking, data, settings, then shortcuts.
    ''' </summary>
    Private Sub WizardControl1_NextClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) Handles WizardControl1.NextClick

        Select Case WizardControl1.SelectedPageIndex
            Case 0
                ' e.Handled is set only when no edition is chosen. Once one is picked, e.Handled
                ' stays False and the wizard control's own Next step runs.
                If Not rd경영박사설치.Checked AndAlso Not rdCloudServer.Checked AndAlso Not rdDemo.Checked Then
                    MsgBox("제품을 선택해주세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 0
                    e.Handled = True

                End If
            Case 1

                ' The backup restore button is hidden only for the rented cloud edition.
                If rdCloudServer.Checked Then
                    Me.bt백업자료의복구.Visible = False
                Else
                    Me.bt백업자료의복구.Visible = True
                End If

                ' The default folders are reset every time this page is left. If the user goes
                ' back to this page and forward again, any folder picked later is overwritten.
                lb설치폴더.Text = "C:\DrNet\"
                lbMDB폴더.Text = "C:\DrNet\"
                If rdDemo.Checked Then
                    ll설치자료위치변경.Visible = True
                Else
                    ll설치자료위치변경.Visible = False
                End If

                llb키락전환.Visible = True

                '클라이언트 동의약관
                rd경영박사ERP.Checked = False
                rd경영박사ERP클라이언트.Checked = False

                ' The terms must be accepted before any routing happens. Without acceptance the
                ' wizard stays on page 1.
                If rd동의함.Checked = False Then
                    MsgBox("[동의함]에 체크해 주세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 1
                    e.Handled = True

                Else


                    ' which제품 is compared with fixed strings and must match exactly. If none of
                    ' the three matches, e.Handled stays False and the control's default step
                    ' runs, so renaming an edition means changing these literals.
                    If which제품 = "통합 설치(Setup) 프로그램" Then

                        stack1.Push(1)

                        ' 4. Load the new location to a form
                        Dim sigFrm As New frmSIGN
                        Dim xx1 As Integer
                        Dim yy1 As Integer
                        ' 2. Calculate the new location
                        xx1 = CInt(Left + ((Width - sigFrm.Width) / 2))
                        yy1 = CInt(Top + ((Height - sigFrm.Height) / 2))
                        sigFrm.Dispose()
                        sigFrm = SIGN("키락정보를 가져오는중입니다.", 0@, "경영박사 설치 프로그램", False, False)
                        ' 5. Move the new form to the center of its parent form.
                        sigFrm.Location = New Point(xx1, yy1)
                        ' DoEvents lets the message form paint before the lock probe blocks the UI
                        ' thread.
                        Application.DoEvents()

                        Me.Cursor = Windows.Forms.Cursors.WaitCursor

                        ' Lock slots 7, 8 and 9 are probed in turn. Each pass writes "DrNet" to
                        ' the slot and reads it back, and the first slot that returns "DrNet" sets
                        ' which키락 and checks the matching radio. For example, if only slot 8
                        ' answers, pass 7 fails, pass 8 matches, which키락 becomes 8 and rd서버 is
                        ' checked.
                        nStrBuilder = New System.Text.StringBuilder
                        n키락 = 7
                        Do
                            KeyLock.NWrite_sio(n키락, 1, "DrNet")
                            KeyLock.NRead_sio(n키락, 1, nStrBuilder)
                            If nStrBuilder.ToString = "DrNet" AndAlso n키락 = 7 Then
                                which키락 = 7
                                rd2007.Checked = True
                                Exit Do
                            ElseIf nStrBuilder.ToString = "DrNet" AndAlso n키락 = 8 Then
                                which키락 = 8
                                rd서버.Checked = True
                                Exit Do
                            ElseIf nStrBuilder.ToString = "DrNet" AndAlso n키락 = 9 Then
                                which키락 = 9
                                rd라이트.Checked = True
                                Exit Do
                            End If
                            n키락 += 1
                        Loop While n키락 <= 9
                        sigFrm.Dispose()
                        Me.Cursor = Me.DefaultCursor

                        ' After the loop, nStrBuilder holds the last value read. "DrNet" means a
                        ' lock answered, so the wizard goes to the key lock page 4 with its radio
                        ' preselected. Anything else sends the user to page 2 to enter numbers by
                        ' hand.
                        If nStrBuilder.ToString = "DrNet" Then
                            Me.WizardControl1.SelectedPageIndex = 4
                            e.Handled = True
                        Else
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                        End If
                    ElseIf which제품 = "ADB/클라우드 (임대형서버)" Then ' ADB/클라우드DB 체크시
                        ' The cloud edition never uses a lock, so the switch link is hidden and
                        ' the user goes straight to the number entry page.
                        llb키락전환.Visible = False
                        Me.WizardControl1.SelectedPageIndex = 2
                        e.Handled = True
                        stack1.Push(1)
                    ElseIf which제품 = "체험판(데모)프로그램" Then
                        ' The demo skips number entry and goes straight to the edition choice on
                        ' page 5.
                        Me.WizardControl1.SelectedPageIndex = 5
                        e.Handled = True
                        stack1.Push(1)
                    End If

                End If


                ' The two product panels stay visible only when both ERP radios are checked. In
                ' every other case both panels are hidden.
                If rd경영박사ERP.Checked = False Then
                    pn제품선택1.Visible = False
                    pn제품선택2.Visible = False
                Else
                    If rd경영박사ERP클라이언트.Checked = False Then
                        pn제품선택1.Visible = False
                        pn제품선택2.Visible = False
                    End If
                End If

            Case 2 ' 서버용 정보입력-------------------------------------

                ' The flag is cleared first so that only this pass's call to F제품번호인증 decides
                ' whether the page can be left.
                is사업자번호wrong = False

                ' One of the two ERP radios must be checked before any field is checked.
                If rd경영박사ERP.Checked = False AndAlso rd경영박사ERP클라이언트.Checked = False Then
                    MsgBox("선택해주세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 2
                    e.Handled = True
                ElseIf tb제품번호1.TextLength <> 4 AndAlso rd경영박사ERP.Checked AndAlso Not rdCloudServer.Checked Then
                    MsgBox("제품번호를 정확히 기입하세요. (4자릿수)", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 2
                    e.Handled = True
                    tb제품번호1.Focus()
                    tb제품번호1.SelectAll()
                ElseIf tb제품번호2.TextLength <> 4 AndAlso rd경영박사ERP.Checked AndAlso Not rdCloudServer.Checked Then
                    MsgBox("제품번호를 정확히 기입하세요. (4자릿수)", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 2
                    e.Handled = True
                    tb제품번호2.Focus()
                    tb제품번호2.SelectAll()
                ElseIf tb제품번호3.TextLength <> 4 AndAlso rd경영박사ERP.Checked AndAlso Not rdCloudServer.Checked Then
                    MsgBox("제품번호를 정확히 기입하세요. (4자릿수)", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 2
                    e.Handled = True
                    tb제품번호3.Focus()
                    tb제품번호3.SelectAll()
                ElseIf rd경영박사ERP.Checked AndAlso Not rdCloudServer.Checked Then


                    ' which제품2_1 chooses between a business number check and a personal,
                    ' phone-style check. Both paths require a non-empty 상호 first.
                    If which제품2_1 = "사업자번호" Then
                        If tb상호.Text.Trim = "" Then
                            MsgBox("상호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb상호.Focus()
                            tb상호.SelectAll()
                        ElseIf tb사업번호1.Text.Trim.Length <> 3 Then
                            MsgBox("사업번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호1.Focus()
                            tb사업번호1.SelectAll()
                        ElseIf tb사업번호2.Text.Trim.Length <> 2 Then
                            MsgBox("사업번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호2.Focus()
                            tb사업번호2.SelectAll()
                        ElseIf tb사업번호3.Text.Trim.Length <> 5 Then
                            MsgBox("사업번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호3.Focus()
                            tb사업번호3.SelectAll()
                        Else
                            '사업자번호 체크-----------------------------------------------------------------------------
                            F제품번호인증()
                            ' F제품번호인증 is expected to set is사업자번호wrong when verification fails.
                            ' Because the flag was cleared at the top of this case, a stale
                            ' failure cannot block the page.
                            If is사업자번호wrong = True Then
                                Me.WizardControl1.SelectedPageIndex = 2
                                e.Handled = True
                            Else
                                Me.WizardControl1.SelectedPageIndex = 3
                                e.Handled = True
                                stack1.Push(2)
                            End If
                        End If
                    ElseIf which제품2_1 = "개인" AndAlso rd경영박사ERP.Checked Then ' 개인

                        If tb상호.Text.Trim = "" Then
                            MsgBox("상호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb상호.Focus()
                            tb상호.SelectAll()
                        ElseIf cb개인.Text.Trim.Length <> 3 Then
                            MsgBox("전화번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            cb개인.Focus()
                            cb개인.SelectAll()
                        ElseIf tb사업번호2.Text.Trim.Length > 5 OrElse tb사업번호2.Text.Trim.Length < 3 Then
                            MsgBox("전화번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호2.Focus()
                            tb사업번호2.SelectAll()
                        ElseIf tb사업번호3.Text.Trim.Length <> 4 Then
                            MsgBox("전화번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호3.Focus()
                            tb사업번호3.SelectAll()
                        Else
                            '사업자번호 체크-----------------------------------------------------------------------------
                            F제품번호인증()
                            If is사업자번호wrong = True Then
                                Me.WizardControl1.SelectedPageIndex = 2
                                e.Handled = True
                            Else
                                Me.WizardControl1.SelectedPageIndex = 3
                                e.Handled = True
                                stack1.Push(2)
                            End If

                        End If
                    End If

                ElseIf rd경영박사ERP클라이언트.Checked Then

                    ' A client install skips every number check and goes directly to the DBMS type
                    ' page.
                    Me.WizardControl1.SelectedPageIndex = 3
                    e.Handled = True
                    stack1.Push(2)

                ElseIf rdCloudServer.Checked Then

                    ' The cloud edition uses the same length rules but skips the product number
                    ' and never calls F제품번호인증. Passing the lengths alone moves it to page 3.
                    If rb사업번호.Checked = True Then

                        If tb상호.Text.Trim = "" Then
                            MsgBox("상호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb상호.Focus()
                            tb상호.SelectAll()
                        ElseIf tb사업번호1.Text.Trim.Length <> 3 Then
                            MsgBox("사업번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호1.Focus()
                            tb사업번호1.SelectAll()
                        ElseIf tb사업번호2.Text.Trim.Length <> 2 Then
                            MsgBox("사업번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호2.Focus()
                            tb사업번호2.SelectAll()
                        ElseIf tb사업번호3.Text.Trim.Length <> 5 Then
                            MsgBox("사업번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호3.Focus()
                            tb사업번호3.SelectAll()
                        Else

                            Me.WizardControl1.SelectedPageIndex = 3
                            e.Handled = True
                            stack1.Push(2)
                        End If

                    ElseIf rb개인.Checked = True AndAlso rd경영박사ERP.Checked Then
                        If tb상호.Text.Trim = "" Then
                            MsgBox("상호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb상호.Focus()
                            tb상호.SelectAll()
                        ElseIf cb개인.Text.Trim.Length <> 3 Then
                            MsgBox("전화번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            cb개인.Focus()
                            cb개인.SelectAll()
                        ElseIf tb사업번호2.Text.Trim.Length > 5 OrElse tb사업번호2.Text.Trim.Length < 3 Then
                            MsgBox("전화번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호2.Focus()
                            tb사업번호2.SelectAll()
                        ElseIf tb사업번호3.Text.Trim.Length <> 4 Then
                            MsgBox("전화번호를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                            Me.WizardControl1.SelectedPageIndex = 2
                            e.Handled = True
                            tb사업번호3.Focus()
                            tb사업번호3.SelectAll()
                        Else

                            Me.WizardControl1.SelectedPageIndex = 3
                            e.Handled = True
                            stack1.Push(2)
                        End If
                    End If
                End If

                ' This block sits outside the validation chain, so it runs whether or not the
                ' checks above passed. A LAN client gets C:\DrNetC\ with a blank data folder,
                ' while single or server installs use C:\DrNet\ for both folders.
                If rd경영박사ERP.Checked = True Or rd경영박사ERP클라이언트.Checked = True Then
                    If which제품2 = "랜 클라이언트용" Then
                        lb설치폴더.Text = "C:\DrNetC\"
                        Label6.Text = "예) C:\DrNetC\"
                        dlg설치폴더.SelectedPath = lb설치폴더.Text
                        lbMDB폴더.Text = ""
                    ElseIf which제품2 = "1인용 혹은 서버용" Then
                        lb설치폴더.Text = "C:\DrNet\"
                        Label6.Text = "예) C:\DrNet\"
                        dlg설치폴더.SelectedPath = lb설치폴더.Text
                        lbMDB폴더.Text = "C:\DrNet\"
                        dlgMDB폴더.SelectedPath = lb설치폴더.Text
                    End If

                End If

            Case 3 ' DBMS타입 --------------------------------------------

                ' The cloud edition is forced to MS-SQL and skips the DBMS choice page. Every
                ' other edition preselects MDB and shows page 6.
                If which제품 = "ADB/클라우드 (임대형서버)" Then
                    rdMSSQL.Checked = True
                    Me.WizardControl1.SelectedPageIndex = 7
                    e.Handled = True
                Else
                    rdMDB.Checked = True
                    Me.WizardControl1.SelectedPageIndex = 6
                    e.Handled = True
                End If

                ' Both branches above always advance, so 3 is pushed unconditionally.
                stack1.Push(3)
            Case 4 'key락 인식 코드 ---------------------------------------


                ' Cases 6 and 7 test for this value. They label the summary with which키락제품 and
                ' send MDB installs straight to page 9.
                which제품2 = "키락인증"
                lb설치폴더.Text = "C:\DrNet\"
                dlg설치폴더.SelectedPath = lb설치폴더.Text
                lbMDB폴더.Text = lb설치폴더.Text

                Dim n락번호 As Integer
                ' The slot numbers follow the same mapping as the automatic probe in Case 1: 7 for
                ' rd2007, 8 for rd서버 and 9 for rd라이트.
                If rd라이트.Checked = True Or rd2007.Checked = True Or rd서버.Checked = True Then
                    Me.Cursor = Windows.Forms.Cursors.WaitCursor
                    nStrBuilder = New System.Text.StringBuilder

                    If rd2007.Checked Then
                        n락번호 = 7
                        c제품명 = "경영박사.net 2012"
                        which키락제품 = c제품명
                    ElseIf rd서버.Checked Then
                        n락번호 = 8
                        c제품명 = "경영박사.net 서버"
                        which키락제품 = c제품명
                    ElseIf rd라이트.Checked Then
                        n락번호 = 9
                        c제품명 = "경영박사.net 라이트"
                        which키락제품 = c제품명
                    Else
                        Me.Cursor = Windows.Forms.Cursors.Arrow
                        MsgBox("올바른 제품을 선택하시고, 해당 경영박사 키락을 USB포트에 꽂고 다시하세요.", MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 키락 오류")
                        Exit Sub
                    End If
                    ' The lock is accepted only if reading the slot back returns exactly the text
                    ' just written.
                    KeyLock.NWrite_sio(n락번호, 1, "DrNet")
                    KeyLock.NRead_sio(n락번호, 1, nStrBuilder)
                    Me.Cursor = Me.DefaultCursor

                    If nStrBuilder.ToString = "DrNet" Then

                        ' On success the wizard goes on to the DBMS type page, not to the next
                        ' index.
                        Me.WizardControl1.SelectedPageIndex = 3
                        e.Handled = True
                        stack1.Push(4)
                    Else
                        MsgBox("올바른 제품을 선택하시고, 해당 경영박사 키락을 USB포트에 꽂고 다시하세요.", MsgBoxStyle.Critical, "경영박사 설치 프로그램 - 인식불가")
                        Me.WizardControl1.SelectedPageIndex = 4
                        e.Handled = True
                    End If
                ElseIf rd라이트.Checked = False AndAlso rd2007.Checked = False AndAlso rd서버.Checked = False Then
                    MsgBox("선택해주세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 4
                    e.Handled = True

                End If
            Case 5 ' Demo 선택 ---------------------------------------------

                ' The demo always installs with MDB storage, so it never reaches the database
                ' pages.
                whichDB = "MDB"

                lb선택제품.Text = which제품 + " - " + which데모
                lb데이터방식.Text = whichDB

                If Not rdCloudServer.Checked And Not rd경영박사ERP클라이언트.Checked Then
                    Me.bt백업자료의복구.Visible = True
                End If

                If which제품 = "체험판(데모)프로그램" Then
                    ck인터넷팩스.Visible = False
                End If

                ' All three demo editions go to the summary page 9. With none selected, the wizard
                ' stays on page 5.
                If rdLite.Checked = True Then
                    Me.WizardControl1.SelectedPageIndex = 9
                    e.Handled = True
                ElseIf rdErp.Checked = True Then
                    Me.WizardControl1.SelectedPageIndex = 9
                    e.Handled = True
                ElseIf rdServer.Checked = True Then
                    Me.WizardControl1.SelectedPageIndex = 9
                    e.Handled = True
                Else
                    MsgBox("선택해주세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 5
                    e.Handled = True
                    Exit Sub
                End If

                stack1.Push(5)
            Case 6 ' MDB 선택


                If rdMDB.Checked = True Then

                    whichDB = "MDB"
                    If Not rd경영박사ERP클라이언트.Checked Then
                        Me.bt백업자료의복구.Visible = True
                    End If

                    lb데이터방식.Text = whichDB
                    lb설치위치.Text = lb설치폴더.Text
                    lb자료위치.Text = lbMDB폴더.Text

                    ' Key lock and single/server installs already have a data folder and go
                    ' straight to the summary.
                    If which제품2 = "키락인증" Then
                        lb선택제품.Text = which제품2 + " - " + which키락제품
                        Me.WizardControl1.SelectedPageIndex = 9
                        e.Handled = True
                        stack1.Push(6)
                    ElseIf which제품2 = "1인용 혹은 서버용" Then
                        lb선택제품.Text = which제품2
                        Me.WizardControl1.SelectedPageIndex = 9
                        e.Handled = True
                        stack1.Push(6)
                    Else
                        ' The LAN client has its data folder cleared and is sent to page 8. Case 8
                        ' rejects an empty folder there, so the user must give the shared data
                        ' location.
                        lbMDB폴더.Text = ""
                        lb선택제품.Text = which제품2
                        Me.WizardControl1.SelectedPageIndex = 8
                        e.Handled = True
                        stack1.Push(6)
                    End If

                ElseIf rdMSSQL.Checked = True Then
                    ' MS-SQL installs hide the restore button and go to the server settings page
                    ' 7.
                    Me.bt백업자료의복구.Visible = False
                    whichDB = "MS-SQL"
                    Me.WizardControl1.SelectedPageIndex = 7
                    e.Handled = True
                    stack1.Push(6)
                Else
                    Me.bt백업자료의복구.Visible = False
                    MsgBox("선택해주세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 6
                    e.Handled = True
                End If

            Case 7 ' MSSQL선택
                ' F서버테스트 is expected to set is서버오류 when the connection test fails. Clearing the
                ' flag first means only this test decides the outcome.
                is서버오류 = False
                If which제품2 = "키락인증" Then
                    lb선택제품.Text = which제품2 + " - " + which키락제품
                Else
                    lb선택제품.Text = which제품2
                    lb자료위치.Text = lbMDB폴더.Text
                End If
                lb데이터방식.Text = whichDB
                lb설치위치.Text = lb설치폴더.Text
                ' The data location shows as "source / database", for example "SRV / ACCT". This
                ' replaces the folder set a few lines above.
                lb자료위치.Text = tb데이타소스.Text + " / " + tb데이타베이스.Text
                F서버테스트(True)
                If is서버오류 = True Then
                    Me.WizardControl1.SelectedPageIndex = 7
                    e.Handled = True
                Else
                    Me.WizardControl1.SelectedPageIndex = 9
                    e.Handled = True
                    stack1.Push(7)
                End If

            Case 8 ' MDB위치 제정의
                lb데이터방식.Text = whichDB
                lb설치위치.Text = lb설치폴더.Text
                lb자료위치.Text = lbMDB폴더.Text

                ' An empty data folder keeps the user on page 8 with the field selected. Exit Sub
                ' skips the push.
                If lbMDB폴더.Text = "" Then
                    MsgBox("자료위치를 정확히 기입하세요.", MsgBoxStyle.OkOnly, "경영박사 설치 프로그램")
                    Me.WizardControl1.SelectedPageIndex = 8
                    e.Handled = True
                    lbMDB폴더.Focus()
                    lbMDB폴더.SelectAll()
                    Exit Sub
                Else
                    Me.WizardControl1.SelectedPageIndex = 9
                    e.Handled = True
                    stack1.Push(8)
                End If
            Case 9 ' 파일복사 및 프로그램 압축풀기 ------------------------

                ' The wizard moves to progress page 10 and disables Back and Next before any work
                ' starts, so the user cannot leave the page while files are written.
                Me.WizardControl1.SelectedPageIndex = 10
                e.Handled = True
                Me.Cursor = Windows.Forms.Cursors.WaitCursor

                'Wizardpage를 수정

                'back버튼 disable
                WizardPage10.AllowBack = False
                'next버튼 disable
                WizardPage10.AllowNext = False



                '클라이언트 동의약관
                If rd동의함.Checked = True Then
                    ' The agreement is recorded through cfg under setupregKL, as a timestamp
                    ' followed by fixed text.
                    Dim r약관동의 As String = Format(Now, "yyyy-MM-dd HH:mm:ss") & " 설치약관동의 KeyLock"
                    cfg("setupregKL", r약관동의)
                End If

                Dim aaa As System.Text.StringBuilder = New System.Text.StringBuilder()
                Dim is파일압축풀림이완료 As Boolean = True


                ' c구입제품 and c제품명 are set in layers. The ERP radios set them first, then the demo,
                ' LAN client or key lock branches below override them. For example, a demo with
                ' rdLite ends as "D1".
                If rd경영박사ERP클라이언트.Checked Then
                    c구입제품 = "C"
                    c제품명 = "경영박사 클라이언트"
                ElseIf rd경영박사ERP.Checked Then
                    c구입제품 = "E"
                    c제품명 = "경영박사  ERP"
                End If

                '체험판
                If which제품 = "체험판(데모)프로그램" Then
                    If rdErp.Checked = True Then
                        c구입제품 = "D2"
                        c제품명 = "경영박사 ERP 체험판"
                    ElseIf rdLite.Checked = True Then
                        c구입제품 = "D1"
                        c제품명 = "경영박사 라이트 체험판"
                    ElseIf rdServer.Checked = True Then
                        c구입제품 = "D"
                        c제품명 = "경영박사 서버 체험판"
                    End If
                ElseIf which제품2 = "랜 클라이언트용" Then
                    c구입제품 = "C"
                    c제품명 = "경영박사.net 클라이언트"
                ElseIf rd2007.Checked = True Or rd서버.Checked = True Or rd라이트.Checked = True Then
                    ' The lock is read again at install time, and the result of NRead_sio decides
                    ' the branch. If the matching slot gives no result, frmKEY is shown modally
                    ' with keylockOut set to 1. The install always stops here in that case,
                    ' returning to page 9 when isKeylockOut comes back True.
                    If rd2007.Checked = True AndAlso KeyLock.NRead_sio(7, 1, aaa) Then
                        c구입제품 = "2"
                        c제품명 = "경영박사.net 2010"
                    ElseIf rd서버.Checked = True AndAlso KeyLock.NRead_sio(8, 1, aaa) Then
                        c구입제품 = "L"
                        c제품명 = "경영박사.net 서버"
                    ElseIf rd라이트.Checked = True AndAlso KeyLock.NRead_sio(9, 1, aaa) Then
                        c구입제품 = "1"
                        c제품명 = "경영박사.net 라이트"
                    Else
                        Dim AT1 As frmKEY = New frmKEY
                        keylockOut = 1
                        AT1.ShowDialog()
                        AT1.Dispose()
                        If isKeylockOut Then
                            isKeylockOut = False
                            WizardControl1.SelectedPageIndex = 9
                            e.Handled = True
                        End If
                        Me.Cursor = Windows.Forms.Cursors.Arrow
                        Exit Sub
                    End If
                End If


                ' Any earlier DRWINI.BAK in the install folder is removed before unpacking.
                If IO.File.Exists(lb설치폴더.Text & "DRWINI.BAK") = True Then
                    IO.File.Delete(lb설치폴더.Text & "DRWINI.BAK")
                End If


                F커넥션() '-----------------------------------------------
                ' F커넥션 runs before the program files are unpacked. If unpacking fails, the user is
                ' returned to the summary page to try again.
                If F프로그램압축풀기() = False Then
                    Me.WizardControl1.SelectedPageIndex = 9
                    e.Handled = True
                    Me.Cursor = Windows.Forms.Cursors.Arrow
                    Exit Sub
                End If


                ' For non-client installs, is파일압축풀림이완료 turns False when BeTable("ITEM") returns
                ' True. When that happens, data unpacking, the dr.mdb check and SQL table creation
                ' are all skipped, and F아이콘생성 receives False. If F자료압축풀기 returns False, the method
                ' returns at once.
                If is클라이언트 = False Then
                    If BeTable("ITEM") Then is파일압축풀림이완료 = False
                    If is파일압축풀림이완료 = True AndAlso F자료압축풀기() = False Then
                        Me.WizardControl1.SelectedPageIndex = 9
                        e.Handled = True
                        Me.Cursor = Windows.Forms.Cursors.Arrow
                        Exit Sub
                    End If
                End If

                If rdMDB.Checked = True Then
                    ' The data folder text is joined directly to "dr.mdb", so it must end with a
                    ' backslash, as the C:\DrNet\ defaults do.
                    If is파일압축풀림이완료 = True AndAlso is클라이언트 = False AndAlso IO.File.Exists(lbMDB폴더.Text & "dr.mdb") = False Then
                        MsgBox(lbMDB폴더.Text & "dr.mdb가 존재하지 않습니다.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Title:="경영박사 설치 프로그램 - 설치 실패")
                        Me.WizardControl1.SelectedPageIndex = 9
                        e.Handled = True
                        Me.Cursor = Windows.Forms.Cursors.Arrow
                        Exit Sub
                    End If

                    ' MakeYearTable runs before XDB and XDBDIR are written. The shortcuts are
                    ' created only after the settings.
                    MakeYearTable()
                    cfg("XDB", "MDB") '-----------------------------------------
                    cfg("XDBDIR", lbMDB폴더.Text)

                    F아이콘생성(is파일압축풀림이완료)

                    If which제품 = "ADB/클라우드 (임대형서버)" Then

                        ' ASP인증 runs only for a cloud single or server install.
                        If which제품2 = "1인용 혹은 서버용" Then
                            ASP인증()
                        End If

                    End If

                    Me.Cursor = Windows.Forms.Cursors.Arrow

                    WizardControl1.SelectedPageIndex = 11


                Else '============ MSSQL일때

                    cfg("XDB", "MSSQL") '-----------------------------------------
                    cfg("XDBSOURCE", tb데이타소스.Text)
                    cfg("XDBDATABAS", tb데이타베이스.Text)
                    cfg("XDBID", tb아이디.Text)
                    Dim str2 As String = tb패스워드.Text
                    Dim strIP As String = ""

                    ' The upper-cased source name is matched against a fixed host list, so
                    ' "db5.vendor.example" matches the first branch. A matching host gets a fixed
                    ' suffix appended to the password and its paired host name stored as XDB_IP.
                    ' Any other source stores an empty XDB_IP and the password as typed.
                    If tb데이타소스.Text.ToUpper = "DB5.VENDOR.EXAMPLE" Then
                        str2 = str2 & "PASSWORD_SUFFIX"
                        strIP = "SQLDB01.HOSTING.EXAMPLE"
                    ElseIf tb데이타소스.Text.ToUpper = "DB6.VENDOR.EXAMPLE" Then
                        str2 = str2 & "PASSWORD_SUFFIX"
                        strIP = "SQLDB02.HOSTING.EXAMPLE"
                    ElseIf tb데이타소스.Text.ToUpper = "DB7.VENDOR.EXAMPLE" Then
                        str2 = str2 & "PASSWORD_SUFFIX"
                        strIP = "SQLDB03.HOSTING.EXAMPLE"
                    ElseIf tb데이타소스.Text.ToUpper = "DB8.VENDOR.EXAMPLE" Then
                        str2 = str2 & "PASSWORD_SUFFIX"
                        strIP = "SQLDB04.HOSTING.EXAMPLE"
                    ElseIf tb데이타소스.Text.ToUpper = "DB9.VENDOR.EXAMPLE" Then
                        str2 = str2 & "PASSWORD_SUFFIX"
                        strIP = "SQLDB05.HOSTING.EXAMPLE"
                    ElseIf tb데이타소스.Text.ToUpper = "DB10.VENDOR.EXAMPLE" Then
                        str2 = str2 & "PASSWORD_SUFFIX"
                        strIP = "SQLDB06.HOSTING.EXAMPLE"
                    End If

                    cfg("XDB_IP", strIP)
                    ' The password is written only after FEncry.F인코드 has encoded it.
                    cfg("XDBPWD", FEncry.F인코드(str2))

                    ' A fresh install defines tables with MDB테이블정의, then runs SQL테이블작성 on the UI
                    ' thread, and hands SQL만들기 to oThread. tmBar then ticks every 300 ms. Unlike
                    ' the other branches, this path changes neither the page index nor the cursor
                    ' itself.
                    If is파일압축풀림이완료 = True AndAlso is클라이언트 = False Then

                        ''''SQL테이블작성
                        MDB테이블정의()

                        SQL테이블작성()


                        '마지막 과정 만들기위한 프로세스(Thread) 선언
                        oThread = New Threading.Thread(AddressOf SQL만들기)

                        oThread.Start()

                        tmBar.Interval = 300
                        tmBar.Enabled = True
                    Else
                        ' When there is no new data to load, only shortcuts and the cloud step
                        ' run, and the wizard moves to page 11.
                        F아이콘생성(is파일압축풀림이완료)

                        If which제품 = "ADB/클라우드 (임대형서버)" Then
                            If which제품2 = "1인용 혹은 서버용" Then
                                ASP인증()
                            End If
                        End If

                        Me.Cursor = Windows.Forms.Cursors.Arrow
                        WizardControl1.SelectedPageIndex = 11
                    End If

                End If

            ' Pages 10 and 11 take no action on Next in this handler.
            Case 10 '거치는 과정 --------------------------------------------



            Case 11 ' 인터넷팩스 발신등

        End Select

    End Sub

End Class
