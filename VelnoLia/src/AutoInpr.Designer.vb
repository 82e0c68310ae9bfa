<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoInpr
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutoInpr))
        Me.bt출고B가 = New System.Windows.Forms.Button()
        Me.bt출고A가 = New System.Windows.Forms.Button()
        Me.bt소비가 = New System.Windows.Forms.Button()
        Me.tb소비가 = New System.Windows.Forms.TextBox()
        Me.tb출고B가 = New System.Windows.Forms.TextBox()
        Me.tb출고A가 = New System.Windows.Forms.TextBox()
        Me.tb입고가 = New System.Windows.Forms.TextBox()
        Me.bt입고가 = New System.Windows.Forms.Button()
        Me.bt출고I가 = New System.Windows.Forms.Button()
        Me.bt출고H가 = New System.Windows.Forms.Button()
        Me.bt출고G가 = New System.Windows.Forms.Button()
        Me.bt출고F가 = New System.Windows.Forms.Button()
        Me.bt출고E가 = New System.Windows.Forms.Button()
        Me.bt출고D가 = New System.Windows.Forms.Button()
        Me.tb출고H가 = New System.Windows.Forms.TextBox()
        Me.tb출고I가 = New System.Windows.Forms.TextBox()
        Me.tb출고G가 = New System.Windows.Forms.TextBox()
        Me.tb출고D가 = New System.Windows.Forms.TextBox()
        Me.tb출고C가 = New System.Windows.Forms.TextBox()
        Me.tb출고F가 = New System.Windows.Forms.TextBox()
        Me.tb출고E가 = New System.Windows.Forms.TextBox()
        Me.bt출고C가 = New System.Windows.Forms.Button()
        Me.bt출고W가 = New System.Windows.Forms.Button()
        Me.bt출고V가 = New System.Windows.Forms.Button()
        Me.bt출고U가 = New System.Windows.Forms.Button()
        Me.bt출고T가 = New System.Windows.Forms.Button()
        Me.bt출고S가 = New System.Windows.Forms.Button()
        Me.bt출고R가 = New System.Windows.Forms.Button()
        Me.tb출고V가 = New System.Windows.Forms.TextBox()
        Me.tb출고W가 = New System.Windows.Forms.TextBox()
        Me.tb출고U가 = New System.Windows.Forms.TextBox()
        Me.tb출고R가 = New System.Windows.Forms.TextBox()
        Me.tb출고Q가 = New System.Windows.Forms.TextBox()
        Me.tb출고T가 = New System.Windows.Forms.TextBox()
        Me.tb출고S가 = New System.Windows.Forms.TextBox()
        Me.bt출고Q가 = New System.Windows.Forms.Button()
        Me.bt출고P가 = New System.Windows.Forms.Button()
        Me.bt출고O가 = New System.Windows.Forms.Button()
        Me.bt출고N가 = New System.Windows.Forms.Button()
        Me.bt출고M가 = New System.Windows.Forms.Button()
        Me.bt출고L가 = New System.Windows.Forms.Button()
        Me.bt출고K가 = New System.Windows.Forms.Button()
        Me.tb출고O가 = New System.Windows.Forms.TextBox()
        Me.tb출고P가 = New System.Windows.Forms.TextBox()
        Me.tb출고N가 = New System.Windows.Forms.TextBox()
        Me.tb출고K가 = New System.Windows.Forms.TextBox()
        Me.tb출고J가 = New System.Windows.Forms.TextBox()
        Me.tb출고M가 = New System.Windows.Forms.TextBox()
        Me.tb출고L가 = New System.Windows.Forms.TextBox()
        Me.bt출고J가 = New System.Windows.Forms.Button()
        Me.ck모든PC = New System.Windows.Forms.CheckBox()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb절사자릿수 = New System.Windows.Forms.TextBox()
        Me.rd반올림 = New System.Windows.Forms.RadioButton()
        Me.rd올림 = New System.Windows.Forms.RadioButton()
        Me.rd절사 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'bt출고B가
        '
        Me.bt출고B가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고B가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고B가.Location = New System.Drawing.Point(12, 102)
        Me.bt출고B가.Name = "bt출고B가"
        Me.bt출고B가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고B가.TabIndex = 38
        Me.bt출고B가.TabStop = False
        Me.bt출고B가.Text = "출고B"
        Me.bt출고B가.UseVisualStyleBackColor = False
        '
        'bt출고A가
        '
        Me.bt출고A가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고A가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고A가.Location = New System.Drawing.Point(12, 72)
        Me.bt출고A가.Name = "bt출고A가"
        Me.bt출고A가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고A가.TabIndex = 37
        Me.bt출고A가.TabStop = False
        Me.bt출고A가.Text = "출고A单"
        Me.bt출고A가.UseVisualStyleBackColor = False
        '
        'bt소비가
        '
        Me.bt소비가.BackColor = System.Drawing.Color.Transparent
        Me.bt소비가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt소비가.Location = New System.Drawing.Point(12, 42)
        Me.bt소비가.Name = "bt소비가"
        Me.bt소비가.Size = New System.Drawing.Size(64, 24)
        Me.bt소비가.TabIndex = 36
        Me.bt소비가.TabStop = False
        Me.bt소비가.Text = "消费价"
        Me.bt소비가.UseVisualStyleBackColor = False
        '
        'tb소비가
        '
        Me.tb소비가.Location = New System.Drawing.Point(83, 44)
        Me.tb소비가.Name = "tb소비가"
        Me.tb소비가.Size = New System.Drawing.Size(104, 21)
        Me.tb소비가.TabIndex = 32
        Me.tb소비가.Text = "tb소비가"
        '
        'tb출고B가
        '
        Me.tb출고B가.Location = New System.Drawing.Point(83, 104)
        Me.tb출고B가.Name = "tb출고B가"
        Me.tb출고B가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고B가.TabIndex = 34
        Me.tb출고B가.Text = "tb출고B가"
        '
        'tb출고A가
        '
        Me.tb출고A가.Location = New System.Drawing.Point(83, 73)
        Me.tb출고A가.Name = "tb출고A가"
        Me.tb출고A가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고A가.TabIndex = 33
        Me.tb출고A가.Text = "tb출고A가"
        '
        'tb입고가
        '
        Me.tb입고가.Enabled = False
        Me.tb입고가.Location = New System.Drawing.Point(83, 13)
        Me.tb입고가.Name = "tb입고가"
        Me.tb입고가.Size = New System.Drawing.Size(104, 21)
        Me.tb입고가.TabIndex = 31
        Me.tb입고가.Text = "tb입고가"
        '
        'bt입고가
        '
        Me.bt입고가.BackColor = System.Drawing.Color.Transparent
        Me.bt입고가.Enabled = False
        Me.bt입고가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt입고가.Location = New System.Drawing.Point(12, 12)
        Me.bt입고가.Name = "bt입고가"
        Me.bt입고가.Size = New System.Drawing.Size(64, 24)
        Me.bt입고가.TabIndex = 35
        Me.bt입고가.TabStop = False
        Me.bt입고가.Text = "入库价"
        Me.bt입고가.UseVisualStyleBackColor = False
        '
        'bt출고I가
        '
        Me.bt출고I가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고I가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고I가.Location = New System.Drawing.Point(12, 314)
        Me.bt출고I가.Name = "bt출고I가"
        Me.bt출고I가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고I가.TabIndex = 52
        Me.bt출고I가.TabStop = False
        Me.bt출고I가.Text = "出俺I"
        Me.bt출고I가.UseVisualStyleBackColor = False
        '
        'bt출고H가
        '
        Me.bt출고H가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고H가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고H가.Location = New System.Drawing.Point(12, 284)
        Me.bt출고H가.Name = "bt출고H가"
        Me.bt출고H가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고H가.TabIndex = 51
        Me.bt출고H가.TabStop = False
        Me.bt출고H가.Text = "出俺H"
        Me.bt출고H가.UseVisualStyleBackColor = False
        '
        'bt출고G가
        '
        Me.bt출고G가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고G가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고G가.Location = New System.Drawing.Point(12, 254)
        Me.bt출고G가.Name = "bt출고G가"
        Me.bt출고G가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고G가.TabIndex = 50
        Me.bt출고G가.TabStop = False
        Me.bt출고G가.Text = "出俺G"
        Me.bt출고G가.UseVisualStyleBackColor = False
        '
        'bt출고F가
        '
        Me.bt출고F가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고F가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고F가.Location = New System.Drawing.Point(12, 224)
        Me.bt출고F가.Name = "bt출고F가"
        Me.bt출고F가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고F가.TabIndex = 49
        Me.bt출고F가.TabStop = False
        Me.bt출고F가.Text = "出俺F"
        Me.bt출고F가.UseVisualStyleBackColor = False
        '
        'bt출고E가
        '
        Me.bt출고E가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고E가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고E가.Location = New System.Drawing.Point(12, 192)
        Me.bt출고E가.Name = "bt출고E가"
        Me.bt출고E가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고E가.TabIndex = 48
        Me.bt출고E가.TabStop = False
        Me.bt출고E가.Text = "出俺E"
        Me.bt출고E가.UseVisualStyleBackColor = False
        '
        'bt출고D가
        '
        Me.bt출고D가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고D가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고D가.Location = New System.Drawing.Point(12, 162)
        Me.bt출고D가.Name = "bt출고D가"
        Me.bt출고D가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고D가.TabIndex = 47
        Me.bt출고D가.TabStop = False
        Me.bt출고D가.Text = "出俺D"
        Me.bt출고D가.UseVisualStyleBackColor = False
        '
        'tb출고H가
        '
        Me.tb출고H가.Location = New System.Drawing.Point(83, 285)
        Me.tb출고H가.Name = "tb출고H가"
        Me.tb출고H가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고H가.TabIndex = 44
        Me.tb출고H가.Text = "tb출고H가"
        '
        'tb출고I가
        '
        Me.tb출고I가.Location = New System.Drawing.Point(83, 315)
        Me.tb출고I가.Name = "tb출고I가"
        Me.tb출고I가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고I가.TabIndex = 45
        Me.tb출고I가.Text = "tb출고I가"
        '
        'tb출고G가
        '
        Me.tb출고G가.Location = New System.Drawing.Point(83, 255)
        Me.tb출고G가.Name = "tb출고G가"
        Me.tb출고G가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고G가.TabIndex = 43
        Me.tb출고G가.Text = "tb출고G가"
        '
        'tb출고D가
        '
        Me.tb출고D가.Location = New System.Drawing.Point(83, 163)
        Me.tb출고D가.Name = "tb출고D가"
        Me.tb출고D가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고D가.TabIndex = 40
        Me.tb출고D가.Text = "tb출고D가"
        '
        'tb출고C가
        '
        Me.tb출고C가.Location = New System.Drawing.Point(83, 133)
        Me.tb출고C가.Name = "tb출고C가"
        Me.tb출고C가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고C가.TabIndex = 39
        Me.tb출고C가.Text = "tb출고C가"
        '
        'tb출고F가
        '
        Me.tb출고F가.Location = New System.Drawing.Point(83, 225)
        Me.tb출고F가.Name = "tb출고F가"
        Me.tb출고F가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고F가.TabIndex = 42
        Me.tb출고F가.Text = "tb출고F가"
        '
        'tb출고E가
        '
        Me.tb출고E가.Location = New System.Drawing.Point(83, 193)
        Me.tb출고E가.Name = "tb출고E가"
        Me.tb출고E가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고E가.TabIndex = 41
        Me.tb출고E가.Text = "tb출고E가"
        '
        'bt출고C가
        '
        Me.bt출고C가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고C가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고C가.Location = New System.Drawing.Point(12, 132)
        Me.bt출고C가.Name = "bt출고C가"
        Me.bt출고C가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고C가.TabIndex = 46
        Me.bt출고C가.TabStop = False
        Me.bt출고C가.Text = "出俺C"
        Me.bt출고C가.UseVisualStyleBackColor = False
        '
        'bt출고W가
        '
        Me.bt출고W가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고W가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고W가.Location = New System.Drawing.Point(210, 410)
        Me.bt출고W가.Name = "bt출고W가"
        Me.bt출고W가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고W가.TabIndex = 93
        Me.bt출고W가.TabStop = False
        Me.bt출고W가.Text = "出俺W"
        Me.bt출고W가.UseVisualStyleBackColor = False
        '
        'bt출고V가
        '
        Me.bt출고V가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고V가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고V가.Location = New System.Drawing.Point(210, 380)
        Me.bt출고V가.Name = "bt출고V가"
        Me.bt출고V가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고V가.TabIndex = 92
        Me.bt출고V가.TabStop = False
        Me.bt출고V가.Text = "出俺V"
        Me.bt출고V가.UseVisualStyleBackColor = False
        '
        'bt출고U가
        '
        Me.bt출고U가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고U가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고U가.Location = New System.Drawing.Point(210, 350)
        Me.bt출고U가.Name = "bt출고U가"
        Me.bt출고U가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고U가.TabIndex = 91
        Me.bt출고U가.TabStop = False
        Me.bt출고U가.Text = "出俺U"
        Me.bt출고U가.UseVisualStyleBackColor = False
        '
        'bt출고T가
        '
        Me.bt출고T가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고T가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고T가.Location = New System.Drawing.Point(210, 320)
        Me.bt출고T가.Name = "bt출고T가"
        Me.bt출고T가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고T가.TabIndex = 90
        Me.bt출고T가.TabStop = False
        Me.bt출고T가.Text = "出俺T"
        Me.bt출고T가.UseVisualStyleBackColor = False
        '
        'bt출고S가
        '
        Me.bt출고S가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고S가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고S가.Location = New System.Drawing.Point(210, 288)
        Me.bt출고S가.Name = "bt출고S가"
        Me.bt출고S가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고S가.TabIndex = 89
        Me.bt출고S가.TabStop = False
        Me.bt출고S가.Text = "出俺S"
        Me.bt출고S가.UseVisualStyleBackColor = False
        '
        'bt출고R가
        '
        Me.bt출고R가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고R가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고R가.Location = New System.Drawing.Point(210, 258)
        Me.bt출고R가.Name = "bt출고R가"
        Me.bt출고R가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고R가.TabIndex = 88
        Me.bt출고R가.TabStop = False
        Me.bt출고R가.Text = "出俺R"
        Me.bt출고R가.UseVisualStyleBackColor = False
        '
        'tb출고V가
        '
        Me.tb출고V가.Location = New System.Drawing.Point(281, 381)
        Me.tb출고V가.Name = "tb출고V가"
        Me.tb출고V가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고V가.TabIndex = 85
        Me.tb출고V가.Text = "tb출고V가"
        '
        'tb출고W가
        '
        Me.tb출고W가.Location = New System.Drawing.Point(281, 411)
        Me.tb출고W가.Name = "tb출고W가"
        Me.tb출고W가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고W가.TabIndex = 86
        Me.tb출고W가.Text = "tb출고W가"
        '
        'tb출고U가
        '
        Me.tb출고U가.Location = New System.Drawing.Point(281, 351)
        Me.tb출고U가.Name = "tb출고U가"
        Me.tb출고U가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고U가.TabIndex = 84
        Me.tb출고U가.Text = "tb출고U가"
        '
        'tb출고R가
        '
        Me.tb출고R가.Location = New System.Drawing.Point(281, 259)
        Me.tb출고R가.Name = "tb출고R가"
        Me.tb출고R가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고R가.TabIndex = 81
        Me.tb출고R가.Text = "tb출고R가"
        '
        'tb출고Q가
        '
        Me.tb출고Q가.Location = New System.Drawing.Point(281, 229)
        Me.tb출고Q가.Name = "tb출고Q가"
        Me.tb출고Q가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고Q가.TabIndex = 80
        Me.tb출고Q가.Text = "tb출고Q가"
        '
        'tb출고T가
        '
        Me.tb출고T가.Location = New System.Drawing.Point(281, 321)
        Me.tb출고T가.Name = "tb출고T가"
        Me.tb출고T가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고T가.TabIndex = 83
        Me.tb출고T가.Text = "tb출고T가"
        '
        'tb출고S가
        '
        Me.tb출고S가.Location = New System.Drawing.Point(281, 289)
        Me.tb출고S가.Name = "tb출고S가"
        Me.tb출고S가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고S가.TabIndex = 82
        Me.tb출고S가.Text = "tb출고S가"
        '
        'bt출고Q가
        '
        Me.bt출고Q가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고Q가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고Q가.Location = New System.Drawing.Point(210, 228)
        Me.bt출고Q가.Name = "bt출고Q가"
        Me.bt출고Q가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고Q가.TabIndex = 87
        Me.bt출고Q가.TabStop = False
        Me.bt출고Q가.Text = "出俺Q"
        Me.bt출고Q가.UseVisualStyleBackColor = False
        '
        'bt출고P가
        '
        Me.bt출고P가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고P가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고P가.Location = New System.Drawing.Point(210, 195)
        Me.bt출고P가.Name = "bt출고P가"
        Me.bt출고P가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고P가.TabIndex = 79
        Me.bt출고P가.TabStop = False
        Me.bt출고P가.Text = "出俺P"
        Me.bt출고P가.UseVisualStyleBackColor = False
        '
        'bt출고O가
        '
        Me.bt출고O가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고O가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고O가.Location = New System.Drawing.Point(210, 165)
        Me.bt출고O가.Name = "bt출고O가"
        Me.bt출고O가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고O가.TabIndex = 78
        Me.bt출고O가.TabStop = False
        Me.bt출고O가.Text = "出俺O"
        Me.bt출고O가.UseVisualStyleBackColor = False
        '
        'bt출고N가
        '
        Me.bt출고N가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고N가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고N가.Location = New System.Drawing.Point(210, 135)
        Me.bt출고N가.Name = "bt출고N가"
        Me.bt출고N가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고N가.TabIndex = 77
        Me.bt출고N가.TabStop = False
        Me.bt출고N가.Text = "出俺N"
        Me.bt출고N가.UseVisualStyleBackColor = False
        '
        'bt출고M가
        '
        Me.bt출고M가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고M가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고M가.Location = New System.Drawing.Point(210, 105)
        Me.bt출고M가.Name = "bt출고M가"
        Me.bt출고M가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고M가.TabIndex = 76
        Me.bt출고M가.TabStop = False
        Me.bt출고M가.Text = "出俺M"
        Me.bt출고M가.UseVisualStyleBackColor = False
        '
        'bt출고L가
        '
        Me.bt출고L가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고L가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고L가.Location = New System.Drawing.Point(210, 73)
        Me.bt출고L가.Name = "bt출고L가"
        Me.bt출고L가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고L가.TabIndex = 75
        Me.bt출고L가.TabStop = False
        Me.bt출고L가.Text = "出俺L"
        Me.bt출고L가.UseVisualStyleBackColor = False
        '
        'bt출고K가
        '
        Me.bt출고K가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고K가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고K가.Location = New System.Drawing.Point(210, 43)
        Me.bt출고K가.Name = "bt출고K가"
        Me.bt출고K가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고K가.TabIndex = 74
        Me.bt출고K가.TabStop = False
        Me.bt출고K가.Text = "出俺K"
        Me.bt출고K가.UseVisualStyleBackColor = False
        '
        'tb출고O가
        '
        Me.tb출고O가.Location = New System.Drawing.Point(281, 166)
        Me.tb출고O가.Name = "tb출고O가"
        Me.tb출고O가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고O가.TabIndex = 71
        Me.tb출고O가.Text = "tb출고O가"
        '
        'tb출고P가
        '
        Me.tb출고P가.Location = New System.Drawing.Point(281, 196)
        Me.tb출고P가.Name = "tb출고P가"
        Me.tb출고P가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고P가.TabIndex = 72
        Me.tb출고P가.Text = "tb출고P가"
        '
        'tb출고N가
        '
        Me.tb출고N가.Location = New System.Drawing.Point(281, 136)
        Me.tb출고N가.Name = "tb출고N가"
        Me.tb출고N가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고N가.TabIndex = 70
        Me.tb출고N가.Text = "tb출고N가"
        '
        'tb출고K가
        '
        Me.tb출고K가.Location = New System.Drawing.Point(281, 44)
        Me.tb출고K가.Name = "tb출고K가"
        Me.tb출고K가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고K가.TabIndex = 67
        Me.tb출고K가.Text = "tb출고K가"
        '
        'tb출고J가
        '
        Me.tb출고J가.Location = New System.Drawing.Point(281, 14)
        Me.tb출고J가.Name = "tb출고J가"
        Me.tb출고J가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고J가.TabIndex = 66
        Me.tb출고J가.Text = "tb출고J가"
        '
        'tb출고M가
        '
        Me.tb출고M가.Location = New System.Drawing.Point(281, 106)
        Me.tb출고M가.Name = "tb출고M가"
        Me.tb출고M가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고M가.TabIndex = 69
        Me.tb출고M가.Text = "tb출고M가"
        '
        'tb출고L가
        '
        Me.tb출고L가.Location = New System.Drawing.Point(281, 74)
        Me.tb출고L가.Name = "tb출고L가"
        Me.tb출고L가.Size = New System.Drawing.Size(104, 21)
        Me.tb출고L가.TabIndex = 68
        Me.tb출고L가.Text = "tb출고L가"
        '
        'bt출고J가
        '
        Me.bt출고J가.BackColor = System.Drawing.Color.Transparent
        Me.bt출고J가.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt출고J가.Location = New System.Drawing.Point(210, 13)
        Me.bt출고J가.Name = "bt출고J가"
        Me.bt출고J가.Size = New System.Drawing.Size(64, 24)
        Me.bt출고J가.TabIndex = 73
        Me.bt출고J가.TabStop = False
        Me.bt출고J가.Text = "出俺J"
        Me.bt출고J가.UseVisualStyleBackColor = False
        '
        'ck모든PC
        '
        Me.ck모든PC.Location = New System.Drawing.Point(406, 106)
        Me.ck모든PC.Name = "ck모든PC"
        Me.ck모든PC.Size = New System.Drawing.Size(72, 30)
        Me.ck모든PC.TabIndex = 96
        Me.ck모든PC.Text = "모든PC"
        '
        'bt저장
        '
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(401, 13)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(81, 40)
        Me.bt저장.TabIndex = 181
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(401, 53)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(81, 40)
        Me.bt취소.TabIndex = 182
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(25, 393)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 11)
        Me.Label6.TabIndex = 184
        Me.Label6.Text = "단위내림차순자리(1, 10, 100, 1000)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb절사자릿수
        '
        Me.tb절사자릿수.Location = New System.Drawing.Point(115, 410)
        Me.tb절사자릿수.Name = "tb절사자릿수"
        Me.tb절사자릿수.Size = New System.Drawing.Size(72, 21)
        Me.tb절사자릿수.TabIndex = 183
        Me.tb절사자릿수.Text = "10"
        Me.tb절사자릿수.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rd반올림
        '
        Me.rd반올림.AutoSize = True
        Me.rd반올림.Location = New System.Drawing.Point(14, 372)
        Me.rd반올림.Name = "rd반올림"
        Me.rd반올림.Size = New System.Drawing.Size(59, 16)
        Me.rd반올림.TabIndex = 185
        Me.rd반올림.TabStop = True
        Me.rd반올림.Text = "반올림"
        Me.rd반올림.UseVisualStyleBackColor = True
        '
        'rd올림
        '
        Me.rd올림.AutoSize = True
        Me.rd올림.Location = New System.Drawing.Point(82, 372)
        Me.rd올림.Name = "rd올림"
        Me.rd올림.Size = New System.Drawing.Size(47, 16)
        Me.rd올림.TabIndex = 186
        Me.rd올림.TabStop = True
        Me.rd올림.Text = "올림"
        Me.rd올림.UseVisualStyleBackColor = True
        '
        'rd절사
        '
        Me.rd절사.AutoSize = True
        Me.rd절사.Location = New System.Drawing.Point(140, 372)
        Me.rd절사.Name = "rd절사"
        Me.rd절사.Size = New System.Drawing.Size(47, 16)
        Me.rd절사.TabIndex = 187
        Me.rd절사.TabStop = True
        Me.rd절사.Text = "절사"
        Me.rd절사.UseVisualStyleBackColor = True
        '
        'AutoInpr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 455)
        Me.Controls.Add(Me.rd절사)
        Me.Controls.Add(Me.rd올림)
        Me.Controls.Add(Me.rd반올림)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tb절사자릿수)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.ck모든PC)
        Me.Controls.Add(Me.bt출고W가)
        Me.Controls.Add(Me.bt출고V가)
        Me.Controls.Add(Me.bt출고U가)
        Me.Controls.Add(Me.bt출고T가)
        Me.Controls.Add(Me.bt출고S가)
        Me.Controls.Add(Me.bt출고R가)
        Me.Controls.Add(Me.tb출고V가)
        Me.Controls.Add(Me.tb출고W가)
        Me.Controls.Add(Me.tb출고U가)
        Me.Controls.Add(Me.tb출고R가)
        Me.Controls.Add(Me.tb출고Q가)
        Me.Controls.Add(Me.tb출고T가)
        Me.Controls.Add(Me.tb출고S가)
        Me.Controls.Add(Me.bt출고Q가)
        Me.Controls.Add(Me.bt출고P가)
        Me.Controls.Add(Me.bt출고O가)
        Me.Controls.Add(Me.bt출고N가)
        Me.Controls.Add(Me.bt출고M가)
        Me.Controls.Add(Me.bt출고L가)
        Me.Controls.Add(Me.bt출고K가)
        Me.Controls.Add(Me.tb출고O가)
        Me.Controls.Add(Me.tb출고P가)
        Me.Controls.Add(Me.tb출고N가)
        Me.Controls.Add(Me.tb출고K가)
        Me.Controls.Add(Me.tb출고J가)
        Me.Controls.Add(Me.tb출고M가)
        Me.Controls.Add(Me.tb출고L가)
        Me.Controls.Add(Me.bt출고J가)
        Me.Controls.Add(Me.bt출고I가)
        Me.Controls.Add(Me.bt출고H가)
        Me.Controls.Add(Me.bt출고G가)
        Me.Controls.Add(Me.bt출고F가)
        Me.Controls.Add(Me.bt출고E가)
        Me.Controls.Add(Me.bt출고D가)
        Me.Controls.Add(Me.tb출고H가)
        Me.Controls.Add(Me.tb출고I가)
        Me.Controls.Add(Me.tb출고G가)
        Me.Controls.Add(Me.tb출고D가)
        Me.Controls.Add(Me.tb출고C가)
        Me.Controls.Add(Me.tb출고F가)
        Me.Controls.Add(Me.tb출고E가)
        Me.Controls.Add(Me.bt출고C가)
        Me.Controls.Add(Me.bt출고B가)
        Me.Controls.Add(Me.bt출고A가)
        Me.Controls.Add(Me.bt소비가)
        Me.Controls.Add(Me.tb소비가)
        Me.Controls.Add(Me.tb출고B가)
        Me.Controls.Add(Me.tb출고A가)
        Me.Controls.Add(Me.tb입고가)
        Me.Controls.Add(Me.bt입고가)
        Me.Name = "AutoInpr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "출력 단위 선택하기"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt출고B가 As System.Windows.Forms.Button
    Friend WithEvents bt출고A가 As System.Windows.Forms.Button
    Friend WithEvents bt소비가 As System.Windows.Forms.Button
    Friend WithEvents tb소비가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고B가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고A가 As System.Windows.Forms.TextBox
    Friend WithEvents tb입고가 As System.Windows.Forms.TextBox
    Friend WithEvents bt입고가 As System.Windows.Forms.Button
    Friend WithEvents bt출고I가 As System.Windows.Forms.Button
    Friend WithEvents bt출고H가 As System.Windows.Forms.Button
    Friend WithEvents bt출고G가 As System.Windows.Forms.Button
    Friend WithEvents bt출고F가 As System.Windows.Forms.Button
    Friend WithEvents bt출고E가 As System.Windows.Forms.Button
    Friend WithEvents bt출고D가 As System.Windows.Forms.Button
    Friend WithEvents tb출고H가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고I가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고G가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고D가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고C가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고F가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고E가 As System.Windows.Forms.TextBox
    Friend WithEvents bt출고C가 As System.Windows.Forms.Button
    Friend WithEvents bt출고W가 As System.Windows.Forms.Button
    Friend WithEvents bt출고V가 As System.Windows.Forms.Button
    Friend WithEvents bt출고U가 As System.Windows.Forms.Button
    Friend WithEvents bt출고T가 As System.Windows.Forms.Button
    Friend WithEvents bt출고S가 As System.Windows.Forms.Button
    Friend WithEvents bt출고R가 As System.Windows.Forms.Button
    Friend WithEvents tb출고V가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고W가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고U가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고R가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고Q가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고T가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고S가 As System.Windows.Forms.TextBox
    Friend WithEvents bt출고Q가 As System.Windows.Forms.Button
    Friend WithEvents bt출고P가 As System.Windows.Forms.Button
    Friend WithEvents bt출고O가 As System.Windows.Forms.Button
    Friend WithEvents bt출고N가 As System.Windows.Forms.Button
    Friend WithEvents bt출고M가 As System.Windows.Forms.Button
    Friend WithEvents bt출고L가 As System.Windows.Forms.Button
    Friend WithEvents bt출고K가 As System.Windows.Forms.Button
    Friend WithEvents tb출고O가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고P가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고N가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고K가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고J가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고M가 As System.Windows.Forms.TextBox
    Friend WithEvents tb출고L가 As System.Windows.Forms.TextBox
    Friend WithEvents bt출고J가 As System.Windows.Forms.Button
    Friend WithEvents ck모든PC As System.Windows.Forms.CheckBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb절사자릿수 As System.Windows.Forms.TextBox
    Friend WithEvents rd반올림 As System.Windows.Forms.RadioButton
    Friend WithEvents rd올림 As System.Windows.Forms.RadioButton
    Friend WithEvents rd절사 As System.Windows.Forms.RadioButton
End Class
