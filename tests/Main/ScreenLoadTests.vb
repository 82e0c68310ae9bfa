Imports System.Data.OleDb
Imports VelnoLia

''' <summary>
''' Menu screens that threw while loading (/work/tools/menu_sweep.txt, "opens, with exception"), opened the way the menu
''' opens them (menuGO.F폼실행, separate window, a logged-in user): each now loads without an exception and shows what
''' its Load sets up.
''' </summary>
Public Class ScreenLoadTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Function Open(ByVal name As String) As Form
        ProgramStart.LogIn()
        menuGO.F폼실행(name, name)
        Application.DoEvents()
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType().Name = name)
    End Function

    ''' <summary>
    ''' IWOLJEGO keeps its window and item-grid column widths under its layout setting: a column the user widened comes
    ''' back at that width when the screen opens again, the others at the 2 it gives an unstored width, and the grid
    ''' shows each column at the width the sheet holds.
    ''' </summary>
    <Fact>
    Public Sub IWOLJEGO_열폭을_저장하고_다시_열면_그_폭으로_보인다()
        Dim f As IWOLJEGO = CType(Open("IWOLJEGO"), IWOLJEGO)
        f.fpS.Columns(1).Width = 80
        Done(f)
        f = CType(Open("IWOLJEGO"), IWOLJEGO)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal(80.0F, f.fpS.Columns(1).Width)
            Assert.Equal(2.0F, f.fpS.Columns(0).Width)
            Dim grid = f.fp.Controls.OfType(Of DataGridView)().Single()
            Assert.Equal(f.fpS.Columns.Count, grid.Columns.Count)
            Assert.Equal({2, 80}, {grid.Columns(0).Width, grid.Columns(1).Width})
        Finally
            Done(f)
        End Try
    End Sub

    ''' <summary>BelteVex6 offers dates from the start year on and opens on the whole month of the program's clock.</summary>
    <Fact>
    Public Sub BelteVex6_이번달_전체로_열린다()
        Dim f As BelteVex6 = CType(Open("BelteVex6"), BelteVex6)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Dim first As New Date(config.x가상시계.Year, config.x가상시계.Month, 1)
            Assert.Equal(New Date(config.svSTARTYEAR, 1, 1), f.dt1.MinDate)
            Assert.Equal(first, f.dt1.Value)
            Assert.Equal(first.AddMonths(1).AddDays(-1), f.dt2.Value)
        Finally
            Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' BelteVex6 stores its options when it closes (a period letter Y/M/D, "A" for a checked 관리코드출력) and shows
    ''' them again when it opens: a monthly period with the management code ticked comes back monthly and ticked.
    ''' </summary>
    <Fact>
    Public Sub BelteVex6_고른_기간과_관리코드출력을_다시_열어도_보인다()
        Dim f As BelteVex6 = CType(Open("BelteVex6"), BelteVex6)
        Dim yearly As Boolean = f.rd연별.Checked, monthly As Boolean = f.rd월별.Checked, daily As Boolean = f.rd일별.Checked
        Dim code As Boolean = f.ck관리코드출력.Checked
        f.rd월별.Checked = True
        f.ck관리코드출력.Checked = True
        Done(f)
        f = CType(Open("BelteVex6"), BelteVex6)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.True(f.rd월별.Checked)
            Assert.True(f.ck관리코드출력.Checked)
        Finally
            f.rd연별.Checked = yearly : f.rd월별.Checked = monthly : f.rd일별.Checked = daily
            f.ck관리코드출력.Checked = code
            Done(f)
        End Try
    End Sub

    ''' <summary>SASIL's 금년 button spans the whole year of the program's clock, from 1 January to 31 December.</summary>
    <Fact>
    Public Sub SASIL_금년을_누르면_올해_전체가_된다()
        Dim f As SASIL = CType(Open("SASIL"), SASIL)
        Try
            f.bt금년.PerformClick()
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal(New Date(config.x가상시계.Year, 1, 1), f.dt1.Value)
            Assert.Equal(New Date(config.x가상시계.Year, 12, 31), f.dt2.Value)
        Finally
            Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' EMLIST stores its two options when it closes ("Y" for a checked box) and ticks them again when it opens: a
    ''' ticked 소계표시 comes back ticked.
    ''' </summary>
    <Fact>
    Public Sub EMLIST_소계표시를_켜고_닫으면_다시_열어도_켜져_있다()
        Dim f As EMLIST = CType(Open("EMLIST"), EMLIST)
        Dim subtotal As Boolean = f.ck소계표시.Checked
        f.ck소계표시.Checked = True
        Done(f)
        f = CType(Open("EMLIST"), EMLIST)
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.True(f.ck소계표시.Checked)
        Finally
            f.ck소계표시.Checked = subtotal
            Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' WOLGE and WOLGEYY list the expense accounts (BIARR) in their 관리비 box. BIARR's entries come from the account
    ''' names in 기장처리계정명칭 (Initial.GEJONG_READ); no code here writes that table (GEJONG_EDIT's SQL is hidden), so
    ''' the test puts in a name for each expense account (231-330, 611-700) and reloads them the way GEJONG_EDIT does.
    ''' </summary>
    Private Sub WithAccountNames(ByVal test As Action)
        Dim saved = CType(config.BIARR.Clone, String()), savedGur = CType(config.GURARR.Clone, String())
        Using conn As New OleDbConnection(ProgramStart.Database)
            conn.Open()
            Dim cmd As New OleDbCommand("INSERT INTO 기장처리계정명칭 (계정코드,계정명칭,계정인덱스) VALUES (?,?,?)", conn)
            For Each i In Enumerable.Range(231, 100).Concat(Enumerable.Range(611, 90))
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@c", CStr(i))
                cmd.Parameters.AddWithValue("@n", "경비" & i)
                cmd.Parameters.AddWithValue("@i", i)
                cmd.ExecuteNonQuery()
            Next
            ' GEJONG_READ takes the program's own connection type (the OleDb stand-in compiled into VelnoLia).
            Dim own As Object = Activator.CreateInstance(GetType(WOLGE).Assembly.GetType("System.Data.OleDb.OleDbConnection"), ProgramStart.Database)
            own.Open()
            config.xGEJONG = False
            Initial.GEJONG_READ(own)
            own.Close()
            Try
                test()
            Finally
                cmd.CommandText = "DELETE FROM 기장처리계정명칭"
                cmd.ExecuteNonQuery()
                Array.Copy(saved, config.BIARR, saved.Length)
                Array.Copy(savedGur, config.GURARR, savedGur.Length)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WOLGE와_WOLGEYY_관리비_목록에_경비계정을_보인다()
        WithAccountNames(Sub()
                             For Each name In {"WOLGE", "WOLGEYY"}
                                 Dim f As Form = Open(name)
                                 Try
                                     Assert.Empty(ProgramStart.Thrown)
                                     Dim box As ComboBox = CType(f.Controls.Find("cb관리비", True).Single, ComboBox)
                                     Assert.Equal(190, box.Items.Count)
                                     Assert.Equal("  1,경비231", box.Text)
                                     Assert.Equal("101,경비611", box.Items(100))
                                 Finally
                                     Done(f)
                                 End Try
                             Next
                         End Sub)
    End Sub

    ''' <summary>GitaSuper: column 0 of its settings grid is the "사용" check box; the IDs come from 스마트캐쉬_직원테이블, each once.</summary>
    <Fact>
    Public Sub 환경설정화면이_사용칸과_아이디목록을_보인다()
        For Each id In {"A01", "A01", "B02"}
            ProgramStart.Run(ProgramStart.Database, "INSERT INTO 스마트캐쉬_직원테이블 (아이디) VALUES (?)", id)
        Next
        Dim f As Form = Open("GitaSuper")
        Try
            Assert.Empty(ProgramStart.Thrown)
            Dim grid = DirectCast(f.Controls.Find("FpItem", True).Single, FarPoint.Win.Spread.FpSpread)
            Assert.Equal("사용", TryCast(grid.Sheets(0).Columns(0).CellType, FarPoint.Win.Spread.CellType.CheckBoxCellType)?.TextTrue)
            Dim ids = DirectCast(f.Controls.Find("cb아이디", True).Single, ComboBox)
            Assert.Equal({"A01", "B02"}, ids.Items.Cast(Of Object).Select(Function(i) CStr(i)))
            Assert.Equal("A01", ids.Text)
        Finally
            Done(f)
            ProgramStart.Run(ProgramStart.Database, "DELETE FROM 스마트캐쉬_직원테이블")
        End Try
        Assert.Empty(ProgramStart.Thrown)
    End Sub

    ''' <summary>Ver compares the server's version with the program's own (MainStart's VersionSet); here no host answers.</summary>
    <Fact>
    Public Sub 버전화면이_서버에_닿지_않으면_그렇게_알린다()
        Dim f As Form = Open("Ver")
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal("5.4.0(5", f.Controls.Find("lb현재버전", True).Single.Text)
            Assert.Equal("서버 접속이 되지 않았습니다.!!(0", f.Controls.Find("lb새버전", True).Single.Text)
        Finally
            Done(f)
        End Try
    End Sub

End Class
