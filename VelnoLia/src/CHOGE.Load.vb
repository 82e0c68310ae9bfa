' Sets up an account-selection form for report printing. The constructor stores the requested
' report type. Load applies colors and the default date range, then fills bvb and bvc from GURARR
' and writes them into ListView1 in that order, so row i always comes from element i. The three
' Enter-key searches depend on that alignment: they select the first matching row and pass control
' to ListView1내부. They find nothing before Load has filled the arrays.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Excel


Partial Public Class CHOGE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick a date range, a report type and an account. The constructor stores the
    ''' report type in WORK. Load sets the date range, fills the parallel arrays bvb and bvc from
    ''' GURARR, and shows them in ListView1. It then checks the radio button for WORK. The three
    ''' text boxes search the list when Enter is pressed, and each selects the first matching row.
    ''' </summary>
    Public WORK As Int32 = 1
    Dim buv As New OleDbConnection(ConnStr)

    ''' <summary>
    ''' bvb and bvc are parallel: element i of each describes ListView1 row i, and the search
    ''' handlers rely on that index match.
    ''' </summary>
    Dim bvb() As Int32 = New Int32() {}
    Dim bvc() As String = New String() {}

#Region " Windows Form 디자이너에서 생성한 코드 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CHOGE))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rd총계정 = New System.Windows.Forms.RadioButton
        Me.rd원장 = New System.Windows.Forms.RadioButton
        Me.rd현금 = New System.Windows.Forms.RadioButton
        Me.rd현금품목 = New System.Windows.Forms.RadioButton
        Me.rd자금출납부 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ck건별합산 = New System.Windows.Forms.CheckBox
        Me.bt현금시작금액 = New System.Windows.Forms.Button
        Me.bt이월액수정 = New System.Windows.Forms.Button
        Me.bt반복 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb계정코드 = New System.Windows.Forms.TextBox
        Me.tb계정번호 = New System.Windows.Forms.TextBox
        Me.tb계정과목명 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dt2)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 64)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "조회대상일자"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(187, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.rd총계정)
        Me.GroupBox2.Controls.Add(Me.rd원장)
        Me.GroupBox2.Controls.Add(Me.rd현금)
        Me.GroupBox2.Controls.Add(Me.rd현금품목)
        Me.GroupBox2.Controls.Add(Me.rd자금출납부)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 152)
        Me.GroupBox2.TabIndex = 81
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "구분"
        '
        'rd총계정
        '
        Me.rd총계정.Location = New System.Drawing.Point(16, 88)
        Me.rd총계정.Name = "rd총계정"
        Me.rd총계정.Size = New System.Drawing.Size(128, 24)
        Me.rd총계정.TabIndex = 3
        Me.rd총계정.Text = "총계정원장"
        '
        'rd원장
        '
        Me.rd원장.Location = New System.Drawing.Point(16, 64)
        Me.rd원장.Name = "rd원장"
        Me.rd원장.Size = New System.Drawing.Size(128, 24)
        Me.rd원장.TabIndex = 2
        Me.rd원장.Text = "현금출납부"
        '
        'rd현금
        '
        Me.rd현금.Location = New System.Drawing.Point(16, 40)
        Me.rd현금.Name = "rd현금"
        Me.rd현금.Size = New System.Drawing.Size(128, 24)
        Me.rd현금.TabIndex = 1
        Me.rd현금.Text = "현금원장(월)"
        '
        'rd현금품목
        '
        Me.rd현금품목.Location = New System.Drawing.Point(16, 16)
        Me.rd현금품목.Name = "rd현금품목"
        Me.rd현금품목.Size = New System.Drawing.Size(128, 24)
        Me.rd현금품목.TabIndex = 0
        Me.rd현금품목.Text = "현금품목원장(월)"
        '
        'rd자금출납부
        '
        Me.rd자금출납부.Location = New System.Drawing.Point(16, 112)
        Me.rd자금출납부.Name = "rd자금출납부"
        Me.rd자금출납부.Size = New System.Drawing.Size(136, 32)
        Me.rd자금출납부.TabIndex = 4
        Me.rd자금출납부.Text = "자금출납부(월)"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ck건별합산)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(168, 48)
        Me.GroupBox3.TabIndex = 82
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "건별합산"
        '
        'ck건별합산
        '
        Me.ck건별합산.Location = New System.Drawing.Point(16, 16)
        Me.ck건별합산.Name = "ck건별합산"
        Me.ck건별합산.Size = New System.Drawing.Size(144, 24)
        Me.ck건별합산.TabIndex = 0
        Me.ck건별합산.Text = "총계정 건별합산"
        '
        'bt현금시작금액
        '
        Me.bt현금시작금액.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt현금시작금액.BackColor = System.Drawing.Color.Transparent
        Me.bt현금시작금액.Location = New System.Drawing.Point(8, 296)
        Me.bt현금시작금액.Name = "bt현금시작금액"
        Me.bt현금시작금액.Size = New System.Drawing.Size(168, 32)
        Me.bt현금시작금액.TabIndex = 83
        Me.bt현금시작금액.Text = "현금시작금액 수정"
        Me.bt현금시작금액.UseVisualStyleBackColor = False
        '
        'bt이월액수정
        '
        Me.bt이월액수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt이월액수정.BackColor = System.Drawing.Color.Transparent
        Me.bt이월액수정.Location = New System.Drawing.Point(8, 328)
        Me.bt이월액수정.Name = "bt이월액수정"
        Me.bt이월액수정.Size = New System.Drawing.Size(168, 32)
        Me.bt이월액수정.TabIndex = 84
        Me.bt이월액수정.Text = "이월금액 관리"
        Me.bt이월액수정.UseVisualStyleBackColor = False
        '
        'bt반복
        '
        Me.bt반복.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt반복.BackColor = System.Drawing.Color.Transparent
        Me.bt반복.Location = New System.Drawing.Point(464, 216)
        Me.bt반복.Name = "bt반복"
        Me.bt반복.Size = New System.Drawing.Size(80, 24)
        Me.bt반복.TabIndex = 94
        Me.bt반복.Text = "반복학습"
        Me.bt반복.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(432, 312)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 24)
        Me.Label3.TabIndex = 93
        Me.Label3.Text = "계정과목번호"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb계정코드
        '
        Me.tb계정코드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb계정코드.Location = New System.Drawing.Point(432, 336)
        Me.tb계정코드.Name = "tb계정코드"
        Me.tb계정코드.Size = New System.Drawing.Size(112, 21)
        Me.tb계정코드.TabIndex = 92
        Me.tb계정코드.Text = "tb계정코드"
        '
        'tb계정번호
        '
        Me.tb계정번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb계정번호.Location = New System.Drawing.Point(432, 288)
        Me.tb계정번호.Name = "tb계정번호"
        Me.tb계정번호.Size = New System.Drawing.Size(112, 21)
        Me.tb계정번호.TabIndex = 90
        Me.tb계정번호.Text = "tb계정번호"
        '
        'tb계정과목명
        '
        Me.tb계정과목명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb계정과목명.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb계정과목명.Location = New System.Drawing.Point(432, 192)
        Me.tb계정과목명.Name = "tb계정과목명"
        Me.tb계정과목명.Size = New System.Drawing.Size(112, 21)
        Me.tb계정과목명.TabIndex = 88
        Me.tb계정과목명.Text = "tb계정과목명"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(432, 264)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 24)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "계정코드"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(432, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 24)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "계정과목명"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Control
        Me.ListView1.Location = New System.Drawing.Point(184, 88)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(232, 272)
        Me.ListView1.TabIndex = 87
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(424, 64)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 48)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "작업 취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(424, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "자료 조회"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'CHOGE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(552, 368)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt반복)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb계정코드)
        Me.Controls.Add(Me.tb계정번호)
        Me.Controls.Add(Me.tb계정과목명)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.bt이월액수정)
        Me.Controls.Add(Me.bt현금시작금액)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CHOGE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "합계잔액시산표"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    ''' <summary>
    ''' The parameter has the same name as the field, so Me is needed to reach the field; without it
    ''' the parameter would be assigned to itself.
    ''' </summary>
    Public Sub New(ByVal WORK As String)
        MyBase.New()
        InitializeComponent()
        ' The string is converted to Int32 on assignment, so it must hold a whole number; Load
        ' maps 1 to 5 onto the report radio buttons.
        Me.WORK = WORK
    End Sub



    ''' <summary>
    ''' Runs after the constructor, so WORK already holds the requested report type when the radio
    ''' button is chosen below.
    ''' </summary>
    Private Sub CHOGE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' KeyPreview lets the form receive key events before the focused control does.
        Me.KeyPreview = True : Dim i As Int32

        ' When cfgFCOLOR is 0 the form keeps the system color; otherwise the menu color is applied
        ' to the form and F버튼색상처리 is given it along with the five buttons.
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(BackColor, bt반복, bt이월액수정, bt인쇄, bt취소, bt현금시작금액)
        End If

        ' Both pickers share a minimum of January 1 of svSTARTYEAR; the default range runs from
        ' the first day of x가상시계's month to the day ENDDAY returns for it.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        ' Takes the first eight characters of DTOC's text for x가상시계 and appends "01"; this gives
        ' day one only if those characters end with the month and its separator.
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
        dt2.MinDate = dt1.MinDate : dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))

        ' The custom pattern shows year, month and day, each followed by its Korean unit marker.
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy년MM월dd일"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy년MM월dd일"

        ' GURARR entries before index 10 are never listed; each later position is mapped through
        ' GURARR인덱스정렬 before its number and name are appended.
        For i = 10 To GURARR.GetUpperBound(0)
            ' bvb stores the mapped index rather than i, so the list shows GURARR's own index as
            ' the account number.
            Dim idx As Integer = GURARR인덱스정렬(i)
            AADD(bvb, idx)
            arrStrADD(bvc, GURARR(idx))
        Next

        ' Clears the designer's placeholder text; 계정번호 starts as "10", but no search runs until
        ' Enter is pressed.
        tb계정과목명.Text = "" : tb계정번호.Text = "10" : tb계정코드.Text = ""

        ListView1.View = View.Details
        ListView1.CheckBoxes = False
        ListView1.GridLines = True
        ListView1.FullRowSelect = True
        ListView1.MultiSelect = False
        ' The fixed widths of 32 and 172 pixels fit the three-digit number and the name within the
        ' 232-pixel list.
        ListView1.Columns.Add("과목", 32, HorizontalAlignment.Right)
        ListView1.Columns.Add("계정과목", 172, HorizontalAlignment.Left)
        For i = 0 To bvc.Length - 1
            ' The row number is drawn from bvb and the name from bvc at the same i, keeping the
            ' arrays and rows aligned.
            ListView1.Items.Add(drSTR(bvb(i), 3))
            ListView1.Items(i).SubItems.Add(bvc(i))
        Next

        ' A WORK outside 1 to 5 leaves every radio button unchecked.
        Select Case WORK
            Case 1 : rd현금품목.Checked = True
            Case 2 : rd현금.Checked = True
            Case 3 : rd원장.Checked = True
            Case 4 : rd총계정.Checked = True
            Case 5 : rd자금출납부.Checked = True
        End Select

        ' Only rd현금품목 stays visible here, so a WORK of 2 to 5 checks a hidden button.
        If MAINWORK = "복식간편부기" Then
            rd현금.Visible = False
            rd원장.Visible = False
            rd총계정.Visible = False
            rd자금출납부.Visible = False
        End If

    End Sub

    Private Sub tb계정과목명_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb계정과목명.KeyPress
        ' Matching runs only on Enter; the loop stops at the first hit, and when nothing matches
        ' the selection is left unchanged.
        If e.KeyChar = Chr(13) Then
            Dim i As Int32
            For i = 0 To bvc.Length - 1
                ' A row matches when drAT returns a positive result for the typed text against the
                ' entry after STRT.
                If drAT(tb계정과목명.Text, STRT(bvc(i), "", ""), False) > 0 Then
                    ListView1.Items(i).Selected = True
                    ListView1.EnsureVisible(i)
                    ' Called only after the row is selected and scrolled into view, so it sees the
                    ' new selection.
                    ListView1내부(sender, e)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub tb계정번호_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb계정번호.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Both the typed text and each row's first column go through drVAL, so the comparison
            ' is numeric rather than textual.
            Dim i As Int32, DATA As Double = drVAL(tb계정번호.Text, True)
            ' This loop reads the displayed first column rather than bvb, so leading padding from
            ' drSTR does not matter. For example, typing "10" matches a row whose number evaluates
            ' to 10.
            For i = 0 To ListView1.Items.Count - 1
                If DATA = drVAL(ListView1.Items(i).SubItems(0).Text, True) Then
                    ListView1.Items(i).Selected = True
                    ListView1.EnsureVisible(i)
                    ListView1내부(sender, e)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub tb계정코드_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb계정코드.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim i As Int32
            For i = 0 To bvc.Length - 1
                ' This searches bvc just like the name box, but passes each entry to drAT without
                ' the STRT step.
                If drAT(tb계정코드.Text, bvc(i), False) > 0 Then
                    ListView1.Items(i).Selected = True
                    ListView1.EnsureVisible(i)
                    ListView1내부(sender, e)
                    Exit For
                End If
            Next
        End If
    End Sub


End Class
