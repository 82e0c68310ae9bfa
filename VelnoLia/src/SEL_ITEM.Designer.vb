Option Strict Off
Option Explicit On 
Partial Class SEL_ITEM
#Region "Windows Form 디자이너에서 생성한 코드 "
	Inherits System.Windows.Forms.Form
	
	'폼이 dispose를 재정의하여 구성 요소 목록을 정리합니다.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents bt다시 As System.Windows.Forms.Button
	Friend WithEvents bt제외 As System.Windows.Forms.Button
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Friend WithEvents bt개별품목 As System.Windows.Forms.Button
	Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents bt취소 As System.Windows.Forms.Button
	Friend WithEvents bt선택완료 As System.Windows.Forms.Button
	'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'수정하려면 Windows Form 디자이너를 사용하십시오.
	'코드 편집기를 사용하여 수정하지 마십시오.
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents lb품목전체출력 As System.Windows.Forms.Label
	Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
	Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
	Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents tb규격 As System.Windows.Forms.TextBox
	Friend WithEvents tb품명 As System.Windows.Forms.TextBox
	Private components As System.ComponentModel.IContainer
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SEL_ITEM))
		Me.bt다시 = New System.Windows.Forms.Button
		Me.bt제외 = New System.Windows.Forms.Button
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		Me.bt개별품목 = New System.Windows.Forms.Button
		Me.bt검색 = New System.Windows.Forms.Button
		Me.ListView1 = New System.Windows.Forms.ListView
		Me.bt취소 = New System.Windows.Forms.Button
		Me.bt선택완료 = New System.Windows.Forms.Button
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.lb품목전체출력 = New System.Windows.Forms.Label
		Me.tb품목시작범위 = New System.Windows.Forms.TextBox
		Me.tb품목끝범위 = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.cb품목정렬 = New System.Windows.Forms.ComboBox
		Me.bt출력대분류 = New System.Windows.Forms.Button
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.tb규격 = New System.Windows.Forms.TextBox
		Me.tb품명 = New System.Windows.Forms.TextBox
		Me.GroupBox3.SuspendLayout()
		Me.SuspendLayout()
		'
		'bt다시
		'
		Me.bt다시.BackColor = System.Drawing.Color.Transparent
		Me.bt다시.Location = New System.Drawing.Point(128, 272)
		Me.bt다시.Name = "bt다시"
		Me.bt다시.Size = New System.Drawing.Size(112, 32)
		Me.bt다시.TabIndex = 62
		Me.bt다시.Text = "목록보이기"
		'
		'bt제외
		'
		Me.bt제외.BackColor = System.Drawing.Color.Transparent
		Me.bt제외.Location = New System.Drawing.Point(128, 304)
		Me.bt제외.Name = "bt제외"
		Me.bt제외.Size = New System.Drawing.Size(112, 32)
		Me.bt제외.TabIndex = 63
		Me.bt제외.Text = "선택제외"
		'
		'CheckBox1
		'
		Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
		Me.CheckBox1.Location = New System.Drawing.Point(248, 8)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(88, 24)
		Me.CheckBox1.TabIndex = 59
		Me.CheckBox1.Text = "전체선택/해제"
		'
		'bt개별품목
		'
		Me.bt개별품목.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.bt개별품목.BackColor = System.Drawing.Color.Transparent
		Me.bt개별품목.Location = New System.Drawing.Point(40, 370)
		Me.bt개별품목.Name = "bt개별품목"
		Me.bt개별품목.Size = New System.Drawing.Size(144, 32)
		Me.bt개별품목.TabIndex = 56
		Me.bt개별품목.Text = "개별품목수정(F6)"
		'
		'bt검색
		'
		Me.bt검색.BackColor = System.Drawing.Color.Transparent
		Me.bt검색.Location = New System.Drawing.Point(128, 216)
		Me.bt검색.Name = "bt검색"
		Me.bt검색.Size = New System.Drawing.Size(112, 48)
		Me.bt검색.TabIndex = 1
		Me.bt검색.Text = "옵션변경(F2)"
		'
		'ListView1
		'
		Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ListView1.BackColor = System.Drawing.Color.White
		Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListView1.Location = New System.Drawing.Point(248, 32)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(474, 434)
		Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.ListView1.TabIndex = 49
		'
		'bt취소
		'
		Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt취소.BackColor = System.Drawing.Color.Transparent
		Me.bt취소.Location = New System.Drawing.Point(730, 88)
		Me.bt취소.Name = "bt취소"
		Me.bt취소.Size = New System.Drawing.Size(104, 48)
		Me.bt취소.TabIndex = 4
		Me.bt취소.Text = "취소(ESC)"
		'
		'bt선택완료
		'
		Me.bt선택완료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt선택완료.BackColor = System.Drawing.Color.Transparent
		Me.bt선택완료.Location = New System.Drawing.Point(730, 32)
		Me.bt선택완료.Name = "bt선택완료"
		Me.bt선택완료.Size = New System.Drawing.Size(104, 48)
		Me.bt선택완료.TabIndex = 3
		Me.bt선택완료.Text = "선택완료(F8)"
		'
		'GroupBox3
		'
		Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox3.Controls.Add(Me.lb품목전체출력)
		Me.GroupBox3.Controls.Add(Me.tb품목시작범위)
		Me.GroupBox3.Controls.Add(Me.tb품목끝범위)
		Me.GroupBox3.Controls.Add(Me.Label1)
		Me.GroupBox3.Controls.Add(Me.Label5)
		Me.GroupBox3.Controls.Add(Me.cb품목정렬)
		Me.GroupBox3.Controls.Add(Me.bt출력대분류)
		Me.GroupBox3.Location = New System.Drawing.Point(8, 16)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(232, 184)
		Me.GroupBox3.TabIndex = 0
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "출력조건"
		'
		'lb품목전체출력
		'
		Me.lb품목전체출력.AutoSize = True
		Me.lb품목전체출력.ForeColor = System.Drawing.Color.Blue
		Me.lb품목전체출력.Location = New System.Drawing.Point(56, 152)
		Me.lb품목전체출력.Name = "lb품목전체출력"
		Me.lb품목전체출력.Size = New System.Drawing.Size(153, 17)
		Me.lb품목전체출력.TabIndex = 80
		Me.lb품목전체출력.Text = "품목코드순 전체출력"
		Me.lb품목전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'tb품목시작범위
		'
		Me.tb품목시작범위.Location = New System.Drawing.Point(48, 96)
		Me.tb품목시작범위.Name = "tb품목시작범위"
		Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
		Me.tb품목시작범위.TabIndex = 0
		Me.tb품목시작범위.Text = ""
		'
		'tb품목끝범위
		'
		Me.tb품목끝범위.Location = New System.Drawing.Point(48, 120)
		Me.tb품목끝범위.Name = "tb품목끝범위"
		Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
		Me.tb품목끝범위.TabIndex = 1
		Me.tb품목끝범위.Text = ""
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(176, 120)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(29, 17)
		Me.Label1.TabIndex = 78
		Me.Label1.Text = "까지"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(176, 96)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(29, 17)
		Me.Label5.TabIndex = 79
		Me.Label5.Text = "부터"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'cb품목정렬
		'
		Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
		Me.cb품목정렬.Name = "cb품목정렬"
		Me.cb품목정렬.Size = New System.Drawing.Size(200, 20)
		Me.cb품목정렬.TabIndex = 2
		'
		'bt출력대분류
		'
		Me.bt출력대분류.Image = CType(resources.GetObject("bt출력대분류.Image"), System.Drawing.Image)
		Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt출력대분류.Location = New System.Drawing.Point(48, 48)
		Me.bt출력대분류.Name = "bt출력대분류"
		Me.bt출력대분류.Size = New System.Drawing.Size(168, 40)
		Me.bt출력대분류.TabIndex = 75
		Me.bt출력대분류.Text = " 출력대분류 조정"
		'
		'Label4
		'
		Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(8, 442)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(29, 17)
		Me.Label4.TabIndex = 67
		Me.Label4.Text = "규격"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'Label3
		'
		Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(8, 410)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(29, 17)
		Me.Label3.TabIndex = 66
		Me.Label3.Text = "품명"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		'
		'tb규격
		'
		Me.tb규격.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.tb규격.Location = New System.Drawing.Point(40, 442)
		Me.tb규격.Name = "tb규격"
		Me.tb규격.Size = New System.Drawing.Size(144, 21)
		Me.tb규격.TabIndex = 65
		Me.tb규격.Text = ""
		'
		'tb품명
		'
		Me.tb품명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.tb품명.Location = New System.Drawing.Point(40, 410)
		Me.tb품명.Name = "tb품명"
		Me.tb품명.Size = New System.Drawing.Size(144, 21)
		Me.tb품명.TabIndex = 64
		Me.tb품명.Text = ""
		'
		'SEL_ITEM
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(842, 472)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.tb규격)
		Me.Controls.Add(Me.tb품명)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.bt다시)
		Me.Controls.Add(Me.bt제외)
		Me.Controls.Add(Me.CheckBox1)
		Me.Controls.Add(Me.bt개별품목)
		Me.Controls.Add(Me.bt검색)
		Me.Controls.Add(Me.ListView1)
		Me.Controls.Add(Me.bt취소)
		Me.Controls.Add(Me.bt선택완료)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimumSize = New System.Drawing.Size(768, 480)
		Me.Name = "SEL_ITEM"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "품목 선택 다중선택용"
		Me.GroupBox3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
