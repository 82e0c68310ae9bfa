''' <summary>
''' Prints, previews or issues as an electronic invoice the single tax invoice held in the first row
''' of dt. Each of the three paths fills a POSprint with that row's date, voucher number and Gase
''' value and calls F세금계산서인쇄; they differ only in the is미리보기 and is전자계산서 flags. Separately,
''' MakePrintImage builds _frmPrtImg on a 300-dpi blank bitmap by placing one or two invoice copies
''' from Local_MakeBackImage. Local_MakeBackImage loads a keyed Collection from company settings and
''' the row, and the MakeText helpers read it back by key. All drawing uses hundredths of an inch,
''' with positions written in millimetres and converted by JoInToNumber. The _PDoc events create the
''' shared fonts, print _frmPrtImg as one page, then dispose the fonts.
''' </summary>
Public Class fmAskPrtVat
    Inherits VelnoLia.fmAskPrt

    ''' <summary>
    ''' The four font fields are shared by Local_MakeBackImage and the MakeText helpers. They are
    ''' created both there and in pd_BeginPrint and disposed at the end of each, so they are valid
    ''' only between those points. Sizes are in GraphicsUnit.World, which under the inch/0.01 page
    ''' setup means hundredths of an inch, so size 12 is 0.12 inch.
    ''' </summary>
    Private vatFont보통 As Font
    Private vatFont보통Bold As Font
    Private vatFont세목 As Font
    Private vatFont세목Bold As Font
    ''' <summary>
    ''' Line height of vatFont보통, measured on the image Graphics in Local_MakeBackImage and used as
    ''' the bank-number box height.
    ''' </summary>
    Private vatHeight As Single
    ''' <summary>
    ''' Brush passed to every MakeCenter, MakeLeft and MakeRight call for the text colour.
    ''' </summary>
    Private vatbrush As Brush = Brushes.Black
    ''' <summary>
    ''' Pen used by MakeLSt for rectangle outlines.
    ''' </summary>
    Private vatPen As Pen
    Private BGInvi, BgSupply, bdAns As Bitmap
    Private vatmargin As Single
    Private colData As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Set to JoInToNumber(4.14), about 16.3 hundredths of an inch; it is the row pitch used by the
    ''' two-argument JoInToNumber.
    ''' </summary>
    Private OneLineHeight As Single
    ''' <summary>
    ''' Extra offset added by the two-argument JoInToNumber.
    ''' </summary>
    Private OneLineWidth As Single
    Private vatRows As Integer  '. 만들어진 레코드수
    Private vatrowCount As Integer   '. 1 페이지에 인쇄할수


    Private sr As System.IO.StreamReader
    Private gf As Graphics
    Private tmpText As String

    ''' <summary>
    ''' Finished page image. MakePrintImage builds it and pd_PrintPage draws it, so MakePrintImage
    ''' must run before _PDoc prints.
    ''' </summary>
    Private _frmPrtImg As Bitmap

    ''' <summary>
    ''' Selects which single invoice copy Local_MakeBackImage draws.
    ''' </summary>
    Enum eKindOfBgImage As Byte
        공급자용 = 0
        공급받는자용 = 1
    End Enum
    ''' <summary>
    ''' 모두 makes MakePrintImage stack both copies on one page.
    ''' </summary>
    Enum eKindOfMakeImage As Byte
        공급자용 = 0
        공급받는자용 = 1
        모두 = 2
    End Enum

#Region "Printing"

    ''' <summary>
    ''' Its handlers run in PrintDocument order for each job: pd_BeginPrint, then pd_PrintPage, then
    ''' pd_EndPrint.
    ''' </summary>
    WithEvents _PDoc As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Source data. Every reader uses only Rows(0), so dt must hold at least one row with all the
    ''' columns those methods index.
    ''' </summary>
    Private dt As DataTable

    ''' <summary>
    ''' pDT is the invoice to print (Rows(0) is read).
    ''' </summary>
    Public Sub New(ByVal pDT As DataTable)
        InitializeComponent()
        dt = pDT
    End Sub
    ''' <summary>
    ''' Number of rows in dt; reading it needs dt to be set.
    ''' </summary>
    Private ReadOnly Property RCount() As Integer
        Get
            Return dt.Rows.Count
        End Get
    End Property

    ''' <summary>
    ''' Resets the dialog to its plain print state. The email button is shown, the blank-form
    ''' checkbox is hidden and cleared, the wait panel is hidden and the prompt text is set.
    ''' </summary>
    Private Sub btprint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btEmail.Visible = True
        cbprtBlank.Visible = False
        cbprtBlank.Checked = False
        pnWait.Visible = False
        Me.pnMsg.TitleText = "출력하시겠습니까.?"
    End Sub

    ''' <summary>
    ''' Sends the invoice in dt.Rows(0) to POSprint. Date and voucher number are passed as strings
    ''' and Gase as an integer (NullToNum, then CInt). With both flags False, F세금계산서인쇄 runs as a
    ''' plain print. Setting DialogResult to OK closes the dialog when it was shown modally.
    ''' </summary>
    Public Overrides Sub PrintKey()
        Dim pos As New POSprint
        pos.mDate = NullToStr(dt.Rows(0)("Date"))
        pos.mJunNo = NullToStr(dt.Rows(0)("JunNo"))
        pos.GASE = CInt(NullToNum(dt.Rows(0)("Gase")))
        pos.is미리보기 = False
        pos.is전자계산서 = False
        pos.F세금계산서인쇄()
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Same as PrintKey except that is전자계산서 is True. Like the other two paths, it reads dt.Rows(0),
    ''' so an empty dt raises an error before POSprint is called.
    ''' </summary>
    Private Sub btEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btEmail.Click
        Dim pos As New POSprint
        pos.mDate = NullToStr(dt.Rows(0)("Date"))
        pos.mJunNo = NullToStr(dt.Rows(0)("JunNo"))
        pos.GASE = CInt(NullToNum(dt.Rows(0)("Gase")))
        pos.is미리보기 = False
        pos.is전자계산서 = True
        pos.F세금계산서인쇄()
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Preview variant, with is미리보기 True and is전자계산서 False. The form still returns OK once F세금계산서인쇄
    ''' returns.
    ''' </summary>
    Public Overrides Sub Previewkey()
        Dim pos As New POSprint
        pos.mDate = NullToStr(dt.Rows(0)("Date"))
        pos.mJunNo = NullToStr(dt.Rows(0)("JunNo"))
        pos.GASE = CInt(NullToNum(dt.Rows(0)("Gase")))
        pos.is미리보기 = True
        pos.is전자계산서 = False
        pos.F세금계산서인쇄()
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Row-based position: Value plus (ja - 1) row pitches plus OneLineWidth. With OneLineHeight
    ''' 16.3 and OneLineWidth 0, ja = 3 and Value = 10 give 10 + 2 × 16.3 = 42.6. The result is
    ''' returned as Object, so callers get late-bound arithmetic.
    ''' </summary>
    Private Function JoInToNumber(ByVal ja As Integer, ByVal Value As Single) As Object
        Return Value + (ja - 1) * OneLineHeight + OneLineWidth
    End Function
    ''' <summary>
    ''' The single Integer argument binds to the one-parameter JoInToNumber (millimetres to
    ''' hundredths of an inch), not to the row overload. So ja = 10 and Value = 5 give 5 + 39.37 =
    ''' 44.37.
    ''' </summary>
    Private Function JoInToNumber81(ByVal ja As Integer, ByVal Value As Single) As Object
        Return Value + JoInToNumber(ja)
    End Function

    ''' <summary>
    ''' Fixes a string to Length bytes as counted by StrLengthB (UTF-8). Longer text is cut by
    ''' StrMidB and shorter text is padded with spaces. "AB" at 5 gives "AB" plus three spaces; a
    ''' Hangul syllable counts 3 bytes, so "가" at 4 gives "가" plus one space.
    ''' </summary>
    Private Function GetString(ByVal bf As String, ByVal Length As Integer) As String
        Dim bfLength As Integer = StrLengthB(bf)
        If bfLength > Length Then
            Return StrMidB(bf, 0, Length)
        Else
            Return bf & SPACE(Length - bfLength)
        End If
    End Function
#Region "StrLengthB"
    ''' <summary>
    ''' Returns part of str chosen by a byte offset (Start) and a byte count, not by character
    ''' index. Any failure shows the exception in a message box and yields "" instead of throwing.
    ''' </summary>
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        Try
            ' A length of 0 means "to the end", StrLengthB - Start. For "AB" at Start 0 that
            ' is 2, the whole UTF-8 byte count.
            length = IIf(length = 0, StrLengthB(str) - Start, length)

            Dim strByte() As Byte = System.Text.Encoding.GetEncoding("UTF-8").GetBytes(str)

            If strByte.Length < length Then
                length = StrLengthB(str)
            End If

            Dim temp As String = ""
            temp = System.Text.Encoding.GetEncoding("UTF-8").GetString(strByte, Start, length)

            ' If the decoded piece does not occur in str, its last character is swapped for one
            ' space, so the result keeps its character count.
            If Not str.Contains(temp) Then
                temp = temp.Substring(0, temp.Length - 1) & SPACE(1)
            End If

            Return temp

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Counts UTF-8 bytes: ASCII letters count 1 and Hangul syllables 3. A Nothing argument makes
    ''' GetByteCount throw, which is caught and returned as 0.
    ''' </summary>
    Public Function StrLengthB(ByVal str As String) As Integer
        Try
            Return System.Text.Encoding.GetEncoding("UTF-8").GetByteCount(str)
        Catch ex As Exception
            Return 0
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Builds _frmPrtImg, the page image pd_PrintPage sends to the printer. A copy of the blank300
    ''' resource is set to 300 dpi and drawn in hundredths of an inch, so one unit is 3 pixels. Each
    ''' invoice copy is placed 20 mm (78.74 units) from the left.
    ''' </summary>
    Private Sub MakePrintImage(ByVal kindOfMakeImage As eKindOfMakeImage)
        Dim MarginLeft, MarginToP, kwan, Blank, Height As Single
        OneLineHeight = JoInToNumber(4.14)
        vatRows = 15
        Dim Y = 1.0F
        Dim nextSTx = 0.0F
        Dim ii As Integer
        Dim bdAns As Bitmap = Nothing
        Dim mafont As Font

        MarginLeft = JoInToNumber(20)
        ' Blank is 1 mm (3.94 units) and kwan is 126 mm (496.06 units), the vertical step between
        ' the two copies.
        Blank = JoInToNumber(1)
        kwan = JoInToNumber(126)
        If _frmPrtImg IsNot Nothing Then _frmPrtImg.Dispose()
        _frmPrtImg = New Bitmap(My.Resources.blank300)
        ' Setting 300 dpi before creating the Graphics makes the inch page unit map to 300 pixels
        ' per inch, whatever resolution the resource stores.
        _frmPrtImg.SetResolution(300, 300)

        Dim g = Graphics.FromImage(_frmPrtImg)

        g.PageUnit = GraphicsUnit.Inch
        g.PageScale = 0.01
        g.TranslateTransform(0.0F, 0.0F)

        ' The buyer copy alone sits at y = Blank and the supplier copy alone at y = 1 unit. 모두
        ' draws the buyer copy at the top and the supplier copy at Blank + kwan, about 500 units
        ' or 5 inches down.
        Select Case kindOfMakeImage
            Case eKindOfMakeImage.공급받는자용 'BgImage
                Using bm = Local_MakeBackImage(eKindOfBgImage.공급받는자용)
                    g.DrawImage(bm, MarginLeft, Blank)
                End Using
            Case eKindOfMakeImage.공급자용
                Using bm = Local_MakeBackImage(eKindOfBgImage.공급자용)
                    g.DrawImage(bm, MarginLeft, Y)
                End Using
            Case Else
                Using bm = Local_MakeBackImage(eKindOfBgImage.공급받는자용)
                    g.DrawImage(bm, MarginLeft, Blank)
                End Using
                Y = Blank + kwan ' 공급받는자
                Using bm = Local_MakeBackImage(eKindOfBgImage.공급자용)
                    g.DrawImage(bm, MarginLeft, Y)
                End Using
        End Select
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Draws one invoice copy. It creates the shared fonts, sets imgbmp to 300 dpi in hundredths of
    ''' an inch and may stamp the seal image. It then loads a keyed Collection from SetInfo and
    ''' dt.Rows(0) and passes it to the MakeText helpers, which read values by the same keys. The
    ''' fonts are disposed before returning.
    ''' </summary>
    Private Function Local_MakeBackImage(ByVal BgImage As eKindOfBgImage) As Bitmap
        Dim pdtl, plt, line2, pup, kwan, Y1, X1, Hnext, fontH, skip As Single
        Dim ii As Integer
        Dim imgbmp As Bitmap = Nothing
        OneLineHeight = JoInToNumber(4.14)
        Dim X = 0.0F
        Y1 = 0.0F
        X1 = 0.0F
        line2 = 0.0F
        Hnext = 0
        fontH = 0.0F
        skip = 1
        Dim g1 As Graphics
        Dim DrInfo As System.Data.DataRow

        ' Layout origin: pdtl is 15 mm (59.06 units) from the left and plt is 22 mm (86.61 units)
        ' from the top. Every block below is an offset from these.
        pdtl = JoInToNumber(15)
        plt = JoInToNumber(22)

        vatFont보통 = New Font("Arial", 12, GraphicsUnit.World)
        vatFont보통Bold = New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.World)
        vatFont세목 = New Font("Arial", 10, GraphicsUnit.World)
        vatFont세목Bold = New Font("Arial", 18, GraphicsUnit.World)

        DrInfo = dt.Rows(0)

        Select Case BgImage
            Case eKindOfBgImage.공급자용

        End Select


        imgbmp.SetResolution(300, 300)
        g1 = Graphics.FromImage(imgbmp)
        g1.PageUnit = GraphicsUnit.Inch
        g1.PageScale = 0.01
        g1.TranslateTransform(0.0F, 0.0F)

        ' The seal picture is drawn only when the file named by F도장파일 exists; upper-casing the
        ' path does not matter on Windows' case-insensitive file system. It is placed 86 mm across
        ' and 25 mm down, which is 338.6 and 98.4 units.
        If System.IO.File.Exists(F도장파일.ToUpper()) Then
            Dim bmp As New Bitmap(F도장파일)
            bmp.SetResolution(300, 300)
            g1.DrawImage(bmp, JoInToNumber(86), JoInToNumber(25))
            bmp.Dispose()
        End If

        ' Measured once on g1 and reused as the bank line's box height.
        vatHeight = vatFont보통.GetHeight(g1)
        Dim bankname As String = ""
        Dim col As Microsoft.VisualBasic.Collection
        col = New Microsoft.VisualBasic.Collection

        ' Collection keys must be unique, since adding a key twice raises an error. Each label
        ' that MakeText2 to MakeText6 look up is therefore added exactly once.
        col.Add(SetInfo.CompNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042766))
        col.Add(SetInfo.Company, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042780))
        col.Add(SetInfo.CompMan, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042790))
        col.Add(SetInfo.CompJuso, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042800))
        col.Add(SetInfo.CompUp, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042810))
        col.Add(SetInfo.CompJong, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042820))
        col.Add(DrInfo("Name"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042844))
        col.Add(DrInfo("BizNo"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042866))
        col.Add(DrInfo("Son"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042888))
        col.Add(DrInfo("Address1"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042906))
        col.Add(DrInfo("SanghoName"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042924))
        col.Add(DrInfo("SangDae"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042942))

        ' Subtracts the digit count of PrtCount from 11. PrtCount 5 has one digit, giving 10;
        ' PrtCount 123 gives 8.
        Dim nowCount As Integer = 11 - CInt(DrInfo("PrtCount")).ToString.Trim.Length
        ' The Date text must be at least 10 characters, with the year in the first four, the month
        ' at positions 5–6 and the day at 8–9. A shorter value makes Substring throw.
        col.Add(DrInfo("Date").ToString.Substring(0, 4), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042976))
        col.Add(DrInfo("Date").ToString.Substring(5, 2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1042998))
        col.Add(DrInfo("Date").ToString.Substring(8, 2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043020))
        col.Add(CStr(nowCount), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043030))


        ' CInt turns JunNo and PrtCount into plain integers before drawing, so a stored "007" is
        ' drawn as 7.
        col.Add(CInt(DrInfo("JunNo")).ToString, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043052))
        col.Add(CInt(DrInfo("PrtCount")).ToString, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043072))
        col.Add(DrInfo("MagamNo"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043088))


        col.Add(NumStrBlank(DrInfo("WonAmt")), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043108))
        col.Add(NumStrBlank(DrInfo("Tax")), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043128))
        col.Add(NumStrBlank(DrInfo("SuheobyungAmt")), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043144))
        col.Add(NumStrBlank(DrInfo("DebitAmt")), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043160))
        col.Add(NumStrBlank(DrInfo("CreditAmt")), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043176))

        ' A MagamSungbuk value of 1 gives the label "청구"; any other value gives "영수".
        col.Add(IIf(DrInfo("MagamSungbuk") = 1, "청구", "영수"), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043214))
        ' One free-text line built from fixed labels and row fields, with every "-- " removed from
        ' Sangde. It is drawn left-aligned 20 mm above plt.
        Dim sigak1 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043226) & DrInfo(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043246)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043260) _
                                 & DrInfo("Sangde").ToString.Replace("-- ", "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043284) & DrInfo(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043290)).ToString
        MakeText(sigak1, g1, pdtl + JoInToNumber(80), plt - JoInToNumber(20))

        ' Two blocks of the same shape are drawn 79 mm apart. The item header goes 42 mm down, the
        ' totals 93 mm down, and the company bank number is centred 100 mm down across 160 mm.
        MakeText2(col, g1, pdtl + JoInToNumber(20), plt)
        MakeText3(col, g1, pdtl + JoInToNumber(20) + JoInToNumber(79), plt)
        MakeText6(col, g1, pdtl, plt + JoInToNumber(42))
        MakeText5(col, g1, pdtl, plt + JoInToNumber(93))
        MakeCenter(g1, SetInfo.CompBankNo, vatFont보통, vatbrush, pdtl, plt + JoInToNumber(100), JoInToNumber(160), vatHeight)

        ' Draws up to four item lines. The Collection is cleared and refilled for each line from
        ' columns Eb_Date1–4, EB_Name1–4 and so on, so dt must carry all four sets even when a
        ' line is empty. m월 and myDate return "" for dates shorter than 10 characters.
        For ii = 1 To 4 Step 1
            col.Clear()
            col.Add(m월(DrInfo("Eb_Date" & ii.ToString)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043316))
            col.Add(myDate(DrInfo("Eb_Date" & ii.ToString)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043330))
            col.Add(DrInfo("EB_Name" & ii.ToString), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043344))
            col.Add(NumStrBlank(DrInfo("Eb_Qty" & ii.ToString)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043360))
            col.Add(NumStrBlank(DrInfo("Eb_Qty" & ii.ToString)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043376))
            col.Add(NumStrBlank(DrInfo("Eb_Amt" & ii.ToString)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043396))
            col.Add(NumStrBlank(DrInfo("Eb_Tax" & ii.ToString)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043416))
            col.Add(DrInfo("Eb_etc" & ii.ToString), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043432))

            ' All four lines share a base 55 mm below plt; MakeText4 moves each one down by its
            ' index.
            MakeText4(col, g1, pdtl, plt + JoInToNumber(55), ii)
        Next
        DrInfo = Nothing

        ' After this, the font fields refer to disposed fonts until pd_BeginPrint or the next call
        ' creates new ones.
        vatFont보통.Dispose()
        vatFont보통Bold.Dispose()
        vatFont세목.Dispose()
        vatFont세목Bold.Dispose()
        g1.Dispose()
        Return imgbmp
    End Function
    ''' <summary>
    ''' Prints _frmPrtImg as one page. MarginInfo is built from the printer's device context, which
    ''' must be released before any further drawing on e.Graphics, hence the Finally. Translating by
    ''' minus the margins and drawing at plus the margins cancel out, so the image's top-left lands
    ''' at the page origin.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PDoc.PrintPage
        Dim MarginLeft, MarginToP, kwan, Blank, Height As Single
        Dim Y = 0.0F
        Dim nextSTx = 0.0F
        Dim ii As Integer

        Dim hdc As IntPtr = e.Graphics.GetHdc()
        Dim mi As MarginInfo
        Try
            mi = New MarginInfo(hdc.ToInt32)
        Finally
            e.Graphics.ReleaseHdc(hdc)
        End Try

        e.Graphics.PageUnit = GraphicsUnit.Inch
        e.Graphics.PageScale = 0.01
        e.Graphics.TranslateTransform(-mi.Left, -mi.Top)
        e.Graphics.DrawImage(_frmPrtImg, mi.Left, mi.Top)

        ' The whole invoice is one image, so printing always stops after the first page.
        e.HasMorePages = False

    End Sub
    ''' <summary>
    ''' Left-aligned text in a box 120 mm wide and two line heights tall. fh is 4.15 mm, about 16.34
    ''' units, so the box is 32.68 units tall.
    ''' </summary>
    Private Sub MakeText(ByVal mystring As String, ByVal e As System.Drawing.Graphics, ByVal SX As Single, ByVal SY As Single)
        Dim fh As Single = JoInToNumber(4.15)
        MakeLeft(e, mystring, vatFont보통, vatbrush, SX, SY, JoInToNumber(120), fh * 2)
    End Sub
    ''' <summary>
    ''' Fills one party block at row indexes 1, 3, 5 and 7, each offset by fh × (ii − 1): 0, 32.68,
    ''' 65.35 and 98.03 units down, each two rows tall. Rows 3 and 7 are split into two boxes side
    ''' by side. The first value is bold, and the block is 59 mm wide.
    ''' </summary>
    Private Sub MakeText2(ByVal listTemp As Microsoft.VisualBasic.Collection, ByVal e As System.Drawing.Graphics, ByVal SX As Single, ByVal SY As Single)
        Dim ii As Integer
        Dim fh As Single = JoInToNumber(4.15)
        ii = 1
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043440)), vatFont보통Bold, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(59), fh * 2)
        ii = 3
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043454)), vatFont보통, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(34), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043464)), vatFont보통, vatbrush, SX + JoInToNumber(38), SY + fh * (ii - 1), JoInToNumber(21), fh * 2)
        ii = 5
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043474)), vatFont보통, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(59), fh * 2)
        ii = 7
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043484)), vatFont보통, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(25), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043494)), vatFont보통, vatbrush, SX + JoInToNumber(30), SY + fh * (ii - 1), JoInToNumber(29), fh * 2)
    End Sub
    ''' <summary>
    ''' Same layout as MakeText2 but 63 mm wide, with its split boxes starting 38 mm and 30 mm from
    ''' SX.
    ''' </summary>
    Private Sub MakeText3(ByVal listTemp As Microsoft.VisualBasic.Collection, ByVal e As System.Drawing.Graphics, ByVal SX As Single, ByVal SY As Single)
        Dim ii As Integer
        Dim fh As Single = JoInToNumber(4.15)
        ii = 1
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043504)), vatFont보통Bold, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(63), fh * 2)
        ii = 3
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043518)), vatFont보통, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(33), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043528)), vatFont보통, vatbrush, SX + JoInToNumber(38), SY + fh * (ii - 1), JoInToNumber(25), fh * 2)
        ii = 5
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043538)), vatFont보통, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(63), fh * 2)
        ii = 7
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043548)), vatFont보통, vatbrush, SX, SY + fh * (ii - 1), JoInToNumber(25), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043558)), vatFont보통, vatbrush, SX + JoInToNumber(30), SY + fh * (ii - 1), JoInToNumber(33), fh * 2)
    End Sub
    Private Sub MakeText4(ByVal listTemp As Microsoft.VisualBasic.Collection, ByVal e As System.Drawing.Graphics, ByVal SX As Single, ByVal SY As Single, ByVal ja As Integer)
        Dim fh As Single = JoInToNumber(4.15)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043568)), vatFont세목, vatbrush, SX, SY + fh * 2 * (ja - 1), JoInToNumber(4.5), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043574)), vatFont세목, vatbrush, SX + JoInToNumber(4.5), SY + fh * 2 * (ja - 1), JoInToNumber(4.5), fh * 2)
        MakeLeft(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043580)), vatFont보통, vatbrush, SX + JoInToNumber(9), SY + fh * 2 * (ja - 1), JoInToNumber(55), fh * 2)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043588)), vatFont보통, vatbrush, SX + JoInToNumber(64), SY + fh * 2 * (ja - 1), JoInToNumber(13), fh * 2)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043596)), vatFont보통, vatbrush, SX + JoInToNumber(77), SY + fh * 2 * (ja - 1), JoInToNumber(17), fh * 2)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043604)), vatFont보통, vatbrush, SX + JoInToNumber(94), SY + fh * 2 * (ja - 1), JoInToNumber(30), fh * 2)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043616)), vatFont보통, vatbrush, SX + JoInToNumber(124), SY + fh * 2 * (ja - 1), JoInToNumber(27), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043624)), vatFont보통, vatbrush, SX + JoInToNumber(151), SY + fh * 2 * (ja - 1), JoInToNumber(11), fh * 2)
    End Sub
    ''' <summary>
    ''' Totals row, 1.5 line heights tall. Five bold right-aligned amounts sit at 0, 31, 56, 82 and
    ''' 107 mm, then a narrow 8 mm box at 148 mm in the plain font.
    ''' </summary>
    Private Sub MakeText5(ByVal listTemp As Microsoft.VisualBasic.Collection, ByVal e As System.Drawing.Graphics, ByVal SX As Single, ByVal SY As Single)
        Dim fh As Single = JoInToNumber(4.15)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043632)), vatFont보통Bold, vatbrush, SX, SY, JoInToNumber(30), fh * 1.5)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043644)), vatFont보통Bold, vatbrush, SX + JoInToNumber(31), SY, JoInToNumber(25), fh * 1.5)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043652)), vatFont보통Bold, vatbrush, SX + JoInToNumber(56), SY, JoInToNumber(25), fh * 1.5)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043660)), vatFont보통Bold, vatbrush, SX + JoInToNumber(82), SY, JoInToNumber(25), fh * 1.5)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043668)), vatFont보통Bold, vatbrush, SX + JoInToNumber(107), SY, JoInToNumber(25), fh * 1.5)
        MakeRight(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043682)), vatFont보통, vatbrush, SX + JoInToNumber(148), SY, JoInToNumber(8), fh * 1.5)
    End Sub
    ''' <summary>
    ''' Header row: four small centred values, then two numbers drawn one digit per 4.2 mm cell,
    ''' then a wide value at 113 mm that is three lines tall.
    ''' </summary>
    Private Sub MakeText6(ByVal listTemp As Microsoft.VisualBasic.Collection, ByVal e As System.Drawing.Graphics, ByVal SX As Single, ByVal SY As Single)
        Dim ii As Integer
        Dim fh As Single = JoInToNumber(4.15)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043694)), vatFont세목, vatbrush, SX, SY, JoInToNumber(9), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043704)), vatFont세목, vatbrush, SX + JoInToNumber(9), SY, JoInToNumber(4.5), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043714)), vatFont세목, vatbrush, SX + JoInToNumber(13.5), SY, JoInToNumber(4.5), fh * 2)
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043724)), vatFont세목, vatbrush, SX + JoInToNumber(18), SY, JoInToNumber(4), fh * 2)
        Dim s5 As String = ""
        Dim ct As Integer = 0
        ' The number is right-aligned into 11 fixed cells by padding it on the left with spaces.
        ' "12345" gets 6 spaces, so its last digit lands in cell 10, at 22 + 10 × 4.2 = 64 mm. A
        ' value longer than 11 characters makes Space's count negative, which raises an error. A
        ' value of 0 draws nothing.
        If listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043734)) <> 0 Then
            s5 = SPACE(11 - listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043746)).ToString.Length) & listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043758))
            For ct = 0 To s5.Length - 1
                MakeCenter(e, s5.Substring(ct, 1), vatFont보통Bold, vatbrush, SX + JoInToNumber(22) + JoInToNumber(4.2) * ct, SY, JoInToNumber(4.2), fh * 2)
            Next
        End If
        ' The second number uses 10 cells starting at 71 mm (22 + 23 + 26), with the same padding
        ' rule.
        If listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043770)) <> 0 Then
            s5 = SPACE(10 - listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043778)).ToString.Length) & listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043786))
            For ct = 0 To s5.Length - 1
                MakeCenter(e, s5.Substring(ct, 1), vatFont보통Bold, vatbrush, SX + JoInToNumber(22 + 23 + 26) + JoInToNumber(4.2) * ct, SY, JoInToNumber(4.2), fh * 2)
            Next
        End If
        MakeCenter(e, listTemp(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1043794)), vatFont보통, vatbrush, SX + JoInToNumber(113), SY + fh * (ii - 1), JoInToNumber(49), fh * 3)
    End Sub
    ''' <summary>
    ''' Creates the shared fonts at the start of each print job, because Local_MakeBackImage
    ''' disposes its own set. vatrowCount restarts at 0.
    ''' </summary>
    Private Sub pd_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.BeginPrint
        vatrowCount = 0
        vatFont보통 = New Font("Arial", 12, GraphicsUnit.World)
        vatFont보통Bold = New Font("Arial", 18, FontStyle.Bold, GraphicsUnit.World)
        vatFont세목 = New Font("Arial", 10, GraphicsUnit.World)
        vatFont세목Bold = New Font("Arial", 18, GraphicsUnit.World)
    End Sub

    ''' <summary>
    ''' Paired with pd_BeginPrint; disposes the fonts after the last page.
    ''' </summary>
    Private Sub pd_EndPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.EndPrint
        vatFont보통.Dispose()
        vatFont보통Bold.Dispose()
        vatFont세목.Dispose()
        vatFont세목Bold.Dispose()
    End Sub

    ''' <summary>
    ''' Leaves the page settings unchanged for every page.
    ''' </summary>
    Private Sub pd_QueryPageSettings(sender As Object, e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles _PDoc.QueryPageSettings
    End Sub

    ''' <summary>
    ''' Returns the month digits at positions 5–6 of a date at least 10 characters long; shorter
    ''' input yields "".
    ''' </summary>
    Private Function m월(ByVal mDate As String) As String
        If mDate.Length >= 10 Then
            Return mDate.Substring(5, 2)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Returns the day digits at positions 8–9, with the same length rule.
    ''' </summary>
    Private Function myDate(ByVal mDate As String) As String
        If mDate.Length >= 10 Then
            Return mDate.Substring(8, 2)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Converts millimetres to hundredths of an inch, the page unit every Graphics here uses. 25.4
    ''' mm gives 100 and 20 mm gives 78.74.
    ''' </summary>
    Private Function JoInToNumber(
                                 ByVal ja As Single) As Single
        Return (ja / 25.4) * 100
    End Function
    ''' <summary>
    ''' Converts inches to hundredths of an inch: 1.5 gives 150.
    ''' </summary>
    Private Function JoInToNumber71(
                             ByVal ja As Single) As Single
        Return (ja * 100)
    End Function
    ''' <summary>
    ''' Inverse of JoInToNumber: 100 units give 25.4 mm.
    ''' </summary>
    Private Function numberToJoInt(
                             ByVal ja As Single) As Single
        Return ja / 100 * 25.4
    End Function
    ''' <summary>
    ''' Converts hundredths of an inch to inches: 150 gives 1.5.
    ''' </summary>
    Private Function NumberToFloat(
                                 ByVal ja As Single) As Single
        Return ja / 100
    End Function
    ''' <summary>
    ''' Centres text both ways in the rectangle. DrawString with a layout rectangle wraps long text
    ''' and clips it to the box.
    ''' </summary>
    Private Sub MakeCenter(ByVal g As System.Drawing.Graphics, ByVal mystring As String, ByVal mfont As Font, ByVal mfore As Brush, ByVal r As RectangleF)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(mystring, mfont, mfore, r, sf)
    End Sub
    ''' <summary>
    ''' Builds the RectangleF from coordinates and passes it to the rectangle overload.
    ''' </summary>
    Private Sub MakeCenter(ByVal g As System.Drawing.Graphics, ByVal mystring As String, ByVal mfont As Font, ByVal mfore As Brush, ByVal TX As Single, ByVal TY As Single, ByVal WTH As Single, ByVal HIGH As Single)
        Dim tR As New RectangleF(TX, TY, WTH, HIGH)
        MakeCenter(g, mystring, mfont, mfore, tR)
    End Sub
    ''' <summary>
    ''' Right-aligns horizontally and centres vertically, so amounts line up on the box's right
    ''' edge.
    ''' </summary>
    Private Sub MakeRight(ByVal g As System.Drawing.Graphics, ByVal mystring As String, ByVal mfont As Font, ByVal mfore As Brush, ByVal r As RectangleF)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(mystring, mfont, mfore, r, sf)
    End Sub
    Private Sub MakeRight(ByVal g As System.Drawing.Graphics, ByVal mystring As String, ByVal mfont As Font, ByVal mfore As Brush, ByVal TX As Single, ByVal TY As Single, ByVal WTH As Single, ByVal HIGH As Single)
        Dim tR As New RectangleF(TX, TY, WTH, HIGH)
        MakeRight(g, mystring, mfont, mfore, tR)
    End Sub
    ''' <summary>
    ''' Left-aligns horizontally and centres vertically.
    ''' </summary>
    Private Sub MakeLeft(ByVal g As System.Drawing.Graphics, ByVal mystring As String, ByVal mfont As Font, ByVal mfore As Brush, ByVal r As RectangleF)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Near
        sf.LineAlignment = StringAlignment.Center
        g.DrawString(mystring, mfont, mfore, r, sf)
    End Sub
    Private Sub MakeLeft(ByVal g As System.Drawing.Graphics, ByVal mystring As String, ByVal mfont As Font, ByVal mfore As Brush, ByVal TX As Single, ByVal TY As Single, ByVal WTH As Single, ByVal HIGH As Single)
        Dim tR As New RectangleF(TX, TY, WTH, HIGH)
        MakeLeft(g, mystring, mfont, mfore, tR)
    End Sub
    ''' <summary>
    ''' CInt rounds each coordinate to whole page units, so a rectangle can shift by up to half a
    ''' unit. The outline is drawn with the vatPen field.
    ''' </summary>
    Private Sub MakeLSt(ByVal g As System.Drawing.Graphics, ByVal mpen As Pen, ByVal sx As Single, ByVal sy As Single, ByVal wth As Single, ByVal hi As Single)
        g.DrawRectangle(vatPen, CInt(sx), CInt(sy), CInt(wth), CInt(hi))
    End Sub
    Private Sub FormMain2_FormClosing(sender As Object, e As FormClosingEventArgs)
    End Sub
#End Region
End Class
