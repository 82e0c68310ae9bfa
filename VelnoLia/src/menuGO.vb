' Turns a menu selection into an open window or an external tool. MainMenuExcuterGO looks up the
' menu text in a series of menu-name arrays in a fixed order. The first array that holds it
' decides what happens: config.ChkPass is checked with that group's constant and the 1-based
' position, the position may be remapped when config.MAINWORK is "W", and a form name with
' arguments goes to F폼실행. F폼실행 either reuses or builds (through F폼객체) an MDI child of config.n메인폼,
' or hands a new instance to F독립폼관리, depending on the xWindType setting. F권한검사 and F권한패스적용2 read
' the current user's row in new권한관리, apply the command found there and write it back; the last two
' subs start external programs.
Imports System.IO
Imports System.Data.OleDb
Module menuGO
    ''' <summary>
    ''' Maps a form name string to a new instance of that form by exact string match on the first
    ''' matching Case. P1 and P2 are passed only to constructors that take arguments; for the other
    ''' forms they are ignored.
    ''' </summary>
    Public Function F폼객체(ByVal n폼이름 As String, Optional ByVal P1 As Object = Nothing, Optional ByVal P2 As Object = Nothing) As Form
        Select Case n폼이름
            Case "ILGEPR" : Return New ILGEPR
            Case "MISULIST" : Return New MISULIST
            Case "GUR_GRP" : Return New GUR_GRP
            Case "XBROW" : Return New XBROW(P1, P2)
            Case "GuraePrint" : Return New GuraePrint(P1)

            Case "WS_ITEM" : Return New WS_ITEM(P1, P2)

            Case "JEGOINQR" : Return New JEGOINQR(P1, P2)
            Case "JEGODAY" : Return New JEGODAY()
            ' "ITEMLIST" and "ITEMLISTpr" both construct ITEMLISTpr with P1, so either name opens
            ' the same form type.
            Case "ITEMLIST" : Return New ITEMLISTpr(P1)
            Case "BARCODE" : Return New BARCODE
            Case "frm특별단가_대분류할인률" : Return New frm특별단가_대분류할인률
            Case "GURMAN" : Return New GURMAN
            Case "ITEMWON" : Return New ITEMWON
            Case "WONJANG" : Return New WONJANG(P1)
            Case "XEM" : Return New XEM()
            Case "EMLIST" : Return New EMLIST(P1)
            Case "XCARD" : Return New XCARD()
            Case "CardList" : Return New CardList()

            Case "CaptureScreen" : Return New CaptureScreen()
            Case "SMSimg" : Return New SMSimg()
            Case "GitaForm" : Return New GitaForm()

            Case "FileMan" : Return New FileMan()   '파일매니져
            Case "Ver" : Return New Ver()   '버젼history
            Case "XMEMO" : Return New XMEMO()
            Case "PaperInput" : Return New PaperInput() '프리플로그인

            Case "TIOSHEET" : Return New TIOSHEET(P1)
            Case "ILMAIN" : Return New ILMAIN(P1)
            Case "XVAT" : Return New XVAT(P1)
            Case "VATMULTI" : Return New VATMULTI()
            Case "GURMULTI" : Return New GURMULTI()

            Case "LOCAL" : Return New LOCAL()
            Case "MAEIB" : Return New MAEIB()
            Case "GURDAY" : Return New GURDAY(P1)
            Case "SA_ITEM" : Return New SA_ITEM(P1)
            Case "MISUBUL" : Return New MISUBUL()
            Case "SERIM" : Return New SERIM()
            Case "ItemBeltevex" : Return New ItemBeltevex()
            Case "GurBeltevex" : Return New GurBeltevex()
            Case "BelteVex6" : Return New BelteVex6()

            Case "PANIL" : Return New PANIL(P1)
            Case "PANIL2" : Return New PANIL2(P1)
            Case "PANWOL" : Return New PANWOL(P1)
            Case "DERMAL" : Return New DERMAL()
            Case "DEPART" : Return New DEPART(P1)

            Case "CHOGE" : Return New CHOGE(P1)
            Case "BIWON" : Return New BIWON()
            Case "ILGEPYO" : Return New ILGEPYO()
            Case "WOLGE" : Return New WOLGE()
            Case "WOLGEYY" : Return New WOLGEYY()

            Case "Jasan" : Return New Jasan()
            Case "CHOGE" : Return New CHOGE(P1)
            Case "HABGE" : Return New HABGE(P1, P2)
            Case "SASIL" : Return New SASIL(P1)
            Case "PAYROLL" : Return New PAYROLL(P1)
            Case "SAWON" : Return New SAWON(P1)

            Case "CHUNGU" : Return New CHUNGU()
            Case "SERIAL" : Return New SERIAL()
            Case "frmDM" : Return New frmDM(P1)
            Case "ITEMLISTpr" : Return New ITEMLISTpr(P1)
            Case "ITEMJEGO" : Return New ITEMJEGO(P1)
            Case "SILSA" : Return New SILSA()
            Case "IWOLJEGO" : Return New IWOLJEGO()
            Case "SOYO" : Return New SOYO(P1)

            Case "DEPART" : Return New DEPART(P1)
            Case "GURMAN" : Return New GURMAN
            Case "GURMAN2" : Return New GURMAN2(P1, P2)
            Case "BUGA" : Return New BUGA()
            Case "BugaJib" : Return New BugaJib(P1)
            Case "GANPON" : Return New GANPON()
            Case "BALJU" : Return New BALJU(P1)
            Case "XORDER" : Return New XORDER(P1, P2)

            Case "Backup" : Return New Backup(P1)
            Case "BackupSQL" : Return New BackupSQL(P1)
            Case "ILMAGAM" : Return New ILMAGAM()
            Case "frmMisu" : Return New frmMisu()
            Case "GURMOVE" : Return New GURMOVE()
            Case "ITEMMOVE" : Return New ITEMMOVE()
            Case "frm자료초기화" : Return New frm자료초기화()
            Case "frmEDI" : Return New frmEDI
            Case "GANGIWOL" : Return New GANGIWOL()
            Case "ItemPriceBatchChange" : Return New ItemPriceBatchChange()
            Case "IWOL_DANGA" : Return New IWOL_DANGA()
            Case "frm월이하자료삭제" : Return New frm월이하자료삭제(P1)
            Case "ItemMerge" : Return New ItemMerge(P1)
            Case "PartChange" : Return New PartChange()
            Case "frm단가처리법" : Return New frm단가처리법()
            Case "날씨환율" : Return New 날씨환율()
            Case "POST" : Return New POST
            Case "GitaSuper" : Return New GitaSuper(P1)
            Case "LogInPc" : Return New LogInPc()

            Case "Jun_History" : Return New Jun_History()
        End Select
        ' A name with no Case above ends here. The user gets a critical message naming the form,
        ' and Nothing is returned; F폼실행 checks for Nothing before touching the form.
        MsgBox("모듈 링크가 없어 실행할 수 없는 폼입니다. 예시소프트에 문의하시기 바랍니다. 폼: " & n폼이름, vbCritical, "폼실행 오류")
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the form for menu text cMenu. pID is also the title prefix that F폼존재 matches on.
    ''' Passing different pID values, such as "대리점용" and "계산서용" for XVAT, lets two windows of one
    ''' form be open at the same time. Repeating a pID brings the existing window back instead.
    ''' </summary>
    Public Function F폼실행(ByVal n폼이름 As String, ByVal cMenu As String, Optional ByVal P1 As Object = Nothing, Optional ByVal P2 As Object = Nothing, Optional ByVal pID As String = "") As Form
        ' A window-mode setting of 0 keeps windows inside the main MDI form. Any other value opens
        ' them as stand-alone windows through F독립폼관리.
        If cfg숫자(xWindType) = 0 Then
            ' An open child with the same name and title prefix is reused instead of building a
            ' duplicate. In that case P1 and P2 from this call are not applied to it.
            Dim fm As Form = F폼존재(n폼이름, pID)
            If fm Is Nothing Then fm = F폼객체(n폼이름, P1, P2)
            If fm Is Nothing Then Return Nothing
            ' The logo area is hidden only after a form is known to exist, so an unknown name
            ' leaves the main window as it was.
            F로고창가리기()
            fm.MdiParent = config.n메인폼
            ' Tag is overwritten on every call, including for a reused window, so it always holds
            ' the menu text that last raised the window.
            fm.Tag = cMenu
            ' Setting Normal restores a minimized or maximized child before Show and Focus bring
            ' it to the front.
            fm.WindowState = FormWindowState.Normal
            fm.Show()
            fm.Focus()
        Else
            ' Stand-alone mode skips the F폼존재 lookup. A new instance is constructed on every call
            ' and handed, with pID, to F독립폼관리.
            F독립폼관리(F폼객체(n폼이름, P1, P2), pID)
        End If
    End Function

    ''' <summary>
    ''' Walks the main form's MDI children and returns the first child whose Name equals n폼이름,
    ''' ignoring letter case, and whose title starts with n폼제목. Returns Nothing when no child
    ''' matches.
    ''' </summary>
    Public Function F폼존재(ByVal n폼이름 As String, Optional ByVal n폼제목 As String = "") As Form
        n폼제목 = STRT(n폼제목)
        ' count is the length of the requested title after STRT. Each child's STRT title is cut by
        ' drLEFT to that length before the comparison. For example, a request for "일계표" (3
        ' characters) can match a child whose title continues past those three characters.
        Dim count As Integer = n폼제목.Length
        Dim fm As System.Windows.Forms.Form
        Dim ls_fm제목 As String
        For Each fm In config.n메인폼.MdiChildren
            ls_fm제목 = drLEFT(STRT(fm.Text), count)
            ' Only the name comparison goes through ToUpper; the title part must match exactly.
            If fm.Name.ToUpper = n폼이름.ToUpper And ls_fm제목 = n폼제목 Then
                Return fm
            End If
        Next
        Return Nothing
    End Function

#Region "   메인메뉴   "
    ' 1. cMenu 에서 행번호를 구한다
    '         0             1             2             3
    ' Sub1거래처기초정보+
    '         0               1             2             3
    ' Sub1거래처기초정보 거래처                         프로젝트
    Public Sub MainMenuExcuter(ByVal cMenu As String)
        ' Entry point for a menu click. is메인폼타이머 is held False while the chosen form is dispatched
        ' and opened, then set True again.
        is메인폼타이머 = False
        ' When svDBTIMER is 1 or less, the clock is synced and the permission row is read again
        ' from new권한관리 before dispatch. This means a command stored there is applied on this
        ' click.
        If config.svDBTIMER <= 1 Then
            F시계동기화()
            F권한검사()
        End If
        ' cMenu2 is left empty; only a few special services further down read it.
        MainMenuExcuterGO(cMenu, "")
        is메인폼타이머 = True
    End Sub
    ''' <summary>
    ''' Hides the logo area through the main form's MainMdi창조정. F폼실행 calls it just before showing an
    ''' MDI child.
    ''' </summary>
    Public Sub F로고창가리기()
        config.n메인폼.MainMdi창조정()
    End Sub
    ''' <summary>
    ''' Tries the menu arrays one after another. The first array containing cMenu handles it and
    ''' then the sub exits, so a text present in two arrays is handled only by the earlier one. In
    ''' each group a failed ChkPass shows a message and stops before any form opens.
    ''' </summary>
    Public Sub MainMenuExcuterGO(ByVal cMenu As String, Optional cMenu2 As String = "")
        Dim nIdx As Integer
        ' The code treats -1 from StrASCAN as "not found", so after adding 1 a hit is 1 or more.
        ' Example: a text at index 2 of PANMENU gives nIdx 3. ChkPass(MAIN판매, 3) is checked; in
        ' "W" mode nIdx then becomes 8 and ILMAIN opens.
        nIdx = StrASCAN(PANMENU, cMenu) + 1
        If nIdx > 0 Then
            If Not config.ChkPass(Initial.MAIN판매, nIdx) Then
                MsgBox("권한이 없습니다. 개인 권한설정(기타작업) 혹은 본사 관리자 설정메뉴에 문의 하십시오.")
                Exit Sub
            Else
                ' The remap happens after the permission check. Access is decided by the position
                ' in the menu, while the form that opens follows the "W" layout.
                If config.MAINWORK = "W" Then
                    Select Case nIdx
                        Case 3 : nIdx = 8
                        Case 4
                            nIdx = 9
                    End Select
                End If
                Select Case nIdx
                    Case 4 : F폼실행("GURMAN", cMenu)
                    Case 8 : F폼실행("ILMAIN", cMenu)
                    Case 10 : F폼실행("MISULIST", cMenu)
                    Case 5, 6, 7, 9
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        ' Sub1거래처기초정보
        '         1               2          3
        nIdx = StrASCAN(MEMMENU, cMenu) + 1
        If nIdx > 0 Then
            If Not config.ChkPass(Initial.MAIN고객, nIdx) Then
                MsgBox("권한이 없습니다. 개인 권한설정(기타작업) 혹은 본사 관리자 설정메뉴에 문의 하십시오.")
                Exit Sub
            Else
                ' In "W" mode position 3 is redirected to 7 (CHUNGU) and position 4 to 8 (frmDM).
                ' The permission check above still uses the original position.
                If config.MAINWORK = "W" Then
                    Select Case nIdx
                        Case 3 : nIdx = 7
                        Case 4
                            nIdx = 8
                    End Select
                End If
                Select Case nIdx
                    Case 1 : F폼실행("BIWON", cMenu, , True)
                    Case 2 : is데모용량범위내() : F폼실행("WOLGE", cMenu)
                    ' PAYROLL and SAWON use config.SaName as the title prefix, so each SaName
                    ' value gets its own window.
                    Case 3 : F폼실행("PAYROLL", cMenu, , True, config.SaName)
                    Case 4 : is데모용량범위내() : F폼실행("SAWON", cMenu, , , config.SaName)
                    Case 7 : F폼실행("CHUNGU", cMenu, , True)
                    Case 8 : is데모용량범위내() : F폼실행("frmDM", cMenu)
                    Case 5, 6
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        ' Sub2원장
        '         1               2         3
        nIdx = StrASCAN(JAJEMENU, cMenu) + 1
        If nIdx > 0 Then
            If Not config.ChkPass(Initial.MAIN재고, nIdx) Then
                MsgBox("권한이 없습니다. 개인 권한설정(기타작업) 혹은 본사 관리자 설정메뉴에 문의 하십시오.") : Exit Sub
            Else
                ' In "W" mode position 4 is sent to 6; positions 5 and 6 both open the same "재고조정"
                ' name.
                If config.MAINWORK = "W" Then
                    Select Case nIdx
                        Case 4 : nIdx = 6   '입고부
                    End Select
                End If
                Select Case nIdx
                    Case 1 : F폼실행("JEGOINQR", cMenu, , True)
                    Case 2 : F폼실행("JEGODAY", cMenu, , True)
                    Case 5, 6 : F폼실행("재고조정", cMenu)
                    Case 7 : is데모용량범위내() : F폼실행("XEM", cMenu, 26)
                    Case 8 : is데모용량범위내() : F폼실행("BARCODE", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        ' Sub3화원기본정보
        '               1         2
        nIdx = StrASCAN(WONMENU, cMenu) + 1
        If nIdx > 0 Then
            If Not config.ChkPass(Initial.MAIN원장, nIdx) Then
                MsgBox("권한이 없습니다. 개인 권한설정(기타작업) 혹은 본사 관리자 설정메뉴에 문의 하십시오.") : Exit Sub
            Else
                ' "W" mode moves positions 2 to 6 up: 2→3, 3→5, 4→6, 5→7 and 6→8. Select Case
                ' takes only one branch, so a value is remapped at most once; for example, 2
                ' becomes 3 and is not carried on to 5.
                If config.MAINWORK = "W" Then
                    Select Case nIdx
                        Case 2 : nIdx = 3
                        Case 3 : nIdx = 5
                        Case 4 : nIdx = 6
                        Case 5 : nIdx = 7
                        Case 6 : nIdx = 8
                    End Select
                End If
                Select Case nIdx
                    Case 1 : F폼실행("ITEMWON", cMenu)
                    Case 3, 4 : F폼실행("거래처대분류", cMenu)
                    Case 5
                    ' WONJANG gets P1 6 or 7 with its own title, so the two variants are separate
                    ' windows. Position 8 opens it with no P1 and no title.
                    Case 6 : F폼실행("WONJANG", cMenu, 6, , "거래처대분류")
                    Case 7 : F폼실행("WONJANG", cMenu, 7, , "거래처소분류")
                    Case 8 : F폼실행("WONJANG", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        ' Sub4할인판매 삭제메뉴
        nIdx = StrASCAN(EMMENU, cMenu)
        If nIdx > -1 Then
            If Not config.ChkPass(Initial.MAIN어음, nIdx + 1) Then
                MsgBox("권한이 없습니다. 개인 권한설정(기타작업) 혹은 본사 관리자 설정메뉴에 문의 하십시오.") : Exit Sub
            Else
                Select Case nIdx + 1
                    Case 1 : F폼실행("XCARD", cMenu)
                    Case 2 : F폼실행("CardList", cMenu)
                    Case 3 : F폼실행("작은거래집계", cMenu)
                    Case 4 : F폼실행("작은거래원장", cMenu)
                    Case 5 : F폼실행("CaptureScreen", cMenu)
                    Case 6 : F폼실행("단축키비고", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        ' Sub5유틸기타
        nIdx = StrASCAN(UTILMENU, cMenu)
        If nIdx > -1 Then
            If Not config.ChkPass(Initial.MAIN기타, nIdx + 1) Then
                MsgBox("권한이 없습니다. 개인 권한설정(기타작업) 혹은 본사 관리자 설정메뉴에 문의 하십시오.") : Exit Sub
            Else
                Select Case nIdx + 1
                    Case 1 : F폼실행("SMSimg", cMenu)
                    Case 2
                        ' The login-permission setting chooses the SMS tool: 0 opens LOCAL, 4 or 5
                        ' opens SMS_kt_New, and any other value opens SMS_kt.
                        Dim n As Decimal = cfg숫자("Jajemenu", "a02로그인권한", "")
                        If n = 0 Then
                            F폼실행("LOCAL", cMenu)
                        ElseIf n = 4 OrElse n = 5 Then
                            Dim is파일이없음 As Boolean
                            ' is파일이없음 is passed in and read back right after the call, so this
                            ' first download reports whether the marker file was missing.
                            F유틸다운로드("webSMS_KT2.txt", 0, is파일이없음)
                            If is파일이없음 Then
#If Not DEBUG Then
                                F유틸다운로드("BouncyCastle.Crypto.dll", 0, False)
                                F유틸다운로드("nsms.dll", 0, False)
                                F유틸다운로드("webSMS_KT2.txt", 0, False)
                                F유틸다운로드("teewp.dll", 0, False)
                                F유틸다운로드("Newtonsoft.Json.dll", 0, False)
                                F유틸다운로드("RestSharp.dll", 0, False)
                                F유틸다운로드("webSMS_KT2.dll", 0, False)
                                F유틸다운로드("ISO_Sharp.dll", 0, False)
                                F유틸다운로드("TeWP.dll", 0, False)

                                ' Three files are copied from the startup folder into xDIR,
                                ' overwriting existing ones; the text file is stored under a .dll
                                ' name. UpdateInstaller.exe is then started with "-webmode false".
                                File.Copy(Application.StartupPath & "\nsms.dll", xDIR & "\nsms.dll", True)
                                File.Copy(Application.StartupPath & "\webSMS_KT2.txt", xDIR & "\webSMS_KT2.dll", True)
                                File.Copy(Application.StartupPath & "\teewp.dll", xDIR & "\teewp.dll", True)

                                Process.Start(Application.StartupPath & "\UpdateInstaller.exe", "-webmode false")
#End If
                            End If
                            F독립폼관리(New SMS_kt_New)
                        Else
                            Dim is파일없음 As Boolean
                            ' If the file is reported missing, the copy in xDIR is deleted and
                            ' downloaded again, the dll is downloaded, and UpdateInstaller.exe is
                            ' started with no arguments. SMS_kt opens afterwards whether or not
                            ' that happened.
                            F유틸다운로드("webSMS_KT.txt", 90112, is파일없음)
                            If is파일없음 Then
                                File.Delete(xDIR & "\webSMS_KT.txt")
                                F유틸다운로드("webSMS_KT.txt", 90112, is파일없음)
                                F유틸다운로드("webSMS_KT.dll", 7733520, False)
                                Process.Start(Application.StartupPath & "\UpdateInstaller.exe", "")
                            End If
                            F독립폼관리(New SMS_kt)
                        End If
                        If cfg숫자("Jajemenu", "a02로그인권한", "") = 0 Then Exit Sub
                        If cfg숫자("Jajemenu", "a02로그인권한", "") = 4 Then Exit Sub

                    Case 3
                        ' The help window gets its address from UtilWebService.url_Help and is
                        ' shown modeless directly, not through F독립폼관리.
                        Dim fm中계 As New QNAhelp()
                        fm中계.url = UtilWebService.url_Help(1739)
                        fm中계.Show()
                    Case 4 : F독립폼관리(New InterNet)
                    Case 5 : F폼실행("GitaForm", cMenu)
                    Case 6 : F폼실행("Ver", cMenu)
                    Case 7
                        ' The Q&A window needs config.is호스트OK. Without it the user sees a
                        ' connection message and nothing opens.
                        If config.is호스트OK = False Then
                            MsgBox("오류가 발생합니다.  만약 이문제를 직접 처리할 수 없다면." & vbCrLf _
                                   & "예시소프트로 SMS를 주시거나 직접 연락처를 남겨 주십시오.", vbInformation, "연결 오류")
                            Exit Sub
                        End If
                        F독립폼관리(New QNAnew)
                    Case 8 : F폼실행("파일찾기", cMenu)
                    Case 9 : F폼실행("PASSWORD", cMenu)
                    Case 10
                End Select
            End If
            Exit Sub
            ''''''''''''''''''''''''''''''''''''''
            ' Sub5거래명세표
        End If

        ' The menu text from the point SUBS takes at 4 is looked up in two arrays. aComKind제품별콤보
        ' gives the index passed to the form and used in its title. aComKind원본 gives the position
        ' used for the permission check. A miss in either array shows a format error.
        Dim i As Integer = StrASCAN(SUB거래명세표, cMenu)
        If i > -1 Then
            Dim n제품 As Integer = StrASCAN(aComKind제품별콤보, SUBS(cMenu, 4))
            If n제품 = -1 Then
                MsgBox("명세서 sub메뉴 포맷에 오류가 있습니다. 프로젝트에 문의 주시기 바랍니다.", , cMenu)
                Exit Sub
            Else
                nIdx = StrASCAN(aComKind원본, SUBS(cMenu, 4))
                If nIdx = -1 Then
                    MsgBox("명세서 sub메뉴 포맷에 오류가 있습니다. 프로젝트에 문의 주시기 바랍니다.", , cMenu)
                    Exit Sub
                End If
                ' Positions 1 to 20 check their own entry of M판매월계표. Position 21 reuses entry 16,
                ' positions 22 and 23 reuse entry 3, and positions past 23 skip the check.
                ' Example: nIdx 20 is position 21, so ChkPass(M판매월계표, 16) decides.
                If nIdx + 1 <= 20 Then
                    If Not config.ChkPass(Initial.M판매월계표, nIdx + 1) Then
                        MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.", , cMenu) : Exit Sub
                    End If
                Else
                    If nIdx + 1 = 21 Then
                        If Not config.ChkPass(Initial.M판매월계표, 16) Then
                            MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.", , cMenu) : Exit Sub
                        End If
                    ElseIf nIdx + 1 = 22 OrElse nIdx + 1 = 23 Then
                        If Not config.ChkPass(Initial.M판매월계표, 3) Then
                            MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.", , cMenu) : Exit Sub
                        End If
                    End If
                End If
                is데모용량범위내()
                ' P1 is the 1-based index into aComKind제품별콤보, and the title is that entry plus
                ' "명세표", so each kind has its own window.
                F폼실행("거래명세표", cMenu, n제품 + 1, , aComKind제품별콤보(n제품) & "명세표")
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''
        ' 전표입력
        i = StrASCAN(SUB전표입력, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M판매순위표, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.", , cMenu) : Exit Sub
            Else
                is데모용량범위내()
                ' Positions 0 to 3 open "전표입력" with P1 = i + 1 and the matching label as title.
                ' For example, i = 2 gives P1 3 and the title "C: 대금입출". Later positions fall
                ' through to a tool chosen by cfgFWORK.
                Dim aBtn() As String = New String() {"A: 판매입력", "B: 거래전표", "C: 대금입출", "D: 기타상품매출"}
                If i <= 3 Then
                    F폼실행("전표입력", cMenu, i + 1, , "" & aBtn(i) & "")
                    Exit Sub
                End If
                ' cfgFWORK 12 and 11 open their own forms, and 6 always opens 입출고검수. Any other
                ' value opens 입출고검수 only when the POS option N입출고검수사용 is 1; otherwise
                ' POSutil.F포스실행 runs.
                Select Case cfgFWORK
                    Case 12
                        F독립폼관리(New RensaVik)
                    Case 11
                        F독립폼관리(New BriveLix)
                    Case 6 : F독립폼관리(New 입출고검수)
                    Case Else
                        Dim v As Decimal = cfg숫자("POS옵션", "N입출고검수사용", "")
                        If v = 1 Then
                            F독립폼관리(New 입출고검수)
                        Else
                            POSutil.F포스실행()
                        End If
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''
        ' 세금계산서
        i = StrASCAN(SUB세금계산서, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M판매통신기록, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    ' Positions 1 and 3 share the "대리점용" XVAT window. Position 2 passes P1 2 under
                    ' another title, so it opens separately.
                    Case 1, 3 : F폼실행("XVAT", cMenu, 1, , "대리점용")
                    Case 2 : F폼실행("XVAT", cMenu, 2, , "계산서용")
                    Case 4 : F폼실행("VATMULTI", cMenu)
                    Case 5 : F폼실행("GURMULTI", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        i = StrASCAN(SUB판매현황, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M판매온라인발주, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    Case 1 : F폼실행("SOYO", cMenu)
                    Case 2 : F폼실행("ITEMJEGO", cMenu)
                    ' The four FORECAST entries differ in P1 and title so they can be open
                    ' together. Entry 4 uses config.SaName alone as the title prefix, and entry 5
                    ' uses "ITEMPRICE" followed by SaName.
                    Case 3 : F폼실행("FORECAST", cMenu, "ITEMPRICE")
                    Case 4 : F폼실행("FORECAST", cMenu, "GURMAN", , config.SaName)
                    Case 5 : F폼실행("FORECAST", cMenu, 1, , "ITEMPRICE" & config.SaName)
                    Case 6 : F폼실행("FORECAST", cMenu, 2, , "GURMAN")
                    Case 7 : F폼실행("IWOLJEGO", cMenu)
                    Case 8 : F폼실행("MAGAMJEGO", cMenu)
                    Case 9 : F폼실행("ITEMTREAD", cMenu, 3, , config.SaName & "거래처별품목별 조회")
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        ' 순위표
        i = StrASCAN(SUB순위표, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M판매상품, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    Case 1 : F폼실행("VATSTATUS", cMenu)
                    Case 2 : F폼실행("DEPART", cMenu)
                    Case 3 : F폼실행("ITEMJEGO2", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        i = StrASCAN(SUB일보월보, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M판매제품, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    Case 1 : F폼실행("JEGOILBO", cMenu, "영업일보")
                    Case 2 : F폼실행("JEGOILBO", cMenu, "재고연구소일보")
                    Case 3 : F폼실행("JEGOILBO", cMenu, "거래처별판매내역")
                    Case 4 : F폼실행("JEGOILBO", cMenu, "정기거래현황1")
                    Case 5 : F폼실행("JEGOILBO", cMenu, "정기거래현황2")
                    Case 6 : F폼실행("JEGOILBO", cMenu, "정기거래현황3")
                    Case 7 : F폼실행("XMEMO", cMenu)
                    Case 8 : F폼실행("SOYO", cMenu, 3)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        ' 회계장부
        nIdx = StrASCAN(SUB회계장부, cMenu) + 1
        If nIdx > 0 Then
            If Not config.ChkPass(Initial.M고객거래처관리, nIdx) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                ' In "W" mode position 2 is sent to 3 (DEPART) and position 3 to 6 (PANIL2), after
                ' the check on the original position.
                If config.MAINWORK = "W" Then
                    Select Case nIdx
                        Case 2 : nIdx = 3
                        Case 3 : nIdx = 6
                    End Select
                End If
                Select Case nIdx
                    Case 1 : F폼실행("SOYO", cMenu, 1)
                    Case 2 : F폼실행("SOYO", cMenu, 2)
                    Case 3 : F폼실행("DEPART", cMenu)
                    Case 4 : F폼실행("CHOGE", cMenu)
                    Case 5 : F폼실행("DERMAL", cMenu)
                    Case 6 : F폼실행("PANIL2", cMenu)
                    Case 7 : F폼실행("PANWOL", cMenu)
                    Case 8 : F폼실행("XVAT", cMenu, 3, , "세금계산서")
                    Case 9 : F폼실행("ILGEPYO", cMenu, 4, , "일계표")
                    Case 10 : F폼실행("SASIL", cMenu, 1)
                    ' Positions 11 and 12 share P1 2 and differ only in P2, True or False.
                    Case 11 : F폼실행("SASIL", cMenu, 2, True)
                    Case 12 : F폼실행("SASIL", cMenu, 2, False)
                    Case 13 : F폼실행("SASIL", cMenu, 3, , "손익계산서") : Dim tmf As Form = F폼존재("SASIL", "손익계산서")
                    Case 14 : F폼실행("HABGE", cMenu, 4)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        i = StrASCAN(SUB영업실적, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M고객확장DB, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    Case 1 : F폼실행("SOYO", cMenu, 1)
                    Case 2 : F폼실행("SOYO", cMenu, 2)
                    Case 3 : is데모용량범위내() : F폼실행("GURJEOM", cMenu, "", , "GANPON")
                    Case 4 : is데모용량범위내() : F폼실행("GURJEOM", cMenu, "", , "GANPONHWAN")
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''''''''
        ' 영업원장 subText
        i = StrASCAN(SUB영업원장, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M고객영업실적, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    ' The MISUBUL titles are config.SaName plus "대리점용" or "계산서용", giving one
                    ' window per SaName and kind.
                    Case 1 : F폼실행("MISUBUL", cMenu, 1, , config.SaName & "대리점용")
                    Case 2 : F폼실행("MISUBUL", cMenu, 2, , config.SaName & "계산서용")
                    Case 3 : F폼실행("BORU", cMenu)
                    Case 4 : F폼실행("SERIM", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''
        i = StrASCAN(SUB라벨, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M고객일보월보, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    Case 1 : F폼실행("거래처라벨", cMenu, "거래처라벨")
                    Case 2 : F폼실행("택배라벨", cMenu, "택배라벨")
                    Case 3 : F폼실행("구용", cMenu, "구용라벨")
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''
        i = StrASCAN(SUB재고보고서, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M고객명함관리, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                is데모용량범위내()
                Select Case i + 1
                    Case 1 : F폼실행("JEGOILBO", cMenu, 4, , "기간내재고현황")
                    Case 2 : F폼실행("JEGOILBO", cMenu, 5, , "임시파일보기")
                    Case 3 : F폼실행("BARCODE", cMenu, 26, , "매출서 화살표 정리(9월27일이후)")
                    ' Position 4 only shows a SIGN notice; no form is opened.
                    Case 4 : SIGN("2월전", 2)
                    Case 5 : F폼실행("JEGO1", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''
        i = StrASCAN(SUB재고조사서, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M재고조사서, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                is데모용량범위내()
                Select Case i + 1
                    Case 1 : F폼실행("SERIAL", cMenu, 29)
                    Case 2 : F폼실행("SERIAL", cMenu, 30)
                    Case 3 : F폼실행("ITEMSAMSA", cMenu)
                    Case 4 : F폼실행("JAEBU", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        i = StrASCAN(SUB소요량, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M재고재고조정, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                is데모용량범위내()
                ' Every SUB소요량 entry opens JEGOILBO, with its 1-based position as P1.
                F폼실행("JEGOILBO", cMenu, i + 1)
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''
        i = StrASCAN(SUB지점, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M재고정리품관리, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                ' Every SUB지점 entry opens "지점", with its 1-based position as P1.
                F폼실행("지점", cMenu, i + 1)
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''
        i = StrASCAN(SUB복수거래원장, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M재고입고확인, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                Select Case i + 1
                    Case 1 : F폼실행("SOYO", cMenu)
                    ' Positions 2 to 5 cover the four combinations of P1 (1 or 2) and P2 (1 or 2)
                    ' for 거래명세표.
                    Case 2 : F폼실행("거래명세표", cMenu, 1, 1)
                    Case 3 : F폼실행("거래명세표", cMenu, 2, 1)
                    Case 4 : F폼실행("거래명세표", cMenu, 1, 2)
                    Case 5 : F폼실행("거래명세표", cMenu, 2, 2)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''
        nIdx = StrASCAN(SUB부가세원장, cMenu) + 1
        If nIdx > 0 Then
            If Not config.ChkPass(Initial.M재고출고확인, nIdx) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                ' In "W" mode position 1 is sent to 5, which opens 부가세신고서 instead of DEMAIL.
                If config.MAINWORK = "W" Then
                    Select Case nIdx
                        Case 1 : nIdx = 5
                    End Select
                End If
                Select Case nIdx
                    Case 1 : F폼실행("DEMAIL", cMenu)
                    Case 2 : F폼실행("XVAT원장", cMenu, 1)
                    Case 3 : F폼실행("XVAT원장", cMenu, 2)
                    Case 4 : SIGN("준비 중입니다.", 2)
                    Case 5 : F폼실행("부가세신고서", cMenu)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''
        i = StrASCAN(SUB발주관리, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M재고유통기한, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                is데모용량범위내()
                Select Case i + 1
                    ' SUB발주관리 passes P1 1 and SUB수주관리 passes P1 2. In each group the second entry
                    ' also passes P2 0.
                    Case 1 : F폼실행("발주관리", cMenu, 1)
                    Case 2 : F폼실행("발주관리", cMenu, 1, 0)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''
        i = StrASCAN(SUB수주관리, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M재고운송장, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                is데모용량범위내()
                Select Case i + 1
                    Case 1 : F폼실행("발주관리", cMenu, 2)
                    Case 2 : F폼실행("발주관리", cMenu, 2, 0)
                End Select
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''
        i = StrASCAN(aCfgMenu, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M판매거래처관리, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                ' Settings entries go to a new GitaForm's F사용환경실행 with the 1-based position.
                ' Position 3 skips the demo-size check.
                If i + 1 <> 3 Then is데모용량범위내()

                Dim gita As New GitaForm
                gita.F사용환경실행(i + 1)
            End If
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''
        i = StrASCAN(aFileMenu, cMenu)
        If i > -1 Then
            If Not config.ChkPass(Initial.M판매거래표입력, i + 1) Then
                MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
            Else
                is데모용량범위내()
                Select Case i + 1
                    Case 1
                        ' When xDB is "False" the "1인" titles are used; any other value gives the
                        ' "2인" titles. The same rule applies to the log entry below.
                        If xDB = "False" Then
                            F폼실행("월별증번호", cMenu, False, 0, "1인")
                        Else
                            F폼실행("월별증번호", cMenu, False, 0, "2인")
                        End If
                    Case 2
                        If xDB = "False" Then
                            F폼실행("LOGMDF", cMenu, False, 0, "데이터 수정 로그")
                        Else
                            F폼실행("LOGMDF", cMenu, False, 0, "데이터 수정 로그 2인")
                        End If

                    Case 18, 20 : MsgBox("준비 중입니다.")
                    Case 4 : MainUt.F강제종료()
                    Case 5 : F폼실행("LOG", cMenu)
                    Case 6 : F폼실행("재무", cMenu)
                    Case 7 : F폼실행("자재", cMenu)
                    Case 8 : F폼실행("생산", cMenu)
                    Case 11, 12 : F폼실행("원장족집게", cMenu)
                    Case 13
                        If Not MainUt.F특수업종(54) Then
                            MsgBox("현재 업종은 사용할 수 없는 메뉴 입니다.") : Exit Sub
                        End If
                        F폼실행("보고서지정테이블", cMenu)
                    Case 19 : F폼실행("채권관리", cMenu)
                    Case 16 : F폼실행("report", cMenu)
                    Case 21 : F폼실행("EVENT", cMenu)
                    Case 25 : F폼실행("쿠폰반품", cMenu)
                    Case 27 : F폼실행("합산", cMenu, False, 0, "거래명세서용")
                    Case 28 : F폼실행("합산", cMenu, False, 0, "세금계산서용")
                    Case 31 : F폼실행("바코드합산", cMenu, False, 0, "")
                    Case 32 : F폼실행("바코드합산", cMenu, False, 0, "전자영수증")
                    Case 33 : F폼실행("품목명분할", cMenu)
                    ' Any position without its own Case above shows a menu-error message; for
                    ' example, position 3 ends here.
                    Case Else : MsgBox("메뉴 오류입니다.")
                End Select
            End If
            Exit Sub
        End If
        '------------------------------------------------------------------------------------------------------------------------------------
        Dim aMenu As String() = New String() {"기타도구", "다이렉트TV", "어디서나알림", "개별서버", "체크카드서비스", "RSA업무",
                                              "공급자대체서비스", "중계SMS", "노트북분실도난방지",
                                              "도서관서비스", "알라딘카드서비스", "시간여행기능"}
        ' These services are matched by their exact text, not by position. Every name except
        ' "기타도구" requires config.is호스트OK first; otherwise a contact message is shown and nothing
        ' opens.
        If StrASCAN(aMenu, cMenu) > -1 Then
            If cMenu <> "기타도구" AndAlso Not config.is호스트OK Then
                MsgBox("준비 중입니다. 이메일로 예약해 주십시오." & vbCrLf _
                         & "http://www.support.example 로그인 없이 서비스 신청 버튼 클릭." _
                         & vbCrLf & vbCrLf _
                         & "다른문의도 가능합니다." _
                         & vbCrLf _
                         & "진짜 급한 문의 전화 : 010-0000-0000  (24시)", vbInformation, "연결 오류")
                Exit Sub
            End If
            Select Case cMenu
                ' cMenu2 is passed on only to QNAhelp and Schedule.
                Case "중계SMS" : F독립폼관리(New QNAhelp(cMenu2))
                Case "다이렉트TV" : F독립폼관리(New QNAtitle)
                Case "개별서버" : F독립폼관리(New QNAnew)
                Case "체크카드서비스"
                    F독립폼관리(New Schedule(cMenu2))
                Case "노트북분실도난방지"
                    Dim aDay() As String = New String() {
                                            VatUtil.sv공급자대체("AhnA"),
                                            "JunSkHomtax",
                                            VatUtil.sv공급자대체("SecurXA"),
                                            "000",
                                            config.xCPU}
                    ' keyText is the five aDay pieces joined in order. infoText is the longer
                    ' aDay2 list joined with its "|" separators, and codeText is a single value.
                    ' Each of the three is UTF-8 encoded, then Base64 encoded, and added as a
                    ' query parameter to an address from VatUtil.sv공급자대체. The result is opened
                    ' through explorer.exe.
                    Dim keyText As String = aDay(0) + aDay(1) + aDay(2) + aDay(3) + aDay(4)

                    Dim aDay2() As String = New String() {
                                            VatUtil.sv공급자대체("AhnA"), "JunSkHomtax",
                                            VatUtil.sv공급자대체("SecurXA"), "000",
                                            config.svCOMPZIP, "|",
                                            VatUtil.sv공급자대체("SecurXA"), "000",
                                            VatUtil.sv공급자대체("HoFianA"), "000",
                                            VatUtil.sv공급자대체("InterHoA"), "000",
                                            VatUtil.sv공급자대체("EtvrF"), "000",
                                            VatUtil.sv공급자대체("NettyA"), "000",
                                            config.short버전, "|",
                                            CStr(config.cfgFWORK), "|",
                                            config.svCOMPNO, "|",
                                            config.svCOMPANY}
                    Dim infoText As String = String.Concat(aDay2)
                    Dim codeText As String = VatUtil.sv공급자대체("EtvrF")

                    Dim keyBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(keyText)
                    Dim keyArg As String = Convert.ToBase64String(keyBytes)
                    Dim infoBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(infoText)
                    Dim infoArg As String = Convert.ToBase64String(infoBytes)
                    Dim codeBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(codeText)
                    Dim codeArg As String = Convert.ToBase64String(codeBytes)
                    Dim baseUrl As String = VatUtil.sv공급자대체("InfoHttpsA") + "/INDEX.ASP"
                    Process.Start("explorer.exe", baseUrl & "?bageager=" & keyArg & "&link45632=" & infoArg & "&AHNaeMobajuSan=" & codeArg)
                Case "RSA업무"
                    Dim n As DemoRSA_UpLoad
                    n = New DemoRSA_UpLoad
                    ' The dialogs in this block open modally with Tag = cMenu, unlike windows
                    ' handed to F독립폼관리.
                    n.Tag = cMenu
                    n.ShowDialog()
                Case "공급자대체서비스"
                    ' A temporary Button is passed to F복수공급자컨트롤제어, and its Visible and Enabled
                    ' values afterwards decide whether the service may open. The dialog is
                    ' disposed once it closes.
                    Dim btn As New Button
                    F복수공급자컨트롤제어(btn)
                    If btn.Visible = False Or btn.Enabled = False Then
                        MsgBox("사용할수 없는 메뉴입니다.")
                        Exit Sub
                    End If
                    Dim fm As New frm복수공급자등록선택
                    fm.Tag = cMenu
                    fm.ShowDialog()
                    fm.Dispose()
                Case "시간여행기능"
                    ' Only cfgFWORK values in this list may continue; others see a SIGN notice and
                    ' return. TTserver.dot is downloaded before PDA opens.
                    Dim n As Integer() = New Integer() {6, 44, 56, 57, 58}
                    If ASCAN(n, config.cfgFWORK) = -1 Then SIGN("목수기능을 사용할 수 없는 데모버젼입니다.", 2, "연장옵션 설정 안내") : Exit Sub

                    F유틸다운로드("TTserver.dot", 57344, False)
                    F독립폼관리(New PDA)
                Case "도서관서비스" : F폼실행("도서관서비스", cMenu)
                Case "알라딘카드서비스"
                    Dim m As NicePhone = New NicePhone
                    m.Tag = cMenu
                    m.ShowDialog()
                Case "어디서나알림"
                    ' LogInPc requires entry 10 of M재고운송조회.
                    If Not config.ChkPass(Initial.M재고운송조회, 10) Then
                        MsgBox("사용할 권한이 없습니다.")
                        Exit Sub
                    End If
                    Dim m As New LogInPc
                    m.Tag = cMenu
                    m.ShowDialog()
                Case "예약거래서비스"
                    If ChkPass(Initial.M재고운송조회, 5) AndAlso (MainUt.F특수업종(6) Or MainUt.F특수업종(13)) Then
                    Else
                        MsgBox("입고/출고 검수를 사용할 권한이 없습니다. POS사용제한을 풀어주시고 설정하시기 바랍니다.")
                        Exit Sub
                    End If
                    F독립폼관리(New 입출고검수)
            End Select
        Else
            ' Text that is not in aMenu is tried against a특수서비스Menu by position. A miss there ends
            ' in the "준비 중" notice, which includes cMenu.
            i = StrASCAN(a특수서비스Menu, cMenu)
            If i > -1 Then
                Select Case i + 1
                    Case 1 ' "공급자대체서비스"
                        ' This is the same button check as the aMenu branch, but here the form
                        ' opens modeless through F독립폼관리.
                        Dim btn As New Button
                        F복수공급자컨트롤제어(btn)
                        If btn.Visible = False Or btn.Enabled = False Then
                            MsgBox("사용할수 없는 메뉴입니다.")
                            Exit Sub
                        End If
                        F독립폼관리(New frm복수공급자등록선택)
                    Case 2 ' "단가처리법"
                        If Not config.ChkPass(Initial.M재고운송조회, 38) Then MsgBox("권한이 없습니다.") : Exit Sub
                        F독립폼관리(New frm단가처리법())
                    Case 13 ' "DrTAX부가세신고(홈택스전용파일)"
                        F폼실행("DrTAX부가세신고", cMenu)
                    Case 14 ' "네이버예약"
                        F폼실행("네이버예약", cMenu)
                    Case 15
                        System.Diagnostics.Process.Start("explorer.exe", "http://board.example/bbs/firstpage3/")
                    Case 16 ' "코인스토리텔러_비트코인거래하기"
                        System.Diagnostics.Process.Start("explorer.exe", "http://board.example/bbs/firstpage4/")
                    Case 17
                        System.Diagnostics.Process.Start("explorer.exe", "http://order.example/order_product.php")
                    Case 18 ' "제로-모니터링-iot"
                        ' Positions 18, 20, 21 and 24 call this sub again with fixed text. That
                        ' text is dispatched like a new menu click and, if no array holds it, ends
                        ' in the "준비 중" notice.
                        MainMenuExcuterGO("제로-모니터링-iot")
                    Case 19 ' "주거래은행 제휴사"
                        System.Diagnostics.Process.Start("explorer.exe", "http://loan.example/partner/register/register01")
                    Case 20 ' "자금 -조회 - 지점직영"
                        MainMenuExcuterGO("자금 -조회 - 지점직영")
                    Case 21 '코인
                        MainMenuExcuterGO("코인")
                    Case 22 '팩스사용요금조회
                        MainUt.F팩스사용요금조회()
                    Case 23 '카페+블로그문자발송내역
                        MainUt.F최근이메일발송내역조회()
                    Case 24 ' "노트북분실도난방지mini_비프예약"
                        MainMenuExcuterGO("노트북분실도난방지mini")
                    Case 25 ' "이력관리"
                        F독립폼관리(New Jun_History())
                    Case 26
                        System.Diagnostics.Process.Start("explorer.exe", "http://shop.example/category/60/")
                    Case 27
                        System.Diagnostics.Process.Start("explorer.exe", "http://shop.example/category/30/")
                    Case 28
                        System.Diagnostics.Process.Start("explorer.exe", "https://search.shopping.naver.com/search/all.nhn?sort=rel&pagingIndex=1&frm=NVSHCAT&query=%ED%94%8C%EB%9E%98%EB%B3%B4%EB%93%9C&pagingSize=40&viewType=list&sourceid=nhn_chrome_hp_search&ie=utf-8")
                    Case 29
                        System.Diagnostics.Process.Start("explorer.exe", "http://sign.example")
                    Case 30
                        System.Diagnostics.Process.Start("explorer.exe", "http://infotech.example")
                    Case 31
                        System.Diagnostics.Process.Start("explorer.exe", "https://music.example/")
                    Case 32
                        System.Diagnostics.Process.Start("explorer.exe", "https://music.example/")
                    Case 33
                        System.Diagnostics.Process.Start("explorer.exe", "http://blog.example/#!blog")
                    Case 34
                        System.Diagnostics.Process.Start("explorer.exe", "http://portal.example")
                    Case 35
                        Dim fm부가메모 As New XMEMO_editNew : fm부가메모.Show()

                    Case 36 ',"복잡된 메모(구버전)"
                        F독립폼관리(New XMEMO)
                    Case 37 ',"오픈ERP(노트북도난,분실방지,어디서나알림)"
                        ' Here ChkPass is given a group name as text rather than an Initial
                        ' constant.
                        If Not ChkPass("어디서나알림", 10) Then MsgBox("사용할 권한이 없습니다.") : Exit Sub
                        F독립폼관리(New LogInPc)
                    Case 38 ',"오픈ERP(NAS 멀티 기능최소)"
                        ' 예약거래 opens modeless with is금일알람만 set True, and only when xDB is not
                        ' "False".
                        If xDB = "False" Then
                            MsgBox("사용할 권한이 없습니다.") : Exit Sub
                        Else
                            Dim fm As 예약거래
                            fm = New 예약거래()
                            fm.is금일알람만 = True
                            fm.Show()
                        End If
                    Case 39 ',"오픈ERP-M(모빌)"
                        ' i is reused as the permission position: 2 in "W" mode, 4 otherwise.
                        ' Nothing after this case reads i again.
                        If MAINWORK = "W" Then i = 2 Else i = 4
                        If Not config.ChkPass("특수서비스", i) Then
                            MsgBox("권한이 없습니다. pos 사용자 관리에 문의 하십시오.") : Exit Sub
                        Else
                            F폼실행("EF2", cMenu)
                        End If
                    Case 40
                        MainUt.ShopLinker쇼핑몰연동()
                    Case 41
                        ' Both forms open only after MainUt.다운로드_스크래핑모듈 returns True.
                        If Not MainUt.다운로드_스크래핑모듈() Then Exit Sub
                        F독립폼관리(New J_CustTeltaDex)
                    Case 42
                        If Not MainUt.다운로드_스크래핑모듈() Then Exit Sub
                        F독립폼관리(New J_LandefenCard)
                    Case 43
                        DrTAX부가세신고()
                    ' Positions 43 and 44 run the two subs defined at the end of this module.
                    Case 44
                        클라우드이미지관리()
                    Case Else
                        ' Every position without its own Case above needs entry 5 of M재고운송조회
                        ' first. The inner Select then opens by position; positions outside 3 to
                        ' 12 do nothing after passing the check.
                        If Not config.ChkPass(Initial.M재고운송조회, 5) Then
                            MsgBox("권한이 없습니다. POS사용제한을 풀어주시고 설정하시기 바랍니다.")
                            Exit Sub
                        End If
                        Select Case i + 1
                            Case 3
                                Dim n As Integer() = New Integer() {6, 44, 56, 57, 58}
                                If ASCAN(n, config.cfgFWORK) = -1 Then SIGN("목수기능을 사용할 수 없는 데모버젼입니다.", 2, "연장옵션 설정 안내") : Exit Sub
                                F유틸다운로드("TTserver.dot", 57344, False)
                                F독립폼관리(New PDA)
                            Case 4 : F독립폼관리(New NicePhone)
                            Case 5 : F독립폼관리(New DemoRSA_UpLoad)
                            Case 6 : F독립폼관리(New Vertical)
                            Case 7 : F독립폼관리(New EmHalin)
                            Case 8 : F독립폼관리(New Sudang)
                            Case 9 : F독립폼관리(New XORDER_RESIST)
                            Case 10 : F독립폼관리(New PDAprint)
                            Case 11 : '"전자증명서 신청(VAD)"
                                Dim ctm As New GitaForm
                                ' GitaForm's certificate handler is called directly on a new
                                ' instance that is never shown, with a placeholder sender and
                                ' empty EventArgs.
                                ctm.ctmASP인증신청_Click(New Object, New EventArgs)
                            Case 12 : F폼실행("보고서기타", cMenu, 9)
                        End Select
                End Select
            Else
                ' Final fallback for text found in no list: a SIGN notice that names the menu.
                SIGN("준비 중입니다. 예시소프트에 문의하십시오 - " & cMenu, 2, "MAIN메뉴 전환", True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole new권한관리 table, picks the row for config.xID, and passes that row's id and
    ''' new권한설정 to F권한패스적용2. A read failure is reported through F에러리포트, and nothing is applied
    ''' afterwards.
    ''' </summary>
    Public Sub F권한검사()
        Dim cTable As String
        cTable = "new권한관리"

        Dim conn As OleDbConnection = New OleDbConnection(config.ConnStr)
        cTable = "new권한관리"
        Dim 다름 As Boolean = False
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim SQL As String = "SELECT * FROM new권한관리"
        Try
            cTable = "new권한관리 읽기"
            da = New OleDbDataAdapter(SQL, conn)
            dt = New DataTable
            da.Fill(dt)
        Catch ex As Exception
            F에러리포트("사용자 정보를 읽어들이는중 문제가 발생했습니다. [테이블 이상] ☞" & ex.Message, "위치 ☞new권한관리 읽기")
            다름 = True
        End Try
        cTable = "new권한관리 권한적용"

        Dim xIDchk As String = ""
        Dim c권한설정 As String = ""

        If 다름 = False Then
            Dim dv As DataView = New DataView(dt)
            dv.RowStateFilter = DataViewRowState.CurrentRows
            ' Single quotes in the value are doubled so it stays a valid string literal inside the
            ' RowFilter expression.
            dv.RowFilter = "[사업장]='" & Replace(config.xCPU, "'", "''") & "'"
            dv.RowFilter = "[id]='" & Replace(config.xID, "'", "''") & "'"
            If dv.Count > 0 Then
                ' When several rows match, only the first one in the view is used.
                xIDchk = dv(0).Item("id")
                c권한설정 = dv(0).Item("new권한설정")
            End If
        End If

        ' No matching row, or a failed read, leaves xIDchk empty, and the sub ends here.
        If xIDchk = "" Then Exit Sub
        cTable = "new권한관리 권한적용2조건"


        F권한패스적용2(xIDchk, c권한설정)
    End Sub
    ''' <summary>
    ''' Carries out the action named by fun작업 for the current user, then writes fun작업 into new작업 and
    ''' sets 작업동기화 True on that user's row. Values with no Case still reach the write-back.
    ''' </summary>
    Private Sub F권한패스적용2(ByVal fun작업 As String, ByVal fun전달값 As String)
        Try
            Dim conn As OleDbConnection = New OleDbConnection(config.ConnStr)
            conn.Open()
            Dim cmd As OleDbCommand
            cmd = conn.CreateCommand
            Select Case fun작업
                Case "대체로그인"
                    cmd.CommandText = "select [new권한설정] from new권한관리 where id = ?"
                    ' OleDb binds parameters by position to the ? marks, so the order of
                    ' AddWithValue must follow the placeholders; the "@" names are not used for
                    ' matching. If() turns a Nothing xID into an empty string.
                    cmd.Parameters.AddWithValue("@id", If(config.xID, ""))
                    ' A non-empty new권한설정 becomes config.xPassLevel, and x메인메뉴권한갱신명령 is raised
                    ' before the user is notified.
                    If cmd.ExecuteScalar <> "" Then
                        config.xPassLevel = cmd.ExecuteScalar()
                        config.x메인메뉴권한갱신명령 = True
                        SIGN("현재 사용자에게 설정된 메뉴로 갱신되었습니다.")
                    End If
                Case "대체로그인초기화"
                    ' Reloads the shared settings through config.ini and then Initial.LoadCfg
                    ' before telling the user that the default menu is back.
                    config.ini.F공통처리초기화읽기(, True)
                    Initial.LoadCfg()
                    SIGN("기본 메뉴로 갱신되었습니다.")
                Case "FINGER데이터갱신"
                    ' xGEJONG is cleared before GEJONG_READ reads again over the connection opened
                    ' above.
                    xGEJONG = False
                    GEJONG_READ(conn)
                    SIGN("FingerData 데이터가 갱신되었습니다.")
                Case "SMS메세지"
                    MsgBox(fun전달값, vbInformation)
                Case "FORCE"
                    SIGN("강제종료", 5)
                Case Else
            End Select

            ' Parameters from the select above are cleared so that only the two update values are
            ' bound.
            cmd.Parameters.Clear()
            cmd.CommandText = "update new권한관리 set new작업=?, 작업동기화=True    where id = ? "
            cmd.Parameters.AddWithValue("@new작업", If(fun작업, ""))
            cmd.Parameters.AddWithValue("@id", If(config.xID, ""))
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            ' Any failure in the open, the command or the write-back is reported together with
            ' fun작업. The shutdown check below still runs.
            F에러리포트("설정 적용시 문제가 발생 [서버의 문제 혹은 서버 인터넷의 문제 혹은 관리자의 특수한 설정 때문] ☞" & fun작업, "출처 ☞KeyMenu")
        End Try
        ' This runs outside the Try, so it happens even if the database step failed. "강제종료" sets
        ' the flag through MainUt.F정상종료플래그 and sets x종료.
        Select Case fun작업
            Case "정상종료"
            Case "강제종료"
                MainUt.F정상종료플래그(True)
                x종료 = True
        End Select
    End Sub


#Region "메인메뉴 서브 함수"

    ''' <summary>
    ''' Starts the external DrTax tool. It needs the .NET 4.6 check and the xml_convert download to
    ''' pass. A running copy is replaced only if the user answers Yes. The program is fetched,
    ''' copied into xDIR and launched with one built argument string.
    ''' </summary>
    Public Sub DrTAX부가세신고()
        If Not C닷넷버전.닷넷46이상체크 Then Exit Sub
        If Not J_config.xml_convert_다운로드() Then Exit Sub
        Dim p As Diagnostics.Process = Nothing
        ' GetProcessesByName takes the name without ".exe", so this finds running copies of the
        ' same executable.
        Dim aProc() As Diagnostics.Process = Diagnostics.Process.GetProcessesByName("DrTaxServicev1.4")
        If aProc.Length > 0 Then
            If MsgBox("이미 실행중입니다. 다시 실행 하시겠습니까?", MsgBoxStyle.YesNo, "다시실행") <> MsgBoxResult.Yes Then Return
        End If

        ' Answering No has already returned, so this loop runs only when no copy was found or the
        ' user agreed. For example, two running copies and Yes means both are killed.
        For i As Integer = 0 To aProc.Length - 1
            aProc(i).Kill()
        Next

        ' Any exception from the download, the copy or the launch is caught and dropped without a
        ' message.
        Try
            F유틸다운로드("DrTaxServicev1.4.exe", 1, False, "", True)
            Dim saDrTaxPath As String = xDIR & "\DrTaxServicev1.4.exe"
            ' The download lands in xDIR\Update and is copied over any existing copy in xDIR. The
            ' Exists check then confirms the target is present before launch.
            System.IO.File.Copy(xDIR & "\Update\DrTaxServicev1.4.exe", saDrTaxPath, True)


            '파일 존재하는지 확인
            If IO.File.Exists(saDrTaxPath) = False Then
                MsgBox("파일을 받아올 수 없습니다.(우측하단 확인)", MsgBoxStyle.Critical, "DrTAX부가세신고")
                Exit Sub
            End If

            ' The single command-line argument is built from fixed parts, config.ConnStr and xID,
            ' and passed through FEncry.F암호걸기 before Process.Start.
            Dim sa As String = FEncry.F암호걸기("LormeLiaServ" & ";Database=LormeLiaServ" & ";Uid=LormeLiaServ" & ";Pwd=" & config.ConnStr & ";" & xID)

            System.Diagnostics.Process.Start(saDrTaxPath, sa)
        Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Opens the image-server tool. It needs the .NET 4.6 check and a non-zero cfgFWORK_이미지서버,
    ''' downloads two support files, and launches the tool only after the correct password is
    ''' entered.
    ''' </summary>
    Public Sub 클라우드이미지관리()
        If Not C닷넷버전.닷넷46이상체크 Then Exit Sub
        If cfgFWORK_이미지서버 = 0 Then MsgBox("사용하실 수 없는 메뉴입니다. 프로젝트에 문의하시기 바랍니다.") : Exit Sub

        F유틸다운로드("AhnA.exe", 111, False)
        F유틸다운로드("Mor.txt", 1190000, False)
        Dim fm패스워드 As PassInputBox = New PassInputBox
        fm패스워드.Text = "사진서버 접속 비밀번호 확인"
        fm패스워드.lb안내글.Text = "사진서버 비밀번호를 입력하시기 바랍니다."
        fm패스워드.lb히스토리.Visible = False
        ' The entered text is upper-cased before it is compared with cfgFWORK_이미지서버_패스워드. Because
        ' of AndAlso, cancelling the dialog also leads to the wrong-password message.
        If fm패스워드.ShowDialog = DialogResult.OK AndAlso fm패스워드.c패스워드.ToUpper = cfgFWORK_이미지서버_패스워드 Then
            ' The argument passed to AhnA.exe is built from fixed parts and xID through
            ' FEncry.F암호걸기, the same way the DrTax launch builds its argument.
            Diagnostics.Process.Start(xDIR & "\AhnA.exe", FEncry.F암호걸기("dnnetc" & ";Database=dnnetc" & ";Uid=dnnetc" & ";Pwd=" & xID))
        Else
            MsgBox("비밀번호가 다릅니다.")
            Exit Sub
        End If

    End Sub
#End Region

#End Region

End Module
