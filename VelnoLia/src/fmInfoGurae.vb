Partial Public Class fmInfoGurae
    Inherits VelnoLia.fmInfo

    ''' <summary>
    ''' Chooses the branch in LoadFrom and is shown in the caption; the value "보기" also hides the
    ''' save and cancel buttons.
    ''' </summary>
    Dim ModeStr As String
    ''' <summary>
    ''' The partner row whose columns fill the controls whenever ModeStr is anything other than
    ''' "수정".
    ''' </summary>
    Dim rowInfo As DataRow
    ''' <summary>
    ''' The partner code appended to the caption at the end of LoadFrom; it stays 0 unless a
    ''' constructor or the row supplies it.
    ''' </summary>
    Dim NewCode As Integer

    Dim IolInit As Boolean = False
    Dim BalJuInit As Boolean = False
    Public Sub New(ByVal Mode As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ModeStr = Mode

    End Sub

    ''' <summary>
    ''' Keeps both the mode and the row, which LoadFrom reads in its field-filling branch.
    ''' </summary>
    Public Sub New(ByVal Mode As String, ByVal dRow As DataRow)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ModeStr = Mode
        rowInfo = dRow

    End Sub
    ''' <summary>
    ''' Keeps the mode and a code for the caption but leaves rowInfo unset, so LoadFrom can only
    ''' take its defaults branch when the mode is "수정".
    ''' </summary>
    Public Sub New(ByVal mode As String, ByVal NewCode As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.NewCode = NewCode
        Me.ModeStr = mode
    End Sub
    ''' <summary>
    ''' The caption is set before LoadFrom runs, because LoadFrom finishes by appending the code in
    ''' brackets to this text.
    ''' </summary>
    Private Sub 일반거래처등록_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "일반거래처등록/수정 - " + ModeStr
        Call LoadFrom()
    End Sub

    Private Sub LoadFrom()
        ' When this config flag is False, nothing is filled and the caption keeps no code suffix.
        If config.이벤트제어 = False Then

            Exit Sub
        End If

        With New clsDbDrSqGeJong

            ' Each category row becomes an item "구분: 구분명" in row order, so an item's position is
            ' its index for cboKind.SelectedIndex further down.
            If .SelectDataTable("", clsSetInfo.eHowSearchGejong.FindOnlyGurae) Then
                For Each drow As DataRow In .DTselect.Rows
                    cboKind.Items.Add(CStr(drow("구분")) & ": " & drow("구분명"))

                Next
            End If

        End With
        cboBalJu.Items.AddRange(modCommon.SetInfo.Gurae_BaljuArray)
        cboDanga.Items.AddRange(modCommon.SetInfo.Gurae_DangaArray)
        cboDm.Items.AddRange(modCommon.SetInfo.Gurae_DmArray)
        cboDmJuso.Items.AddRange(modCommon.SetInfo.Gurae_DmJusoArray)
        cboVat.Items.AddRange(modCommon.SetInfo.Gurae_VatArray)

        ' The year is converted from a string to the control's Decimal value, so it must fall
        ' within the control's Minimum and Maximum.
        nmIwolYear.Value = config.x가상시계.Year.ToString()

        ' Any mode other than "수정" reads every field from rowInfo, which must therefore hold a row
        ' with all the columns named below.
        If ModeStr <> "수정" Then
            ' The code column is converted implicitly to Integer, so it must be numeric.
            Me.NewCode = rowInfo("코드").ToString()
            tbName.Text = rowInfo("상호") & ""
            tbCode2.Text = rowInfo("고정코드") & ""
            tbJumin.Text = rowInfo("사업자주번") & ""
            tbSaup.Text = rowInfo("사업자부번") & ""
            tbUp.Text = rowInfo("업태") & ""
            tbJong.Text = rowInfo("종목") & ""
            tbZip.Text = rowInfo("우편번호1") & ""
            tbJuso.Text = rowInfo("주소지1") & ""
            tbZip2.Text = rowInfo("우편번호2") & ""
            tbJuso2.Text = rowInfo("주소지2") & ""
            tbTel1.Text = rowInfo("전화1") & ""
            tbTel2.Text = rowInfo("전화2") & ""

            tbFax.Text = rowInfo("Fax1") & ""
            tbMan.Text = rowInfo("담당자") & ""
            tbMan2.Text = rowInfo("담당부서") & ""

            ' A null or blank registration date falls back to the virtual clock so the picker
            ' always gets a valid value.
            If IsDBNull(rowInfo("등록일")) Then
                dtpDdate.Value = config.x가상시계
            ElseIf rowInfo("등록일").ToString().Trim() = "" Then
                dtpDdate.Value = config.x가상시계
            Else
                dtpDdate.Value = rowInfo("등록일")
            End If

            tbBank.Text = rowInfo("은행") & ""
            tbBankNo.Text = rowInfo("통장번호") & ""
            tbBankMan.Text = rowInfo("예금주") & ""
            tbBigo1.Text = rowInfo("비고1") & ""
            tbBigo2.Text = rowInfo("비고2") & ""
            tbBigo3.Text = rowInfo("비고3") & ""
            tbBigo4.Text = rowInfo("비고4") & ""
            tbBeep.Text = rowInfo("삐이삐번호") & ""
            tbJiroDate.Text = rowInfo("지로출력일") & ""

            ' DBNull amounts become 0 before NumStr formats them, so the text boxes never show an
            ' empty value.
            tbSinHan.Text = NumStr(IIf(IsDBNull(rowInfo("신환단가금액")), 0, rowInfo("신환단가금액")))
            tbSinHan2.Text = NumStr(IIf(IsDBNull(rowInfo("신환단가금액2")), 0, rowInfo("신환단가금액2")))
            tbGong_per.Text = NumStr(IIf(IsDBNull(rowInfo("건강보험공단부담율")), 0, rowInfo("건강보험공단부담율"))) ''건강보험공단부담율

            With New clsDbDrJunJan

                ' The carry-over amount is queried for this partner's code as of the virtual clock
                ' and formatted the same way.
                tbIwolgum.Text = NumStr(.IWolGum(rowInfo("코드"), config.x가상시계))

            End With

            ' These three stored values are used directly as list indexes, and a null value picks
            ' the first item.
            cboDm.SelectedIndex = IIf(IsDBNull(rowInfo("담당자코드")), 0, rowInfo("담당자코드"))
            cboDmJuso.SelectedIndex = IIf(IsDBNull(rowInfo("담당자주소")), 0, rowInfo("담당자주소"))
            cboBalJu.SelectedIndex = IIf(IsDBNull(rowInfo("발주기준")), 0, rowInfo("발주기준"))

            ' 단가구분 is stored 1-based, so a stored 6 selects index 5, the same entry a new partner
            ' gets by default.
            cboDanga.SelectedIndex = IIf(IsDBNull(rowInfo("단가구분")), 0, rowInfo("단가구분") - 1)
            cboVat.SelectedIndex = IIf(IsDBNull(rowInfo("부가세포함여부")), 0, rowInfo("부가세포함여부"))
            ' Same 1-based mapping: a stored 일반거래처구분 of 3 selects the third cboKind item, index 2.
            cboKind.SelectedIndex = IIf(IsDBNull(rowInfo("일반거래처구분")), 0, rowInfo("일반거래처구분") - 1)
            ' A null flag leaves the box unchecked; otherwise any non-zero stored value checks it.
            cbSpPrice.Checked = IIf(IIf(IsDBNull(rowInfo("특수거래처여부")), 0, rowInfo("특수거래처여부")) <> 0, True, False)

            ' View mode keeps the loaded data but leaves only the close button visible.
            If Me.ModeStr = "보기" Then
                Me.btSave.Visible = False
                Me.btCancle.Visible = False
                Me.btClose.Visible = True
            End If

        Else
            ' In "수정" mode no row is read; the date, year and every combo box get fixed starting
            ' positions instead.
            dtpDdate.Value = config.x가상시계
            nmIwolYear.Value = config.x가상시계.Year.ToString()
            cboKind.SelectedIndex = 0
            cboDm.SelectedIndex = 0
            ' Index 5 corresponds to a stored 단가구분 of 6 under the minus-one mapping used when
            ' loading.
            cboDanga.SelectedIndex = 5
            cboBalJu.SelectedIndex = 0
            cboDmJuso.SelectedIndex = 0
            cboVat.SelectedIndex = 0

        End If
        ' Shows the code taken from the row or from the constructor, e.g. " [ 1024 ] ".
        Me.Text = Me.Text + " [ " + Me.NewCode.ToString() + " ] "

    End Sub
End Class
