Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Security.Cryptography
Imports System.Math
Imports System.Web

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService
    Dim bBig5 As Boolean
    Dim bGB As Boolean
    Dim bPass As Boolean
    Dim MyFont As Font
    Dim MyRowHeight As Single

    Dim MyProduct As Collection

    Dim MyFormTop As Single
    Dim MyFormLeft As Single
    Dim MyFormRight As Single
    Dim MyEnglishLen As Single
    Dim MyPageLen As Integer
    Dim MyFp11 As Cfps
    Dim FormLOGOL As Integer
    Dim bNCKD As Boolean

    ''' <summary>
    ''' Fills MyProduct from spreadsheet row iPos of MyFp11, then hands the graphics context to
    ''' MadeMainForm; MyFont and MyFp11 must be set before the call.
    ''' </summary>
    Private Sub MadeForm(ByVal iPos As Integer, ByRef Bmp As Bitmap, ByVal sLogo As String)
        ' The bitmap is set to 150 dpi so the fixed page units below map onto print-scale pixels.
        Bmp.SetResolution(150, 150)
        Dim g As Graphics = Graphics.FromImage(Bmp)
        ' Together with the 0.01 page scale, every coordinate is in hundredths of an inch, so 100
        ' units equals 150 pixels.
        g.PageUnit = GraphicsUnit.Inch
        g.PageScale = 0.01

        MyFormTop = mm2Value(8)
        MyFormLeft = mm2Value(20)

        MyFormRight = mm2Value(143)

        ' GetHeight(g) gives the line spacing in the current page units, hundredths of an inch.
        MyRowHeight = MyFont.GetHeight(g)
        MyEnglishLen = mm2Value(3.7 * 1.12)
        MyPageLen = 15

        Dim iLogoTop As Single = 5
        ' Without a logo file, no image is drawn and nothing else changes.
        If File.Exists(sLogo.ToUpper) Then
            Dim bm As New Bitmap(sLogo)
            bm.SetResolution(150, 150)
            ' The logo shares the 150 dpi resolution, so it draws at its physical size, 5
            ' hundredths of an inch below mm2Value(26).
            g.DrawImage(bm, mm2Value(74), mm2Value(26) + iLogoTop)
            bm.Dispose()
        End If


        ' A new keyed Collection on each call; adding a key twice would throw.
        MyProduct = New Collection
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("中藥名西文1")).Text, "中藥名西文1")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("中藥名拉丁1")).Text, "中藥名拉丁1")

        '中藥名西文2,中藥名拉丁2,and 生藥名

        '接著1.基原 至 5.成分如下所示
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("名西文2")).Text, "名西文2")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("名拉丁2")).Text, "名拉丁2")

        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("基原")).Text, "基原")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("採集方法")).Text, "採集方法")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("生長習性")).Text, "生長習性")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("地理分布")).Text, "地理分布")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("機效")).Text, "機效")
        If bNCKD Then
            MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("TCKDSCIENTIFIC")).Text, "刊載內容")
            MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("TCKDSCIENTIFICContent")).Text, "刊載內容改變")
        Else
            ' The key is still added as blank text.
            MyProduct.Add("", "刊載內容")
            MyProduct.Add("", "刊載內容改變")
        End If
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("成分")).Text, "成分")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("作用與用途")).Text, "作用與用途")
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("使用注意事項")).Text, "使用注意事項")

        '6.中藥唐人名 和7有關
        MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("中藥中文名稱1")).Text, "中藥中文名稱1")

        ' The flags are checked in order, so bBig5 wins over bGB. Only the bGB branch uses the key
        ' "7中藥簡體"; every other branch stores "7中藥繁體".
        If bBig5 Then
            MyProduct.Add("繁體", "7中藥繁體")
        ElseIf bGB Then
            MyProduct.Add("簡體", "7中藥簡體")
        ElseIf bPass Then
            MyProduct.Add("", "7中藥繁體")
        Else
            MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("繁簡")).Text, "7中藥繁體")
        End If
        '藥品成分含量
        If FormLOGOL <> 1 Then
            MyProduct.Add(MyFp11.Cells(iPos, MyFp11.Pos("藥品成分含量")).Text, "藥品成分含量")
        Else
            ' When FormLOGOL is 1, the content field is kept blank.
            MyProduct.Add("", "藥品成分含量")
        End If


        MadeMainForm(g, iPos)

        ' Only the Graphics object is disposed here; the caller still owns Bmp.
        g.Dispose()
    End Sub
End Class
