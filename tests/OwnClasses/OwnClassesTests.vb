Imports VelnoLia

''' <summary>
''' The program's own classes that issue 6 wrote: the POS settings kept in SetInfo.ini through
''' clsModIni, the cipher of the stored keys, the number texts of slips and receipts, the numeric
''' text box and the windowless sheet of the web services.
''' </summary>
Public Class OwnClassesTests

    ''' <summary>
    ''' clsSetInfo is made the way _____.6 makes modCommon.SetInfo; what one object writes, a new
    ''' one reads back from the INI file.
    ''' </summary>
    <Fact>
    Public Sub SetInfo_설정이_INI에_남아_새_객체가_읽는다()
        Dim ini As String = System.IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        If System.IO.File.Exists(ini) Then System.IO.File.Delete(ini)
        Try
            Dim s As New clsSetInfo
            s.SaveId = True
            s.ID = "kim"
            s.EmailFrom = "a@b.c"
            Dim t As New clsSetInfo
            Assert.True(t.SaveId)
            Assert.Equal("kim", t.ID)
            Assert.Equal("a@b.c", t.EmailFrom)
            t.SaveId = False
            Assert.False(New clsSetInfo().SaveId)
        Finally
            If System.IO.File.Exists(ini) Then System.IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' A key is looked up in its own section only, a rewrite replaces the line, and a missing key
    ''' reads as "".
    ''' </summary>
    <Fact>
    Public Sub ModIni_키는_자기_섹션에서만_읽고_다시쓰면_바뀐다()
        Dim path As String = System.IO.Path.GetTempFileName()
        Try
            Dim ini As New clsModIni(path)
            ini.WriteString("A", "k", "1")
            ini.WriteString("B", "k", "2")
            ini.WriteString("A", "k", "3")
            ini.WriteString("A", "j", "4")
            Assert.Equal("3", ini.ReadString("A", "k"))
            Assert.Equal("2", ini.ReadString("B", "k"))
            Assert.Equal("4", ini.ReadString("A", "j"))
            Assert.Equal("", ini.ReadString("B", "j"))
            Assert.Equal(1, System.IO.File.ReadAllLines(path).Count(Function(l) l = "k=3"))
        Finally
            System.IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub Crypto_암호문은_원문과_다르고_풀면_원문이다()
        Dim c As New ClsCrypto
        Dim plain As String = "DB비밀번호 pass-1234"
        Dim secret As String = c.Encrypt(plain)
        Assert.NotEqual(plain, secret)
        Assert.Equal(plain, New ClsCrypto().Decrypt(secret))
    End Sub

    <Fact>
    Public Sub NumStr_천단위_쉼표와_빈칸()
        Assert.Equal("1,234,567", modCommon.NumStr(1234567D))
        Assert.Equal("-1,500", modCommon.NumStr("-1500"))
        Assert.Equal("0", modCommon.NumStr(DBNull.Value))
        Assert.Equal("", modCommon.NumStrBlank(0))
        Assert.Equal("12,000", modCommon.NumStrBlank(12000))
    End Sub

    Private Class KeyBox
        Inherits ucTextBoxE
        Public Function Press(ByVal c As Char) As Boolean
            Dim e As New KeyPressEventArgs(c)
            OnKeyPress(e)
            Return Not e.Handled
        End Function
    End Class

    ''' <summary>
    ''' fmCalcCash's count boxes take digits, a minus sign and backspace, and no letters.
    ''' </summary>
    <Fact>
    Public Sub TextBoxE_숫자전용이면_글자를_막는다()
        Using b As New KeyBox
            b.NumericOnly = True
            Assert.True(b.Press("7"c))
            Assert.True(b.Press("-"c))
            Assert.True(b.Press(ChrW(8)))
            Assert.False(b.Press("a"c))
            b.NumericOnly = False
            Assert.True(b.Press("a"c))
        End Using
    End Sub

    ''' <summary>
    ''' The web services grow the sheet row by row (RowCount += 1) and find columns by name.
    ''' </summary>
    <Fact>
    Public Sub Cfps_행을_늘려_이름으로_찾은_칸에_쓴다()
        Dim s As New Cfps(New String(,) {{"일자", ""}, {"품목", "Item"}})
        s.RowCount += 1
        s.Cells(s.RowCount - 1, s.Pos("품목")).Text = "연필"
        s.RowCount += 1
        s.Cells(1, s.Pos("일자")).Value = 20240101
        Assert.Equal(2, s.Table.Rows.Count)
        Assert.Equal("연필", s.Cells(0, 1).Text)
        Assert.Equal("", s.Cells(1, 1).Text)
        Assert.Equal("20240101", s.Cells(1, 0).Text)
        Assert.Equal(-1, s.Pos("없는칸"))
        s.RowCount = 1
        Assert.Equal("연필", s.Table.Rows(0)(1))
        Assert.Equal(1, s.RowCount)
    End Sub

End Class
