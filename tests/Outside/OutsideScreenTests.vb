Imports System.IO
Imports VelnoLia

''' <summary>
''' Outside code through the program's own code behind the licence check: the Backup screen zips the data
''' and its restore path puts it back; the estimate print's Excel output draws the slip barcode into a
''' workbook that opens again; the screens of the telecom and browser stand-ins open and see no device.
''' </summary>
Public Class OutsideScreenTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
        If config.aJigwon Is Nothing Then MainStart.F직체크()
        ' The database folder that GetDBconfig reads from the settings of a local install.
        If util.cfgRead("DBDIR", "", "") = "" Then util.cfg("DBDIR", config.XDIR)
    End Sub

    ''' <summary>
    ''' Runs a backup test on a data file holding the given text, with the settings file restore checks for and the
    ''' answers a user gives to the backup and restore questions; cleans up what restore writes beside the program.
    ''' </summary>
    Private Sub WithBackupRun(ByVal data As String, ByVal text As String, ByVal body As Action)
        Dim ini As String = Path.Combine(Application.StartupPath, "lormelia.ini")
        Dim madeIni As Boolean = Not File.Exists(ini)
        Dim settings As Dr_ini = config.ini
        File.WriteAllText(data, text)
        If madeIni Then File.WriteAllText(ini, "[x]")
        ProgramStart.Answers("백업확인") = DialogResult.Yes
        ProgramStart.Answers("복구진행") = DialogResult.Yes
        Try
            body()
        Finally
            ProgramStart.Answers.Remove("백업확인")
            ProgramStart.Answers.Remove("복구진행")
            config.x종료 = False
            config.ini = settings
            If madeIni Then File.Delete(ini)
            File.Delete(Path.Combine(Application.StartupPath, "DRCONN.ini"))
            If Directory.Exists(Path.Combine(Application.StartupPath, "mdbdir")) Then Directory.Delete(Path.Combine(Application.StartupPath, "mdbdir"), True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a backup screen on a backup folder the way the emergency path opens it (its ChkPass("6L") would end the
    ''' program: F메뉴포인터 knows no such code), with a zip password when one is given.
    ''' </summary>
    Private Shared Function Shown(ByVal b As Backup, ByVal folder As String, Optional ByVal password As String = Nothing) As Backup
        b.is긴급복구 = True
        b.Show()
        b.lb백업폴더.Text = config.XDIR & folder
        If password IsNot Nothing Then
            b.ck압축패스워드입력.Checked = True
            b.tb암호.Text = password : b.tb암호확인.Text = password
        End If
        Return b
    End Function

    ''' <summary>
    ''' Backup zips the database folder's data files and the program's settings into the chosen
    ''' folder; the restore screen, opened the way the Recover screen opens it, puts the data back and
    ''' asks the program to end.
    ''' </summary>
    <Fact>
    Public Sub Backup_ZipsTheData_AndRestoreBringsItBack()
        Dim data As String = config.XDIR & "장부.dr"
        WithBackupRun(data, "백업한 자료",
            Sub()
                Dim b As Backup = Shown(CType(menuGO.F폼객체("Backup", "백업화면"), Backup), "BACK\")
                b.bt백업.PerformClick()
                b.Close()
                Assert.True(File.Exists(config.XDIR & "BACK\velnolia.zip"))

                File.WriteAllText(data, "나중에 망가진 자료")
                Dim r As Backup = Shown(New Backup("자료백업", False, False), "BACK\")
                r.bt복구.PerformClick()

                Assert.True(r.IsDisposed)
                Assert.Equal("백업한 자료", File.ReadAllText(data))
                Assert.True(config.x종료)
            End Sub)
    End Sub

    ''' <summary>
    ''' A backup made with a password is restored only with that password: a wrong one stops before
    ''' any data file is touched.
    ''' </summary>
    <Fact>
    Public Sub Backup_WithPassword_RestoresOnlyWithThatPassword()
        Dim data As String = config.XDIR & "암호장부.dr"
        WithBackupRun(data, "암호로 지킨 자료",
            Sub()
                Dim b As Backup = Shown(CType(menuGO.F폼객체("Backup", "백업화면"), Backup), "BACK암호\", "1234")
                b.bt백업.PerformClick()
                b.Close()

                File.WriteAllText(data, "바뀐 자료")
                Dim r As Backup = Shown(New Backup("자료백업", False, False), "BACK암호\", "9999")
                r.bt복구.PerformClick()
                Assert.Equal("바뀐 자료", File.ReadAllText(data))
                Assert.Contains(ProgramStart.Messages, Function(m) m.Contains("파일복구에 실패하였습니다"))

                r.tb암호.Text = "1234" : r.tb암호확인.Text = "1234"
                r.bt복구.PerformClick()
                Assert.Equal("암호로 지킨 자료", File.ReadAllText(data))
            End Sub)
    End Sub

    ''' <summary>
    ''' The estimate print's Excel output (ILEST.F증발 with 뒤로쏜바코드자리수 = 1): the slip number is drawn
    ''' as a Code 128 barcode and placed into the user's workbook, which is saved and opens again.
    ''' </summary>
    <Fact>
    Public Sub ExcelOutput_PutsTheSlipBarcodeIntoTheWorkbook_ThatOpensAgain()
        Dim book As String = config.XDIR & "전표출력.XLS"
        ' The user's own output form, an Excel 97 workbook.
        Dim user As New NPOI.HSSF.UserModel.HSSFWorkbook()
        user.CreateSheet("견적").CreateRow(0).CreateCell(0).SetCellValue("견적서")
        Using f As New FileStream(book, FileMode.Create)
            user.Write(f)
        End Using
        ' The user's choice of the program's own Code 128 drawing in BarCodeFunctions.Print128.
        util.cfg("샘플_오존수", "1")

        ' libgdiplus takes a "\" as part of a file name (MONO_IOMAP maps managed file access only), so
        ' the program folder is spelled with this system's separator while the picture is made.
        Dim xdir As String = config.XDIR
        config.XDIR = xdir.TrimEnd("\"c) & Path.DirectorySeparatorChar
        Try
            Dim ex As New EX_InsertPicturesinExcel
            ex.Barcode(book, "20240305-00012")
        Finally
            config.XDIR = xdir
        End Try

        Dim again As Microsoft.Office.Interop.Excel.Workbook = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(book)
        Assert.Equal("견적서", again.Worksheets(1).Range("A1").Value)
        again.Close()
        Using f As New FileStream(book, FileMode.Open, FileAccess.Read)
            Dim sheet As NPOI.XSSF.UserModel.XSSFSheet = New NPOI.XSSF.UserModel.XSSFWorkbook(f).GetSheetAt(0)
            Dim picture As NPOI.XSSF.UserModel.XSSFPicture = sheet.GetDrawingPatriarch().GetShapes().OfType(Of NPOI.XSSF.UserModel.XSSFPicture).Single()
            Dim read As ZXing.Result = New ZXing.BarcodeReader().Decode(New Bitmap(New MemoryStream(picture.PictureData.Data)))
            Assert.Equal("20240305-00012", read.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The caller-id and browser screens open; a login reaches no telecom server and a page no
    ''' browser engine, and the screens say so.
    ''' </summary>
    <Fact>
    Public Sub DeviceScreens_Open_AndTheDevicesAnswerAsDisconnected()
        Dim kt As New KTOpenAPIVBSample
        kt.Show()
        kt.textServerType.Text = "1" : kt.textAuthKey.Text = "key" : kt.textUserID.Text = "user" : kt.textUserPW.Text = "pw"
        kt.btnLogin.PerformClick()
        Assert.Equal("False_Web_Connect", kt.textConnectState.Text)
        kt.Close()

        Dim web As New InterNet("http://127.0.0.1:9/")
        web.Show()
        Assert.StartsWith("연결할 수 없습니다", web.lb상태.Text)
        web.Close()

        For Each f As Form In New Form() {New KTPhone_Sample, New Desk통화관리창, New QNAhelp("http://127.0.0.1:9/guideA.asp?code=12")}
            f.Show()
            Assert.True(f.Visible, f.Name)
            f.Close()
        Next
    End Sub

End Class
