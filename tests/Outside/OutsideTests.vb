' Each test gets its own temporary folder: the constructor makes it with a "src" subfolder and
' Dispose deletes it. Src puts input files there, ZipSource zips them into velnolia.zip in the
' same folder, and Restore unpacks an archive into "out". Both zip helpers set ActionDZ last,
' because setting it runs the action with the properties already set, so callers read ErrorCode
' right after the helper returns.
Imports System.IO
Imports dznet
Imports System.Net.Json
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' The rules the backup, barcode, JSON and Excel jobs rest on, through the outside libraries the
''' program calls (stubs/Outside): what is zipped comes back byte for byte, a drawn barcode reads
''' back, JSON text survives a parse and write, and a workbook written opens again with its cells.
''' </summary>
Public Class OutsideTests
    Implements IDisposable

    Private ReadOnly _dir As String

    Public Sub New()
        ' The "N" format writes the Guid as 32 hex digits with no hyphens, so every instance, and
        ' so every test, works in a folder of its own.
        _dir = Path.Combine(Path.GetTempPath(), "outside_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(_dir, "src"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes the zip, the "out" folder and every file the test
        ' wrote.
        Directory.Delete(_dir, True)
    End Sub

    Private Function Src(name As String, bytes As Byte()) As String
        Dim p As String = Path.Combine(_dir, "src", name)
        File.WriteAllBytes(p, bytes)
        Return p
    End Function

    ''' <summary>Zip as Backup does (patterns sharing one folder, names only, a password), restore as DB복구 does.</summary>
    Private Function ZipSource(password As String) As CDZipNET
        Dim zip As New CDZipNET
        zip.ZIPFile = Path.Combine(_dir, "velnolia.zip")
        ' Only the first pattern carries the folder; the second shares it, which is how Backup
        ' lists its patterns, so "*.dr" files in src are zipped too.
        zip.ItemList = Path.Combine(_dir, "src") & Path.DirectorySeparatorChar & "*.vd;*.dr"
        zip.NoDirectoryNamesFlag = True
        ' An empty password leaves the archive unencrypted; in VB a Nothing string also compares
        ' equal to "".
        If password <> "" Then
            zip.EncryptFlag = True
            zip.EncryptCode = password
        End If
        zip.ActionDZ = CDZipNET.DZACTION.dza_ZipFiles
        Return zip
    End Function

    Private Function Restore(zipFile As String, password As String) As CDUnZipNET
        Dim u As New CDUnZipNET
        u.ZIPFile = zipFile
        ' "*" takes every entry in the archive, and all restores in one test write into the same
        ' "out" folder.
        u.Filespec = "*"
        u.Destination = Path.Combine(_dir, "out")
        u.AllQuiet = True
        If password <> "" Then
            u.DecryptFlag = True
            u.DecryptCode = password
        End If
        u.ActionDZ = CDUnZipNET.DUZACTION.duzExtract
        Return u
    End Function

    <Fact>
    Public Sub Zip_RestoresTheSameBytes_AndOnlyTheNamedPatterns()
        ' (i * 7) Mod 251 stays within 0 to 250, so CByte never overflows; for example i = 40
        ' gives 280 Mod 251 = 29.
        Dim data As Byte() = Enumerable.Range(0, 70000).Select(Function(i) CByte((i * 7) Mod 251)).ToArray()
        Src("stock.vd", data)
        Src("점포.dr", Text.Encoding.UTF8.GetBytes("한글 자료"))
        Src("skip.txt", {1, 2, 3})

        Dim zip As CDZipNET = ZipSource("")
        Assert.Equal(CDZipNET.ZIPRESPONSE.zr_ok, zip.ErrorCode)
        Dim unzip As CDUnZipNET = Restore(zip.ZIPFile, "")

        Assert.Equal(CDUnZipNET.UNZIPRESPONSE.uzrOK, unzip.ErrorCode)
        Assert.Equal(data, File.ReadAllBytes(Path.Combine(_dir, "out", "stock.vd")))
        Assert.Equal("한글 자료", File.ReadAllText(Path.Combine(_dir, "out", "점포.dr")))
        ' skip.txt matches neither "*.vd" nor "*.dr", so it must not be in the archive.
        Assert.False(File.Exists(Path.Combine(_dir, "out", "skip.txt")))
    End Sub

    <Fact>
    Public Sub Zip_WithPassword_NeedsThePasswordToRestore()
        Src("a.vd", {9, 8, 7})
        Dim zip As CDZipNET = ZipSource("secret")

        ' A missing password and a wrong one must both fail before the right one succeeds, and
        ' only then are the extracted bytes compared.
        Assert.NotEqual(CDUnZipNET.UNZIPRESPONSE.uzrOK, Restore(zip.ZIPFile, "").ErrorCode)
        Assert.NotEqual(CDUnZipNET.UNZIPRESPONSE.uzrOK, Restore(zip.ZIPFile, "wrong").ErrorCode)
        Assert.Equal(CDUnZipNET.UNZIPRESPONSE.uzrOK, Restore(zip.ZIPFile, "secret").ErrorCode)
        Assert.Equal(New Byte() {9, 8, 7}, File.ReadAllBytes(Path.Combine(_dir, "out", "a.vd")))
    End Sub

    <Fact>
    Public Sub Zip_InfoAndUnzipString_ListTheEntries_AndNothingToZipIsAnError()
        Src("a.vd", {1})
        Src("b.dr", {2, 2})
        Dim unzip As New CDUnZipNET
        unzip.ZIPFile = ZipSource("").ZIPFile
        ' duz_Info reads the entry count into ReturnCount; then, for each index, UnZIPIndex must
        ' be set before duz_UnzipString fills zi_FileName and zi_oSize.
        unzip.ActionDZ = CDUnZipNET.DUZACTION.duz_Info
        Dim names As New List(Of String)
        For i As Integer = 0 To unzip.ReturnCount - 1
            unzip.UnZIPIndex = i
            unzip.ActionDZ = CDUnZipNET.DUZACTION.duz_UnzipString
            names.Add(unzip.zi_FileName & ":" & unzip.zi_oSize)
        Next
        ' The names are sorted because the entry order is not checked; zi_oSize is the unpacked
        ' size, 1 and 2 bytes here.
        Assert.Equal({"a.vd:1", "b.dr:2"}, names.OrderBy(Function(n) n).ToArray())

        Dim empty As New CDZipNET
        empty.ZIPFile = Path.Combine(_dir, "none.zip")
        empty.ItemList = Path.Combine(_dir, "src", "*.nothing")
        ' A pattern that matches no file must give an error code and leave no archive behind.
        empty.ActionDZ = CDZipNET.DZACTION.DZA_ADD
        Assert.NotEqual(CDZipNET.ZIPRESPONSE.DZR_OK, empty.ErrorCode)
        Assert.False(File.Exists(empty.ZIPFile))
    End Sub

    <Fact>
    Public Sub Barcode_Code128_DrawsAnImageThatReadsBack()
        Dim b As New BarcodeLib.Barcode
        b.IncludeLabel = True
        Dim img As Image = b.Encode(BarcodeLib.TYPE.CODE128, "8801234567893")
        Dim result As ZXing.Result = New ZXing.BarcodeReader().Decode(CType(img, Bitmap))

        Assert.NotNull(result)
        Assert.Equal(ZXing.BarcodeFormat.CODE_128, result.BarcodeFormat)
        Assert.Equal("8801234567893", result.Text)
        ' EncodedValue is the bar pattern as 0s and 1s, and it must start and end with a bar.
        Assert.Matches("^1[01]+1$", b.EncodedValue)
    End Sub

    <Fact>
    Public Sub Barcode_Ean13_RejectsTextItCannotHold()
        Dim b As New BarcodeLib.Barcode
        ' EAN-13 holds digits only, so letters must throw, while a 13-digit code reads back
        ' unchanged.
        Assert.ThrowsAny(Of Exception)(Function() b.Encode(BarcodeLib.TYPE.EAN13, "ABC"))
        Assert.Equal("8801234567893", New ZXing.BarcodeReader().Decode(CType(b.Encode(BarcodeLib.TYPE.EAN13, "8801234567893"), Bitmap)).Text)
    End Sub

    <Fact>
    Public Sub Json_ParseThenWrite_KeepsNamesValuesAndOrder()
        Dim text As String = "{""code"":""911"",""data"":[""1.1.1.40"",""2.2.2.40""],""n"":12.5,""ok"":true,""none"":null,""subScript"":{""test1"":""가나""}}"
        Dim root As JsonObjectCollection = New JsonTextParser().Parse(text)

        Assert.Equal("911", CType(root("code"), JsonStringValue).Value)
        Assert.Equal(2, CType(root("data"), JsonArrayCollection).Count)
        Assert.Equal("2.2.2.40", CType(CType(root("data"), JsonArrayCollection)(1), JsonStringValue).Value)
        ' The names come back in the order they appear in the text, not sorted.
        Assert.Equal({"code", "data", "n", "ok", "none", "subScript"}, root.Select(Function(o) o.Name).ToArray())
        ' Writing back gives the exact input: no spaces are added, and the null and true values
        ' are kept.
        Assert.Equal(text, root.ToString())
    End Sub

    <Fact>
    Public Sub Json_BuiltCollections_WriteNestedText_AndBadTextThrows()
        Dim o As New JsonObjectCollection
        ' The embedded quote must be written escaped as \".
        o.Add(New JsonStringValue("code", "9""1"))
        Dim arr As New JsonArrayCollection("data")
        ' An array element is given Nothing as its name and is written as a bare value.
        arr.Add(New JsonStringValue(Nothing, "x"))
        o.Add(arr)
        Dim subs As New JsonObjectCollection
        subs.Add(New JsonStringValue("t1", "v1"))
        o.Add(New JsonObjectCollection("subScript", subs))

        Assert.Equal("{""code"":""9\""1"",""data"":[""x""],""subScript"":{""t1"":""v1""}}", o.ToString())
        ' Text that ends in the middle of a value must throw rather than return a partial object.
        Assert.ThrowsAny(Of Exception)(Function() New JsonTextParser().Parse("{""a"":"))
    End Sub

    <Fact>
    Public Sub Excel_WorkbookSavedAsXls_OpensAgainWithTheSameCells()
        Dim file As String = Path.Combine(_dir, "택배.xls")
        Dim rows(,) As Object = {{"00123", "홍길동", 3}, {"04567", "김", 12.5}}
        Dim app As New Excel.ApplicationClass
        Dim book As Excel.Workbook = app.Workbooks.Add
        Dim sheet As Excel.Worksheet = app.Worksheets.Add()
        sheet.Name = "데이타"
        ' Column A is set to text format before the values go in, so "00123" keeps its leading
        ' zeros instead of becoming 123.
        sheet.Range("A1", "A2").NumberFormat = "@"
        sheet.Range("A1", "C2").Value = rows
        sheet.Cells.EntireColumn.AutoFit()
        sheet.SaveAs(file)
        app.Quit()

        Dim again As New Excel.Application
        Dim opened As Excel.Workbook = again.Workbooks.Open(file)
        ' Value returns a 1-based two-dimensional array, and numbers come back as Double, so 3 is
        ' read as 3.0.
        Dim read As Object(,) = opened.Worksheets("데이타").Range("A1", "C2").Value
        Assert.Equal("00123", read(1, 1))
        Assert.Equal("홍길동", read(1, 2))
        Assert.Equal(3.0, read(1, 3))
        Assert.Equal("04567", read(2, 1))
        Assert.Equal(12.5, read(2, 3))
        ' The test expects two sheets: the one Workbooks.Add made and the "데이타" sheet added to it.
        Assert.Equal(2, opened.Worksheets.Count)
        opened.Close()
    End Sub

    <Fact>
    Public Sub CreateObject_FindsTheStandInsByProgIdAndFullName()
        ' CreateObject finds each class by its ProgID, as late-bound program code calls it.
        Assert.IsType(Of Excel.Application)(CreateObject("Excel.Application"))
        Assert.IsType(Of WScript.Network)(CreateObject("WScript.Network"))
    End Sub

End Class
