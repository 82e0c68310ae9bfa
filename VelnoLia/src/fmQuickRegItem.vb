Public Class fmQuickRegItem
    Inherits Form_Gray3D
    ''' <summary>
    ''' Rebuilt by MakeSellData on every save and passed whole to dbItem.Update; each entry is keyed
    ''' by the column name it fills.
    ''' </summary>
    Dim carray As Collection
    Dim dbPartCodes As clsDbDrPartCode
    Private dbItem As clsDbDrItem

    ''' <summary>
    ''' Code of the item being entered now. pInitData replaces it on every reset, and save only goes
    ''' ahead while it is greater than -1.
    ''' </summary>
    Private mRegAfteredItemcode As Integer = 0
    ''' <summary>
    ''' Chooses which field the constructor's text fills in: the barcode (BarCode), the item name
    ''' (Free, as in free registration by name), or neither.
    ''' </summary>
    Public Enum eMode As Byte
        BarCode
        Free
        없음
    End Enum
    Private mStrItemname As String = ""
    Private xMode As eMode

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Public Sub New(ByVal str As String, ByVal Mode As eMode)
        MyBase.New()
        InitializeComponent()
        xMode = Mode
        mStrItemname = str
    End Sub

    ''' <summary>
    ''' dbItem has to exist before DataFill, because DataFill ends in pInitData, which asks dbItem
    ''' for a code.
    ''' </summary>
    Private Sub fmQuickRegItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dbItem = New clsDbDrItem
        DataFill()
    End Sub
    Private Sub DataFill()
        '콤보박스 데이터 채우기

        Dim i As Integer
        Dim row As DataRow
        dbPartCodes = New clsDbDrPartCode
        ' When the lookup succeeds, every row of DTselect becomes one combo entry "PARTNAME -
        ' PARTCODE", added in row order.
        If dbPartCodes.SelectDataTable("", clsSetInfo.eHowSearchPartCode.FindPartName) Then
            i = 0
            For Each row In dbPartCodes.DTselect.Rows
                cbPartName.Items.Add(row("PARTNAME") & " - " & CStr(row("PARTCODE")))
                i = i + 1
            Next
        End If

        ' Runs after the combo is filled, because pInitData selects index 0.
        pInitData()


    End Sub

    Private Sub MakeSellData()
        carray = New Collection
        carray.Add(mRegAfteredItemcode, "itemcode")
        carray.Add(tbItemname.Text, "itemname")
        carray.Add(tbBarCode.Text, "barcode")
        carray.Add(tbGyu.Text, "gyu")
        carray.Add("", "unit")
        carray.Add(New Decimal(1), "pkgea")
        carray.Add(New Decimal(0), "pkgpr")    '포장가
        carray.Add(New Decimal(0), "stockea")  '재고량
        ' Text in tbOutPr that cannot be converted is saved as 0, as pLeave would reset it.
        Dim outPr As Decimal
        If Not Decimal.TryParse(tbOutPr.Text, outPr) Then outPr = 0
        carray.Add(outPr, "outpr")    '판매가, 소비자가
        carray.Add(New Decimal(0), "vat")
        carray.Add(New Decimal(0), "dts1")
        carray.Add(New Decimal(0), "dts2")
        carray.Add(New Decimal(0), "maxstock")
        carray.Add(New Decimal(0), "minstock")
        carray.Add(New Decimal(0), "punhoIdx")
        carray.Add(New Decimal(0), "n1")
        carray.Add(New Decimal(0), "n2")
        carray.Add(New Decimal(0), "n3")
        carray.Add(New Decimal(0), "n4")


        carray.Add(Format(config.x가상시계), "rdate")
        carray.Add("", "alocation")
        carray.Add("", "category")
        carray.Add("", "bigo")
        ' The combo items were added in the same order as the DTselect rows, so SelectedIndex
        ' picks the matching row and its "PARTCODE" column.
        carray.Add(dbPartCodes.DTselect.Rows(cbPartName.SelectedIndex)("PARTCODE"), "partcode") '부위명
        carray.Add(0, "maker")
        carray.Add(0, "vcode")

    End Sub

    Private ReadOnly Property mGetCarray() As Collection
        Get
            Return Me.carray
        End Get
    End Property

    Private Sub pInitData()
        ' Each reset takes a new code from dbItem. The window title shows it, and CancelData
        ' deletes by it.
        mRegAfteredItemcode = dbItem.NewCode
        Select Case xMode
            Case eMode.BarCode
                tbBarCode.Text = mStrItemname
                tbItemname.Text = ""
            Case eMode.Free
                tbItemname.Text = mStrItemname
                tbBarCode.Text = ""
            Case Else
                tbItemname.Text = ""
                tbBarCode.Text = ""
        End Select
        ' Cleared so the constructor's text fills in only the first item; items started after
        ' save-and-new open blank.
        mStrItemname = ""
        tbGyu.Text = ""
        tbOutPr.Text = "0"
        If cbPartName.Items.Count > 0 Then cbPartName.SelectedIndex = 0

        Me.Text = "신속후 등록:" & mRegAfteredItemcode.ToString & " 번 품목"
    End Sub

    ''' <summary>
    ''' Callers read this after OK to learn which code was saved.
    ''' </summary>
    Public ReadOnly Property ItemCode() As Integer
        Get
            Return mRegAfteredItemcode
        End Get
    End Property

    Public ReadOnly Property BarCode() As String
        Get
            Return tbBarCode.Text
        End Get
    End Property

    Public ReadOnly Property ItemName() As String
        Get
            Return Me.tbItemname.Text
        End Get
    End Property

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        SaveData()
    End Sub

    Private Sub btSaveNnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSaveNnew.Click
        SaveDataAndInit()
    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        CancelData()
    End Sub

    Private Sub SaveData()
        If tbItemname.Text = "" Then
            MessageBox.Show("품명을 입력하세요", "입력에러!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbItemname.Focus()
            Exit Sub
        End If
        MakeSellData()
        ' With a code of -1 or less, nothing is written and the dialog stays open without a
        ' message.
        If mRegAfteredItemcode > -1 Then
            If dbItem.Update(carray) Then
                ' Setting DialogResult closes a dialog that was shown modally, so the code,
                ' barcode and name can then be read by the caller.
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("데이터 입력오류!" & vbCrLf & "데이터 입력에 실패하였습니다.", "입력에러!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub SaveDataAndInit()
        If tbItemname.Text = "" Then
            MessageBox.Show("품명을 입력하세요", "입력에러!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbItemname.Focus()
            Exit Sub
        End If
        MakeSellData()
        If mRegAfteredItemcode > -1 Then
            If dbItem.Update(carray) Then
                ' Keeps the dialog open: pInitData gets the next code and clears the fields, and
                ' focus goes back to the barcode.
                pInitData()
                tbBarCode.Focus()
            Else
                MessageBox.Show("데이터 입력오류!" & vbCrLf & "데이터 입력에 실패하였습니다.", "입력에러!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the row for the current code. Items already saved through save-and-new have
    ''' their own codes and stay in Drs_Item.
    ''' </summary>
    Private Sub CancelData()
        Dim conDB As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        conDB.Open()
        Dim cmd As System.Data.OleDb.OleDbCommand = conDB.CreateCommand
        ' OleDb placeholders go by position, so the parameter name added below is not matched to
        ' the text.
        cmd.CommandText = "Delete Drs_Item Where itemcode=?"
        cmd.Parameters.AddWithValue("@itemcode", mRegAfteredItemcode)
        cmd.ExecuteNonQuery()
        conDB.Close()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared Enter handler: it colours the field's title panel yellow and selects all the text so
    ''' typing replaces it. pLeave turns the panel blue again.
    ''' </summary>
    Private Sub pSelectText(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBarCode.Enter, tbGyu.Enter, tbItemname.Enter, tbOutPr.Enter
        Dim tb As ucTextBoxE = CType(sender, ucTextBoxE)
        Dim strName As String = tb.Name.ToUpper
        Select Case strName
            Case "TBBARCODE"
                pnBarCode.BkColor = ucPanelTitleH.eBkColor.Sub_Yellow
                tb.SelectAll()
            Case "TBITEMNAME"
                pnItemName.BkColor = ucPanelTitleH.eBkColor.Sub_Yellow
                tb.SelectAll()
            Case "TBGYU"
                Me.pnGyu.BkColor = ucPanelTitleH.eBkColor.Sub_Yellow
                tb.SelectAll()
            Case "TBOUTPR"
                Me.pnOutPr.BkColor = ucPanelTitleH.eBkColor.Sub_Yellow
                tb.SelectAll()
        End Select

    End Sub

    ''' <summary>
    ''' Filters price keystrokes. Digits, Delete and Backspace pass. A minus is refused unless the
    ''' caret is at the start, and also when the text is exactly "-". A comma or period is refused
    ''' at the start.
    ''' </summary>
    Private Sub 눌러진키가_숫자만허용(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbOutPr.KeyPress
        Dim tb As TextBox = CType(sender, TextBox)

        Select Case e.KeyChar
            Case "0"c To "9"c
            Case "-"c
                If tb.SelectionStart > 0 Then e.Handled = True
                If tb.Text.Substring(0) = "-" Then e.Handled = True
            Case ","c
                If tb.SelectionStart = 0 Then e.Handled = True
            Case "."c
                If tb.SelectionStart = 0 Then e.Handled = True
            Case ChrW(System.Windows.Forms.Keys.Delete)
            Case ChrW(System.Windows.Forms.Keys.Back)
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub pLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBarCode.Leave, tbGyu.Leave, tbItemname.Leave, tbOutPr.Leave
        '포커스가 나가는 경우 표시 Panel 색을 변경
        Dim tb As ucTextBoxE = CType(sender, ucTextBoxE)
        Dim strName As String = tb.Name.ToUpper
        Select Case strName
            Case "TBBARCODE"
                pnBarCode.BkColor = ucPanelTitleH.eBkColor.Sub_Blue
            Case "TBITEMNAME"
                pnItemName.BkColor = ucPanelTitleH.eBkColor.Sub_Blue
            Case "TBGYU"
                pnGyu.BkColor = ucPanelTitleH.eBkColor.Sub_Blue
            Case "TBOUTPR"
                pnOutPr.BkColor = ucPanelTitleH.eBkColor.Sub_Blue
                ' A plain "0" is left as it is; other text is rewritten as a whole number.
                If tb.Text = "0" Then Exit Sub
                Try
                    ' Rounds to whole units, e.g. "1234.6" becomes "1235". Text that cannot be
                    ' converted goes back to "0", and focus returns to the field so it can be
                    ' entered again.
                    tb.Text = Format(CDec(tb.Text), "0")
                Catch ex As Exception
                    tb.Text = "0"
                    tb.SelectAll()
                    tb.Focus()
                End Try
        End Select


    End Sub

    Private Sub fmQuickRegItem_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The cursor starts in the item name field.
        tbItemname.Focus()
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so these keys reach this handler even while a text box has
    ''' focus. F3 runs the single save, F4 saves and starts a new item, and Escape deletes the
    ''' current code and closes the dialog.
    ''' </summary>
    Private Sub fmQuickRegItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                SaveData()
                e.Handled = True
            Case Keys.F4
                SaveDataAndInit()
                e.Handled = True
            Case Keys.Escape
                CancelData()
                e.Handled = True
            Case Else
                e.Handled = False
        End Select
    End Sub
End Class
