Imports VelnoLia

''' <summary>
''' Main's menu entries behind the licence check, one group at a time: a click on the item runs its
''' handler (MainMenuSender with the item's text), MainMenuExcuter finds the command in its group's
''' list, checks the user's permission for that position and opens the screen through F폼실행.
''' Main is made the way LOGO2015 makes it but not shown: its Load ends the program in Menu권한, whose
''' menu codes are all hidden strings. The screens open as independent windows, the program's own
''' "FORM" = 1 layout (MainMdi's menu-style switch), since an MDI child needs Main shown.
''' </summary>
Public Class MainMenuTests

    Private Shared menuWindow As Main

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
        If menuWindow Is Nothing Then
            menuWindow = New Main
            config.n메인폼 = menuWindow
            menuWindow.LogoCallStart()
        End If
    End Sub

    ''' <summary>
    ''' Runs a menu step as a user logged in with the given permission string (ProgramStart.LogIn) and
    ''' returns the windows it opened, closing them after.
    ''' </summary>
    Private Function Opened(ByVal menuStep As Action, Optional ByVal passLevel As String = Nothing) As List(Of String)
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        ProgramStart.LogIn(passLevel)
        Try
            Try
                menuStep()
            Catch ex As Exception
                ProgramStart.Thrown.Add(ex.GetType().Name & ": " & ex.Message)
            End Try
            Application.DoEvents()
            Dim windows = Application.OpenForms.Cast(Of Form).Where(Function(f) Not before.Contains(f) AndAlso f.GetType().Name <> "MessageBoxForm").ToList
            For Each f In windows
                f.Close()
            Next
            Application.DoEvents()
            Return windows.Select(Function(f) f.GetType().Name).ToList
        Finally
            ProgramStart.LogOut()
        End Try
    End Function

    Private Function Click(ByVal item As ToolStripItem, Optional ByVal passLevel As String = Nothing) As List(Of String)
        Return Opened(Sub() item.PerformClick(), passLevel)
    End Function

    <Fact>
    Public Sub 판매_회계장부_항목이_화면을_연다()
        ' SUB회계장부 (Menu판매9_n): 1 총괄일계표 SOYO, 3 영업지점별원장 DEPART, 9 *전표일보 ILGEPYO, 10 SASIL.
        Assert.Equal({"SOYO"}, Click(menuWindow.Menu판매9_1))
        Assert.Equal({"DEPART"}, Click(menuWindow.Menu판매9_3))
        Assert.Equal({"ILGEPYO"}, Click(menuWindow.Menu판매9_9))
        Assert.Equal({"SASIL"}, Click(menuWindow.Menu판매9_10))
    End Sub

    <Fact>
    Public Sub 고객_항목이_사원과_단가관리_화면을_연다()
        ' MEMMENU: position 4 opens SAWON, position 8 (단가관리) frmDM.
        Assert.Equal({"SAWON"}, Click(menuWindow.Menu고객4))
        Assert.Equal({"frmDM"}, Click(menuWindow.Menu고객8))
    End Sub

    <Fact>
    Public Sub 재고_예금_항목이_어음화면을_연다()
        ' JAJEMENU position 7 opens XEM with its 26 (어음) layout.
        Assert.Equal({"XEM"}, Click(menuWindow.Menu재고7))
    End Sub

    <Fact>
    Public Sub 기타_영구메모_항목이_LOCAL을_연다()
        ' UTILMENU position 2 opens LOCAL while the a02로그인권한 setting is 0.
        Assert.Equal({"LOCAL"}, Click(menuWindow.Menu기타2))
    End Sub

    <Fact>
    Public Sub 권한없는_사용자의_메뉴는_화면을_열지_않고_알린다()
        ' Position 4 of MEMMENU sits at base 11 of 고객 in the permission string: a "0" there refuses.
        Dim level As String = New String("1"c, 13) & "0" & New String("1"c, 386)
        Dim seen As Integer = ProgramStart.Messages.Count
        Assert.Empty(Click(menuWindow.Menu고객4, level))
        Assert.Contains(ProgramStart.Messages.Skip(seen), Function(m) m.Contains("권한이 없습니다"))
    End Sub

    ''' <summary>
    ''' The F폼객체 screens that open from their menu command today (/work/tools/menu_sweep.txt) and also after one another in one run.
    ''' XVAT is not among them: its loading (F로딩초기화) asks the rights lookup with hidden menu codes, which ends the program.
    ''' </summary>
    Private Shared ReadOnly OpeningScreens() As String = {"ILGEPR", "GUR_GRP", "JEGOINQR", "BARCODE", "frm특별단가_대분류할인률", "XEM", "EMLIST", "XCARD",
        "CaptureScreen", "Ver", "PaperInput", "GURMULTI", "LOCAL", "SA_ITEM", "MISUBUL", "ItemBeltevex", "BelteVex6", "DEPART", "CHOGE",
        "ILGEPYO", "WOLGE", "WOLGEYY", "HABGE", "Jasan", "SASIL", "PAYROLL", "SAWON", "SERIAL", "frmDM", "SILSA", "IWOLJEGO", "SOYO", "GURMAN2", "GANPON",
        "XORDER", "ILMAGAM", "GURMOVE", "ITEMMOVE", "frm자료초기화", "frmEDI", "GANGIWOL", "ItemPriceBatchChange", "IWOL_DANGA", "ItemMerge",
        "PartChange", "frm단가처리법", "POST", "GitaSuper", "LogInPc", "Jun_History", "frmMisu"}

    <Fact>
    Public Sub 오늘_열리는_화면은_계속_열린다()
        Dim failed As New List(Of String)
        For Each name In OpeningScreens
            ProgramStart.Thrown.Clear()
            Dim windows As List(Of String) = Opened(Sub() menuGO.F폼실행(name, name))
            If Not windows.Any(Function(w) w.ToUpper = name.ToUpper) Then failed.Add(name & " " & String.Join("; ", ProgramStart.Thrown))
        Next
        Assert.Empty(failed)
    End Sub

End Class
