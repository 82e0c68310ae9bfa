Imports VelnoLia.MainForm

Partial Module MainUt

    ''' <summary>
    ''' Fills the combo with a fixed list of twenty-two region codes and then selects one, so
    ''' clearing first lets the same combo be rebuilt without duplicate entries.
    ''' </summary>
    Sub Weather_cb지역만들기(cb지역 As ComboBox, init위치 As Integer)
        cb지역.Items.Clear()
        cb지역.Items.Add("SEOUL")
        cb지역.Items.Add("INCHEON")
        cb지역.Items.Add("GANGNEUNG")
        cb지역.Items.Add("CHUNCHEON")
        cb지역.Items.Add("DAEJEON")
        cb지역.Items.Add("CHEONGJU")
        cb지역.Items.Add("GWANGJU")
        cb지역.Items.Add("JEONJU")
        cb지역.Items.Add("BUSAN")
        cb지역.Items.Add("DAEGU")
        cb지역.Items.Add("YEOSU")
        cb지역.Items.Add("JEJU")

        cb지역.Items.Add("JEONGEUP")
        cb지역.Items.Add("BORYEONG")
        cb지역.Items.Add("SEOSAN")
        cb지역.Items.Add("ULSAN")
        cb지역.Items.Add("CHANGWON")
        cb지역.Items.Add("IKSAN")
        cb지역.Items.Add("GWANGJU2")
        cb지역.Items.Add("UIJEONGBU")
        cb지역.Items.Add("REGION21")
        cb지역.Items.Add("REGION22")
        ' Count is 22 here, so -1 or any index from 22 up falls back to SEOUL; FindString matches
        ' by prefix and returns index 0. An index from 0 to 21 is used as given.
        If init위치 = -1 Or init위치 >= cb지역.Items.Count Then
            cb지역.SelectedIndex = cb지역.FindString("SEOUL")
        Else
            cb지역.SelectedIndex = init위치
        End If
    End Sub

    '20151225 스크래핑 모듈 다운로드
    Function 다운로드_스크래핑모듈() As Boolean
        Dim XFILE As String
        Dim IS업데이트 As Boolean

        ' The safe variant is checked under config.XDIR, while the plain module is checked by its
        ' bare name relative to the current directory.
        Dim fname = config.XDIR + "DR30_Sampleload_safe.dll"
        ' A download error only shows its message and the method carries on, so the existence
        ' checks below decide the result.
        Try
            F유틸다운로드("DR30_Sampleload.dll", 387848, IS업데이트, "", False)
            F유틸다운로드("여명KTX", 1, False, "", True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Creates the Scraping folder before any copy into it, because File.Copy does not create
        ' missing directories.
        If IO.Directory.Exists(config.XDIR + "Scraping") = False Then IO.Directory.CreateDirectory(config.XDIR + "Scraping")
        Const F_Sampleload As String = "DR30_Sampleload.dll"
        XFILE = F_Sampleload
        ' Returns False with a message when either DLL is missing. It returns True only after the
        ' module has been copied into Scraping, overwriting any existing copy.
        If IO.File.Exists(XFILE) = False Then

            MsgBox("현재 폴더에 DR30_Sampleload.dll이 없습니다." + vbCrLf + "프로그램 업그레이드를 하시고, 다시 실행하시면 됩니다.",
                   MsgBoxStyle.Critical, "HTS 업그레이드 중 오류 발생")
            Return False
        Else
            ' When IS업데이트 is True, the copy under XDIR also replaces the one in Scraping.
            If IS업데이트 = True Then IO.File.Copy(config.XDIR + XFILE, config.XDIR + "Scraping\" + XFILE, True)
        End If

        If IO.File.Exists(fname) = False Then

            MsgBox("현재 폴더에 DR30_Sampleload_safe.dll이 없습니다." + vbCrLf + "프로그램 업그레이드를 하시고, 다시 실행하시면 됩니다.",
                   MsgBoxStyle.Critical, "HTS 업그레이드 중 오류 발생")
            Return False
        Else
            IO.File.Copy(XFILE, config.XDIR + "Scraping\" + XFILE, True)
            Return True
        End If


    End Function

    ''' <summary>
    ''' Runs the same downloads, checks and copies in the same order as 다운로드_스크래핑모듈, with identical
    ''' messages and return values.
    ''' </summary>
    Function 다운로드_스크래핑모듈Test() As Boolean
        Dim XFILE As String
        Dim IS업데이트 As Boolean

        Dim fname = config.XDIR + "DR30_Sampleload_safe.dll"
        Try
            F유틸다운로드("DR30_Sampleload.dll", 387848, IS업데이트, "", False)
            F유틸다운로드("여명KTX", 1, False, "", True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If IO.Directory.Exists(config.XDIR + "Scraping") = False Then IO.Directory.CreateDirectory(config.XDIR + "Scraping")
        Const F_Sampleload As String = "DR30_Sampleload.dll"
        XFILE = F_Sampleload
        If IO.File.Exists(XFILE) = False Then

            MsgBox("현재 폴더에 DR30_Sampleload.dll이 없습니다." + vbCrLf + "프로그램 업그레이드를 하시고, 다시 실행하시면 됩니다.",
                   MsgBoxStyle.Critical, "HTS 업그레이드 중 오류 발생")
            Return False
        Else
            If IS업데이트 = True Then IO.File.Copy(config.XDIR + XFILE, config.XDIR + "Scraping\" + XFILE, True)
        End If

        If IO.File.Exists(fname) = False Then

            MsgBox("현재 폴더에 DR30_Sampleload_safe.dll이 없습니다." + vbCrLf + "프로그램 업그레이드를 하시고, 다시 실행하시면 됩니다.",
                   MsgBoxStyle.Critical, "HTS 업그레이드 중 오류 발생")
            Return False
        Else
            IO.File.Copy(XFILE, config.XDIR + "Scraping\" + XFILE, True)
            Return True
        End If

    End Function

    Sub ShopLinker쇼핑몰연동()
        ' Shows a notice and exits unless the framework check passes and cfgFWORK_ShopLinker is
        ' exactly 1.
        If C닷넷버전.is46이상() = False OrElse config.cfgFWORK_ShopLinker <> 1 Then MsgBox("ShopLinker 연동을 위해서는 .NetFramework 4.6.1 이상이 설치되어 있어야 합니다.", MsgBoxStyle.Information, "ShopLinker와의 연계") : Exit Sub

        F유틸다운로드("pharmsubject.xml", 111, False, "", False)
        F유틸다운로드("cmndatafile.xml", 1190000, False, "", False)
        Dim xValue As String = ""
        Dim xItemExpression As String = ""
        ' Reads the downloaded cmndatafile setting and removes a fixed marker with STRT. Element 0
        ' of drSPLIT's result on that text is what the login service receives.
        Dim xdecode As String = util.STRT(util.cfgRead("cmndatafile", "", ""), "decode*1?", "")
        xValue = util.drSPLIT(xdecode, ";", 3, 1000)(0)

        Dim sService As New VelnoLia.peltefen1443_80_WS_EOrder.WS_EOrder
        ' The login string returned by the web service becomes the leading command-line text for
        ' ShopLinker, followed by the action and the full decoded setting.
        xItemExpression = sService.LoginStr(xValue, config.xID, config.x패스워드)

        Process.Start(config.XDIR + "Modules\ShopLinker.exe", xItemExpression + " action=getEvent pdconfig=" & xdecode)
        Exit Sub
    End Sub

    Sub F팩스사용요금조회()
        Dim xFaxDir As String = util.F이지팩스실행폴더()
        ' Requires paid status from VIP유료 and the fax executable in the fax folder; otherwise SIGN
        ' shows a notice and the method exits.
        If VIP유료(False) = False Or IO.File.Exists(xFaxDir & "eFax4810.exe") = False Then util.SIGN("이지팩스팩스프로그램은 다음과 같이 사용하시면 됩니다 :", 2, "이지팩스웹캠을 사용하세요", True, False, True) : Exit Sub

        Dim Sendkey = util.cfg팩스("water", "sendey", "", "")
        Dim Email = util.cfg팩스("water", "email", "", "")
        ' Both config values are URL-encoded so that characters such as & or spaces cannot break
        ' the query string.
        Dim str = "https://www.efax4810.co.kr/?toEmail=" + System.Web.HttpUtility.UrlEncode(Email) + "&password=" + System.Web.HttpUtility.UrlEncode(Sendkey)
        Process.Start("chrome.exe", str)
    End Sub
    Sub F최근이메일발송내역조회()
        ' Presets the history form to run from January 1 of svSTARTYEAR through today with the
        ' search text "email", then prints it.
        Dim xH = New Jun_History
        xH.dt1.Value = util.CTOD(config.svSTARTYEAR & "0101")
        xH.dt2.Value = util.CTOD(Today)
        xH.tb검색문자열.Text = "email"
        ' The histGap setting plus one, times 1000, is appended to the title key; for example, a
        ' setting of 2 gives 3000 and the key "title20Y히스토리3000".
        Dim gap As Integer = (util.cfg숫자("histGap", "숫자간격", "") + 1) * 1000
        xH.F전표히스토리인쇄(0, "", "title20Y히스토리" & gap)
    End Sub

    Public Sub WebOrder_UrlTextFile()
    End Sub

End Module
