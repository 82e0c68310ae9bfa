Partial Class Desk통화복사
    Inherits System.Windows.Forms.Form

    'Form은 폼 만들기 목록을 정리하는 데 사용합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.

    Friend WithEvents lb통화중 As System.Windows.Forms.Label
    Friend WithEvents bt213 As System.Windows.Forms.Button
    Friend WithEvents bt212 As System.Windows.Forms.Button
    Friend WithEvents bt영업부 As System.Windows.Forms.Button
    Friend WithEvents bt고객지원부 As System.Windows.Forms.Button
    Friend WithEvents bt230 As System.Windows.Forms.Button
    Friend WithEvents bt231 As System.Windows.Forms.Button
    Friend WithEvents bt232 As System.Windows.Forms.Button
    Friend WithEvents bt211 As System.Windows.Forms.Button
    Friend WithEvents bt233 As System.Windows.Forms.Button
    Friend WithEvents bt210 As System.Windows.Forms.Button
    Friend WithEvents bt201 As System.Windows.Forms.Button
    Friend WithEvents bt202 As System.Windows.Forms.Button
    Friend WithEvents bt203 As System.Windows.Forms.Button
    Friend WithEvents bt204 As System.Windows.Forms.Button
    Friend WithEvents bt205 As System.Windows.Forms.Button
    Friend WithEvents bt206 As System.Windows.Forms.Button
    Friend WithEvents bt207 As System.Windows.Forms.Button
    Friend WithEvents bt208 As System.Windows.Forms.Button
    Friend WithEvents bt209 As System.Windows.Forms.Button
    Friend WithEvents bt200 As System.Windows.Forms.Button
    Friend WithEvents tm통화상태 As System.Windows.Forms.Timer
    Friend WithEvents tmBlink고객 As System.Windows.Forms.Timer
    Friend WithEvents tmBlink영업 As System.Windows.Forms.Timer
    Friend WithEvents bt234 As System.Windows.Forms.Button
    Friend WithEvents bt239 As System.Windows.Forms.Button
    Friend WithEvents bt241 As System.Windows.Forms.Button
    Friend WithEvents bt240 As System.Windows.Forms.Button
    Friend WithEvents bt236 As System.Windows.Forms.Button
    Friend WithEvents bt237 As System.Windows.Forms.Button
    Friend WithEvents bt238 As System.Windows.Forms.Button
    Friend WithEvents bt235 As System.Windows.Forms.Button
    Friend WithEvents bt242 As System.Windows.Forms.Button
    Friend WithEvents lb총콜수 As System.Windows.Forms.Label
    Friend WithEvents bt총통화합계 As System.Windows.Forms.Button
    Friend WithEvents bt243 As System.Windows.Forms.Button
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents sbp직게공지 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbp통계 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbp고객공개버전 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbp시계 As System.Windows.Forms.StatusBarPanel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lb통화중 = New System.Windows.Forms.Label()
        Me.bt213 = New System.Windows.Forms.Button()
        Me.bt212 = New System.Windows.Forms.Button()
        Me.bt영업부 = New System.Windows.Forms.Button()
        Me.bt고객지원부 = New System.Windows.Forms.Button()
        Me.bt230 = New System.Windows.Forms.Button()
        Me.bt231 = New System.Windows.Forms.Button()
        Me.bt232 = New System.Windows.Forms.Button()
        Me.bt211 = New System.Windows.Forms.Button()
        Me.bt233 = New System.Windows.Forms.Button()
        Me.bt210 = New System.Windows.Forms.Button()
        Me.bt201 = New System.Windows.Forms.Button()
        Me.bt202 = New System.Windows.Forms.Button()
        Me.bt203 = New System.Windows.Forms.Button()
        Me.bt204 = New System.Windows.Forms.Button()
        Me.bt205 = New System.Windows.Forms.Button()
        Me.bt206 = New System.Windows.Forms.Button()
        Me.bt207 = New System.Windows.Forms.Button()
        Me.bt208 = New System.Windows.Forms.Button()
        Me.bt209 = New System.Windows.Forms.Button()
        Me.bt200 = New System.Windows.Forms.Button()
        Me.tm통화상태 = New System.Windows.Forms.Timer(Me.components)
        Me.tmBlink고객 = New System.Windows.Forms.Timer(Me.components)
        Me.tmBlink영업 = New System.Windows.Forms.Timer(Me.components)
        Me.bt234 = New System.Windows.Forms.Button()
        Me.bt239 = New System.Windows.Forms.Button()
        Me.bt241 = New System.Windows.Forms.Button()
        Me.bt240 = New System.Windows.Forms.Button()
        Me.bt236 = New System.Windows.Forms.Button()
        Me.bt237 = New System.Windows.Forms.Button()
        Me.bt238 = New System.Windows.Forms.Button()
        Me.bt235 = New System.Windows.Forms.Button()
        Me.bt242 = New System.Windows.Forms.Button()
        Me.lb총콜수 = New System.Windows.Forms.Label()
        Me.bt총통화합계 = New System.Windows.Forms.Button()
        Me.bt243 = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.sbp직게공지 = New System.Windows.Forms.StatusBarPanel()
        Me.sbp통계 = New System.Windows.Forms.StatusBarPanel()
        Me.sbp고객공개버전 = New System.Windows.Forms.StatusBarPanel()
        Me.sbp시계 = New System.Windows.Forms.StatusBarPanel()
        CType(Me.sbp직게공지, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbp통계, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbp고객공개버전, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbp시계, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb통화중
        '
        Me.lb통화중.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb통화중.Font = New System.Drawing.Font("굴림", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb통화중.Location = New System.Drawing.Point(621, 76)
        Me.lb통화중.Name = "lb통화중"
        Me.lb통화중.Size = New System.Drawing.Size(54, 32)
        Me.lb통화중.TabIndex = 171
        Me.lb통화중.Text = "통화중"
        Me.lb통화중.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt213
        '
        Me.bt213.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt213.Location = New System.Drawing.Point(550, 4)
        Me.bt213.Name = "bt213"
        Me.bt213.Size = New System.Drawing.Size(61, 35)
        Me.bt213.TabIndex = 170
        Me.bt213.TabStop = False
        Me.bt213.Text = "Button1"
        Me.bt213.UseVisualStyleBackColor = True
        '
        'bt212
        '
        Me.bt212.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt212.Location = New System.Drawing.Point(489, 40)
        Me.bt212.Name = "bt212"
        Me.bt212.Size = New System.Drawing.Size(61, 35)
        Me.bt212.TabIndex = 169
        Me.bt212.TabStop = False
        Me.bt212.Text = "Button1"
        Me.bt212.UseVisualStyleBackColor = True
        '
        'bt영업부
        '
        Me.bt영업부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt영업부.FlatAppearance.BorderSize = 0
        Me.bt영업부.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt영업부.Location = New System.Drawing.Point(617, 40)
        Me.bt영업부.Name = "bt영업부"
        Me.bt영업부.Size = New System.Drawing.Size(59, 33)
        Me.bt영업부.TabIndex = 168
        Me.bt영업부.TabStop = False
        Me.bt영업부.Text = "영업부"
        Me.bt영업부.UseVisualStyleBackColor = False
        '
        'bt고객지원부
        '
        Me.bt고객지원부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt고객지원부.FlatAppearance.BorderSize = 0
        Me.bt고객지원부.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt고객지원부.Location = New System.Drawing.Point(617, 4)
        Me.bt고객지원부.Name = "bt고객지원부"
        Me.bt고객지원부.Size = New System.Drawing.Size(59, 33)
        Me.bt고객지원부.TabIndex = 167
        Me.bt고객지원부.TabStop = False
        Me.bt고객지원부.Text = "고객지원부"
        Me.bt고객지원부.UseVisualStyleBackColor = False
        '
        'bt230
        '
        Me.bt230.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt230.Location = New System.Drawing.Point(1, 40)
        Me.bt230.Name = "bt230"
        Me.bt230.Size = New System.Drawing.Size(61, 35)
        Me.bt230.TabIndex = 166
        Me.bt230.TabStop = False
        Me.bt230.Text = "Button25"
        Me.bt230.UseVisualStyleBackColor = True
        '
        'bt231
        '
        Me.bt231.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt231.Location = New System.Drawing.Point(62, 40)
        Me.bt231.Name = "bt231"
        Me.bt231.Size = New System.Drawing.Size(61, 35)
        Me.bt231.TabIndex = 165
        Me.bt231.TabStop = False
        Me.bt231.Text = "Button25"
        Me.bt231.UseVisualStyleBackColor = True
        '
        'bt232
        '
        Me.bt232.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt232.Location = New System.Drawing.Point(306, 40)
        Me.bt232.Name = "bt232"
        Me.bt232.Size = New System.Drawing.Size(61, 35)
        Me.bt232.TabIndex = 164
        Me.bt232.TabStop = False
        Me.bt232.Text = "Button25"
        Me.bt232.UseVisualStyleBackColor = True
        '
        'bt211
        '
        Me.bt211.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt211.Location = New System.Drawing.Point(306, 4)
        Me.bt211.Name = "bt211"
        Me.bt211.Size = New System.Drawing.Size(61, 35)
        Me.bt211.TabIndex = 163
        Me.bt211.TabStop = False
        Me.bt211.Text = "Button25"
        Me.bt211.UseVisualStyleBackColor = True
        '
        'bt233
        '
        Me.bt233.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt233.Location = New System.Drawing.Point(245, 4)
        Me.bt233.Name = "bt233"
        Me.bt233.Size = New System.Drawing.Size(61, 35)
        Me.bt233.TabIndex = 162
        Me.bt233.TabStop = False
        Me.bt233.Text = "Button25"
        Me.bt233.UseVisualStyleBackColor = True
        '
        'bt210
        '
        Me.bt210.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt210.Location = New System.Drawing.Point(550, 40)
        Me.bt210.Name = "bt210"
        Me.bt210.Size = New System.Drawing.Size(61, 35)
        Me.bt210.TabIndex = 161
        Me.bt210.TabStop = False
        Me.bt210.Text = "Button1"
        Me.bt210.UseVisualStyleBackColor = True
        '
        'bt201
        '
        Me.bt201.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt201.Location = New System.Drawing.Point(367, 4)
        Me.bt201.Name = "bt201"
        Me.bt201.Size = New System.Drawing.Size(61, 35)
        Me.bt201.TabIndex = 160
        Me.bt201.TabStop = False
        Me.bt201.Text = "Button25"
        Me.bt201.UseVisualStyleBackColor = True
        '
        'bt202
        '
        Me.bt202.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt202.Location = New System.Drawing.Point(184, 40)
        Me.bt202.Name = "bt202"
        Me.bt202.Size = New System.Drawing.Size(61, 35)
        Me.bt202.TabIndex = 159
        Me.bt202.TabStop = False
        Me.bt202.Text = "Button25"
        Me.bt202.UseVisualStyleBackColor = True
        '
        'bt203
        '
        Me.bt203.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt203.Location = New System.Drawing.Point(428, 4)
        Me.bt203.Name = "bt203"
        Me.bt203.Size = New System.Drawing.Size(61, 35)
        Me.bt203.TabIndex = 158
        Me.bt203.TabStop = False
        Me.bt203.Text = "Button25"
        Me.bt203.UseVisualStyleBackColor = True
        '
        'bt204
        '
        Me.bt204.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt204.Location = New System.Drawing.Point(62, 4)
        Me.bt204.Name = "bt204"
        Me.bt204.Size = New System.Drawing.Size(61, 35)
        Me.bt204.TabIndex = 157
        Me.bt204.TabStop = False
        Me.bt204.Text = "Button25"
        Me.bt204.UseVisualStyleBackColor = True
        '
        'bt205
        '
        Me.bt205.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt205.Location = New System.Drawing.Point(1, 4)
        Me.bt205.Name = "bt205"
        Me.bt205.Size = New System.Drawing.Size(61, 35)
        Me.bt205.TabIndex = 156
        Me.bt205.TabStop = False
        Me.bt205.Text = "Button25"
        Me.bt205.UseVisualStyleBackColor = True
        '
        'bt206
        '
        Me.bt206.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt206.Location = New System.Drawing.Point(123, 4)
        Me.bt206.Name = "bt206"
        Me.bt206.Size = New System.Drawing.Size(61, 35)
        Me.bt206.TabIndex = 155
        Me.bt206.TabStop = False
        Me.bt206.Text = "Button25"
        Me.bt206.UseVisualStyleBackColor = True
        '
        'bt207
        '
        Me.bt207.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt207.Location = New System.Drawing.Point(184, 4)
        Me.bt207.Name = "bt207"
        Me.bt207.Size = New System.Drawing.Size(61, 35)
        Me.bt207.TabIndex = 154
        Me.bt207.TabStop = False
        Me.bt207.Text = "Button25"
        Me.bt207.UseVisualStyleBackColor = True
        '
        'bt208
        '
        Me.bt208.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt208.Location = New System.Drawing.Point(428, 40)
        Me.bt208.Name = "bt208"
        Me.bt208.Size = New System.Drawing.Size(61, 35)
        Me.bt208.TabIndex = 153
        Me.bt208.TabStop = False
        Me.bt208.Text = "Button1"
        Me.bt208.UseVisualStyleBackColor = True
        '
        'bt209
        '
        Me.bt209.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt209.Location = New System.Drawing.Point(245, 40)
        Me.bt209.Name = "bt209"
        Me.bt209.Size = New System.Drawing.Size(61, 35)
        Me.bt209.TabIndex = 152
        Me.bt209.TabStop = False
        Me.bt209.Text = "Button25"
        Me.bt209.UseVisualStyleBackColor = True
        '
        'bt200
        '
        Me.bt200.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt200.Location = New System.Drawing.Point(123, 40)
        Me.bt200.Name = "bt200"
        Me.bt200.Size = New System.Drawing.Size(61, 35)
        Me.bt200.TabIndex = 151
        Me.bt200.TabStop = False
        Me.bt200.Text = "Button25"
        Me.bt200.UseVisualStyleBackColor = True
        '
        'tm통화상태
        '
        Me.tm통화상태.Interval = 5000
        '
        'tmBlink고객
        '
        Me.tmBlink고객.Enabled = True
        Me.tmBlink고객.Interval = 1000
        '
        'tmBlink영업
        '
        Me.tmBlink영업.Enabled = True
        Me.tmBlink영업.Interval = 1000
        '
        'bt234
        '
        Me.bt234.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt234.Location = New System.Drawing.Point(489, 4)
        Me.bt234.Name = "bt234"
        Me.bt234.Size = New System.Drawing.Size(61, 35)
        Me.bt234.TabIndex = 177
        Me.bt234.TabStop = False
        Me.bt234.Text = "Button1"
        Me.bt234.UseVisualStyleBackColor = True
        '
        'bt239
        '
        Me.bt239.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt239.Location = New System.Drawing.Point(184, 76)
        Me.bt239.Name = "bt239"
        Me.bt239.Size = New System.Drawing.Size(61, 35)
        Me.bt239.TabIndex = 183
        Me.bt239.TabStop = False
        Me.bt239.Text = "Button25"
        Me.bt239.UseVisualStyleBackColor = True
        '
        'bt241
        '
        Me.bt241.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt241.Location = New System.Drawing.Point(306, 76)
        Me.bt241.Name = "bt241"
        Me.bt241.Size = New System.Drawing.Size(61, 35)
        Me.bt241.TabIndex = 182
        Me.bt241.TabStop = False
        Me.bt241.Text = "Button25"
        Me.bt241.UseVisualStyleBackColor = True
        '
        'bt240
        '
        Me.bt240.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt240.Location = New System.Drawing.Point(245, 76)
        Me.bt240.Name = "bt240"
        Me.bt240.Size = New System.Drawing.Size(61, 35)
        Me.bt240.TabIndex = 181
        Me.bt240.TabStop = False
        Me.bt240.Text = "Button25"
        Me.bt240.UseVisualStyleBackColor = True
        '
        'bt236
        '
        Me.bt236.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt236.Location = New System.Drawing.Point(1, 76)
        Me.bt236.Name = "bt236"
        Me.bt236.Size = New System.Drawing.Size(61, 35)
        Me.bt236.TabIndex = 180
        Me.bt236.TabStop = False
        Me.bt236.Text = "Button25"
        Me.bt236.UseVisualStyleBackColor = True
        '
        'bt237
        '
        Me.bt237.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt237.Location = New System.Drawing.Point(62, 76)
        Me.bt237.Name = "bt237"
        Me.bt237.Size = New System.Drawing.Size(61, 35)
        Me.bt237.TabIndex = 179
        Me.bt237.TabStop = False
        Me.bt237.Text = "Button25"
        Me.bt237.UseVisualStyleBackColor = True
        '
        'bt238
        '
        Me.bt238.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt238.Location = New System.Drawing.Point(123, 76)
        Me.bt238.Name = "bt238"
        Me.bt238.Size = New System.Drawing.Size(61, 35)
        Me.bt238.TabIndex = 178
        Me.bt238.TabStop = False
        Me.bt238.Text = "Button25"
        Me.bt238.UseVisualStyleBackColor = True
        '
        'bt235
        '
        Me.bt235.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt235.Location = New System.Drawing.Point(489, 75)
        Me.bt235.Name = "bt235"
        Me.bt235.Size = New System.Drawing.Size(61, 35)
        Me.bt235.TabIndex = 185
        Me.bt235.TabStop = False
        Me.bt235.Text = "Button1"
        Me.bt235.UseVisualStyleBackColor = True
        '
        'bt242
        '
        Me.bt242.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt242.Location = New System.Drawing.Point(550, 76)
        Me.bt242.Name = "bt242"
        Me.bt242.Size = New System.Drawing.Size(61, 35)
        Me.bt242.TabIndex = 184
        Me.bt242.TabStop = False
        Me.bt242.Text = "Button25"
        Me.bt242.UseVisualStyleBackColor = True
        '
        'lb총콜수
        '
        Me.lb총콜수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb총콜수.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총콜수.Location = New System.Drawing.Point(374, 82)
        Me.lb총콜수.Name = "lb총콜수"
        Me.lb총콜수.Size = New System.Drawing.Size(51, 23)
        Me.lb총콜수.TabIndex = 186
        Me.lb총콜수.Text = "500"
        Me.lb총콜수.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt총통화합계
        '
        Me.bt총통화합계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt총통화합계.FlatAppearance.BorderSize = 0
        Me.bt총통화합계.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt총통화합계.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt총통화합계.Location = New System.Drawing.Point(369, 48)
        Me.bt총통화합계.Name = "bt총통화합계"
        Me.bt총통화합계.Size = New System.Drawing.Size(59, 20)
        Me.bt총통화합계.TabIndex = 187
        Me.bt총통화합계.TabStop = False
        Me.bt총통화합계.Text = "44:44"
        Me.bt총통화합계.UseVisualStyleBackColor = False
        '
        'bt243
        '
        Me.bt243.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt243.Location = New System.Drawing.Point(428, 76)
        Me.bt243.Name = "bt243"
        Me.bt243.Size = New System.Drawing.Size(61, 35)
        Me.bt243.TabIndex = 188
        Me.bt243.TabStop = False
        Me.bt243.Text = "Button25"
        Me.bt243.UseVisualStyleBackColor = True
        '
        'StatusBar1
        '
        Me.StatusBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StatusBar1.Location = New System.Drawing.Point(0, 115)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbp직게공지, Me.sbp통계, Me.sbp고객공개버전, Me.sbp시계})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(688, 22)
        Me.StatusBar1.TabIndex = 189
        '
        'sbp직게공지
        '
        Me.sbp직게공지.Name = "sbp직게공지"
        Me.sbp직게공지.Width = 330
        '
        'sbp통계
        '
        Me.sbp통계.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbp통계.Name = "sbp통계"
        Me.sbp통계.Text = "내소속부서 대기콜"
        Me.sbp통계.Width = 110
        '
        'sbp고객공개버전
        '
        Me.sbp고객공개버전.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbp고객공개버전.Name = "sbp고객공개버전"
        Me.sbp고객공개버전.Text = "고객,상담 공개버전 명단"
        Me.sbp고객공개버전.Width = 110
        '
        'sbp시계
        '
        Me.sbp시계.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbp시계.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.sbp시계.MinWidth = 100
        Me.sbp시계.Name = "sbp시계"
        Me.sbp시계.Text = "Status Panel3"
        Me.sbp시계.Width = 121
        '
        'Desk통화복사
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 137)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.bt243)
        Me.Controls.Add(Me.bt총통화합계)
        Me.Controls.Add(Me.lb총콜수)
        Me.Controls.Add(Me.bt235)
        Me.Controls.Add(Me.bt242)
        Me.Controls.Add(Me.bt239)
        Me.Controls.Add(Me.bt241)
        Me.Controls.Add(Me.bt240)
        Me.Controls.Add(Me.bt236)
        Me.Controls.Add(Me.bt237)
        Me.Controls.Add(Me.bt238)
        Me.Controls.Add(Me.bt234)
        Me.Controls.Add(Me.lb통화중)
        Me.Controls.Add(Me.bt213)
        Me.Controls.Add(Me.bt212)
        Me.Controls.Add(Me.bt영업부)
        Me.Controls.Add(Me.bt고객지원부)
        Me.Controls.Add(Me.bt230)
        Me.Controls.Add(Me.bt231)
        Me.Controls.Add(Me.bt232)
        Me.Controls.Add(Me.bt211)
        Me.Controls.Add(Me.bt233)
        Me.Controls.Add(Me.bt210)
        Me.Controls.Add(Me.bt201)
        Me.Controls.Add(Me.bt202)
        Me.Controls.Add(Me.bt203)
        Me.Controls.Add(Me.bt204)
        Me.Controls.Add(Me.bt205)
        Me.Controls.Add(Me.bt206)
        Me.Controls.Add(Me.bt207)
        Me.Controls.Add(Me.bt208)
        Me.Controls.Add(Me.bt209)
        Me.Controls.Add(Me.bt200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(694, 166)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(694, 166)
        Me.Name = "Desk통화복사"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "통화,상담 명단보기"
        CType(Me.sbp직게공지, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbp통계, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbp고객공개버전, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbp시계, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
