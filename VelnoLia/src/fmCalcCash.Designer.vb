<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmCalcCash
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.lblTotGum = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lbl10 = New System.Windows.Forms.Label
        Me.tb10 = New VelnoLia.ucTextBoxE
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbl50 = New System.Windows.Forms.Label
        Me.tb50 = New VelnoLia.ucTextBoxE
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbl100 = New System.Windows.Forms.Label
        Me.tb100 = New VelnoLia.ucTextBoxE
        Me.Label14 = New System.Windows.Forms.Label
        Me.lbl500 = New System.Windows.Forms.Label
        Me.tb500 = New VelnoLia.ucTextBoxE
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbl1000 = New System.Windows.Forms.Label
        Me.tb1000 = New VelnoLia.ucTextBoxE
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbl5000 = New System.Windows.Forms.Label
        Me.tb5000 = New VelnoLia.ucTextBoxE
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbl10000 = New System.Windows.Forms.Label
        Me.tb10000 = New VelnoLia.ucTextBoxE
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbl50000 = New System.Windows.Forms.Label
        Me.tb50000 = New VelnoLia.ucTextBoxE
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl100000 = New System.Windows.Forms.Label
        Me.tb100000 = New VelnoLia.ucTextBoxE
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.btClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "/Z0LHFvzwahaBts+kVEfExDsS/N4w9QisWjI"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lblTotGum)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.lbl10)
        Me.GroupBox1.Controls.Add(Me.tb10)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lbl50)
        Me.GroupBox1.Controls.Add(Me.tb50)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.lbl100)
        Me.GroupBox1.Controls.Add(Me.tb100)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.lbl500)
        Me.GroupBox1.Controls.Add(Me.tb500)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lbl1000)
        Me.GroupBox1.Controls.Add(Me.tb1000)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.lbl5000)
        Me.GroupBox1.Controls.Add(Me.tb5000)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lbl10000)
        Me.GroupBox1.Controls.Add(Me.tb10000)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lbl50000)
        Me.GroupBox1.Controls.Add(Me.tb50000)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lbl100000)
        Me.GroupBox1.Controls.Add(Me.tb100000)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(16, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(370, 448)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label26.Location = New System.Drawing.Point(16, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(337, 35)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "Tp/WCMjkJ3rf1FHaP0LMqpY3XwVRVgAC"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label23.Location = New System.Drawing.Point(190, 57)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(163, 35)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "7xwTw2QO9W8ZiaeLXXdc+cQh3ZHb3EQ="
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label25.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label25.Location = New System.Drawing.Point(115, 57)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 35)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "722biO3vAMoRZ+pvXqa9Heo="
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label24.Location = New System.Drawing.Point(16, 57)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 35)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "qu66paxxsMfiraLzxFqQNnc="
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotGum
        '
        Me.lblTotGum.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTotGum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotGum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotGum.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotGum.ForeColor = System.Drawing.Color.Red
        Me.lblTotGum.Location = New System.Drawing.Point(190, 397)
        Me.lblTotGum.Name = "lblTotGum"
        Me.lblTotGum.Size = New System.Drawing.Size(163, 35)
        Me.lblTotGum.TabIndex = 31
        Me.lblTotGum.Text = "e0AcnoaCsWRjriz6WXfa6YI="
        Me.lblTotGum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label21.Location = New System.Drawing.Point(16, 397)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(175, 35)
        Me.Label21.TabIndex = 30
        Me.Label21.Text = "OXjqY5m6OIIJjHn8SqtwCHPmTmDdG/xBtjVgfSw="
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl10
        '
        Me.lbl10.BackColor = System.Drawing.Color.Beige
        Me.lbl10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl10.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl10.Location = New System.Drawing.Point(190, 363)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(163, 35)
        Me.lbl10.TabIndex = 26
        Me.lbl10.Text = "YQb9slMEAbKXXi1sGgz+b+JjkPZJpKM="
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb10
        '
        Me.tb10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb10.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb10.FocusedFont = New System.Drawing.Font("3jRmCypi0Cuat91Knt5su/wqJW7fm6bJCqSg", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb10.FocusedForeColor = System.Drawing.Color.Black
        Me.tb10.Font = New System.Drawing.Font("Jlcuw8ykU8qPezxL70A4qGzTMQWdI+yv", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10.ForeColor = System.Drawing.Color.Blue
        Me.tb10.Location = New System.Drawing.Point(115, 363)
        Me.tb10.Name = "tb10"
        Me.tb10.NormalFont = New System.Drawing.Font("hM1L9Vy09UNQRoGjiZnjlmYOLiWQYMuw8WXE/oaq6Tfw", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10.NumericOnly = True
        Me.tb10.Size = New System.Drawing.Size(76, 35)
        Me.tb10.TabIndex = 9
        Me.tb10.Text = "Nd5BfwokErUbOhk77Oncu83m"
        Me.tb10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label18.Location = New System.Drawing.Point(16, 363)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 35)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "GKSmSJ2QuzgE+sgMw9SuNqQSXHuwFkOamyA="
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl50
        '
        Me.lbl50.BackColor = System.Drawing.Color.Beige
        Me.lbl50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl50.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl50.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl50.Location = New System.Drawing.Point(190, 329)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(163, 35)
        Me.lbl50.TabIndex = 23
        Me.lbl50.Text = "dK3opWQ2HrbD2t8KkdNxcbFldsvu"
        Me.lbl50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb50
        '
        Me.tb50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb50.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb50.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb50.FocusedForeColor = System.Drawing.Color.Black
        Me.tb50.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50.ForeColor = System.Drawing.Color.Blue
        Me.tb50.Location = New System.Drawing.Point(115, 329)
        Me.tb50.Name = "tb50"
        Me.tb50.NormalFont = New System.Drawing.Font("u8h4gUJFZpofWLMHZn9Cu75Az/N6PMYJZW0VBkx0FwKc", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50.NumericOnly = True
        Me.tb50.Size = New System.Drawing.Size(76, 35)
        Me.tb50.TabIndex = 8
        Me.tb50.Text = "s5Hvgb/1d7ans3y/A8H2+Qn2"
        Me.tb50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 329)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 35)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "HCTFZnsSvsEc/luBPFRm4McXXHqwFkOamyA="
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl100
        '
        Me.lbl100.BackColor = System.Drawing.Color.Beige
        Me.lbl100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl100.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl100.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl100.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl100.Location = New System.Drawing.Point(190, 295)
        Me.lbl100.Name = "lbl100"
        Me.lbl100.Size = New System.Drawing.Size(163, 35)
        Me.lbl100.TabIndex = 20
        Me.lbl100.Text = "mCSlT/L//KO3+PqyUvxhKkOFyE57DOc="
        Me.lbl100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb100
        '
        Me.tb100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb100.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb100.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb100.FocusedForeColor = System.Drawing.Color.Black
        Me.tb100.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100.ForeColor = System.Drawing.Color.Blue
        Me.tb100.Location = New System.Drawing.Point(115, 295)
        Me.tb100.Name = "tb100"
        Me.tb100.NormalFont = New System.Drawing.Font("fbgiQlqyjZkd0PdVUn89eJGQMK6oWKm6GUDk1nvl", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100.NumericOnly = True
        Me.tb100.Size = New System.Drawing.Size(76, 35)
        Me.tb100.TabIndex = 7
        Me.tb100.Text = "e1+T8FIhhaqXe5D1jcrD2KFD"
        Me.tb100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 295)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 35)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "353tQwuKeHEUSrJvnXDLwfOxQg9lISEHoG8="
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl500
        '
        Me.lbl500.BackColor = System.Drawing.Color.Beige
        Me.lbl500.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl500.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl500.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl500.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl500.Location = New System.Drawing.Point(190, 261)
        Me.lbl500.Name = "lbl500"
        Me.lbl500.Size = New System.Drawing.Size(163, 35)
        Me.lbl500.TabIndex = 17
        Me.lbl500.Text = "T6ISB32TwovcvDKfkzPJlJqehHzY7Q=="
        Me.lbl500.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb500
        '
        Me.tb500.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb500.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb500.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb500.FocusedForeColor = System.Drawing.Color.Black
        Me.tb500.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb500.ForeColor = System.Drawing.Color.Blue
        Me.tb500.Location = New System.Drawing.Point(115, 261)
        Me.tb500.Name = "tb500"
        Me.tb500.NormalFont = New System.Drawing.Font("8oWD/vDsm4fBC/cih5gK27k7/nrXM7fy9GjMofG1MhOr", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb500.NumericOnly = True
        Me.tb500.Size = New System.Drawing.Size(76, 35)
        Me.tb500.TabIndex = 6
        Me.tb500.Text = "bgGnT3xrCa3x/hVO3hXWqGJv"
        Me.tb500.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 261)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 35)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "yIKp+MkuEQDnY4e4JEeUixs9I6/+QwbvL7E="
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl1000
        '
        Me.lbl1000.BackColor = System.Drawing.Color.Beige
        Me.lbl1000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl1000.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl1000.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1000.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl1000.Location = New System.Drawing.Point(190, 227)
        Me.lbl1000.Name = "lbl1000"
        Me.lbl1000.Size = New System.Drawing.Size(163, 35)
        Me.lbl1000.TabIndex = 14
        Me.lbl1000.Text = "g0j4RpkT/8w5ZNUZ8CcPz4JdMtlY"
        Me.lbl1000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb1000
        '
        Me.tb1000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb1000.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb1000.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb1000.FocusedForeColor = System.Drawing.Color.Black
        Me.tb1000.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb1000.ForeColor = System.Drawing.Color.Blue
        Me.tb1000.Location = New System.Drawing.Point(115, 227)
        Me.tb1000.Name = "tb1000"
        Me.tb1000.NormalFont = New System.Drawing.Font("juif9uxkP7zWT0sXWG5Nc5WCgpvT1CipdEI4vve5zk6r", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb1000.NumericOnly = True
        Me.tb1000.Size = New System.Drawing.Size(76, 35)
        Me.tb1000.TabIndex = 5
        Me.tb1000.Text = "nvsAzsaqQhi428x+bKNgvH5y"
        Me.tb1000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 227)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 35)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "ZVGyl2cVDaPwfQxvSztcT7NcnGMfDXkMG3Q="
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl5000
        '
        Me.lbl5000.BackColor = System.Drawing.Color.Beige
        Me.lbl5000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl5000.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl5000.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5000.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl5000.Location = New System.Drawing.Point(190, 193)
        Me.lbl5000.Name = "lbl5000"
        Me.lbl5000.Size = New System.Drawing.Size(163, 35)
        Me.lbl5000.TabIndex = 11
        Me.lbl5000.Text = "s1OzERqsVtBJ9H8NP8Q+fIwUrHTI"
        Me.lbl5000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb5000
        '
        Me.tb5000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb5000.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb5000.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb5000.FocusedForeColor = System.Drawing.Color.Black
        Me.tb5000.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb5000.ForeColor = System.Drawing.Color.Blue
        Me.tb5000.Location = New System.Drawing.Point(115, 193)
        Me.tb5000.Name = "tb5000"
        Me.tb5000.NormalFont = New System.Drawing.Font("Q0nqm04/aRK3MWB9QFOuRzw783ubgtweM6A5mm2cQq4=", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb5000.NumericOnly = True
        Me.tb5000.Size = New System.Drawing.Size(76, 35)
        Me.tb5000.TabIndex = 4
        Me.tb5000.Text = "3j6cw9jIOQTHW+RG68u4DePY"
        Me.tb5000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 193)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 35)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "1EudHX55iFizCRTT0/AeHvsQzLAbbY+smNw="
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl10000
        '
        Me.lbl10000.BackColor = System.Drawing.Color.Beige
        Me.lbl10000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl10000.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl10000.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10000.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl10000.Location = New System.Drawing.Point(190, 159)
        Me.lbl10000.Name = "lbl10000"
        Me.lbl10000.Size = New System.Drawing.Size(163, 35)
        Me.lbl10000.TabIndex = 8
        Me.lbl10000.Text = "m5L1vVy19MG2963GhH/DqwC7qTHv530="
        Me.lbl10000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb10000
        '
        Me.tb10000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb10000.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb10000.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb10000.FocusedForeColor = System.Drawing.Color.Black
        Me.tb10000.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10000.ForeColor = System.Drawing.Color.Blue
        Me.tb10000.Location = New System.Drawing.Point(115, 159)
        Me.tb10000.Name = "tb10000"
        Me.tb10000.NormalFont = New System.Drawing.Font("0LIlpVYRYUDT/pamJIFw5LjQlbfa7dt3Nr1ERF+e6VSc", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb10000.NumericOnly = True
        Me.tb10000.Size = New System.Drawing.Size(76, 35)
        Me.tb10000.TabIndex = 3
        Me.tb10000.Text = "SQL8rvowd3wgci+7rhxBDBAS"
        Me.tb10000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 35)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "rr2EVyp7YjTnp3J0GCodrgl8lTG1eq43/18="
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl50000
        '
        Me.lbl50000.BackColor = System.Drawing.Color.Beige
        Me.lbl50000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl50000.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl50000.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl50000.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl50000.Location = New System.Drawing.Point(190, 125)
        Me.lbl50000.Name = "lbl50000"
        Me.lbl50000.Size = New System.Drawing.Size(163, 35)
        Me.lbl50000.TabIndex = 5
        Me.lbl50000.Text = "LkHe/x3qw4qS93tXj4m92BSpPfdWB3E="
        Me.lbl50000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb50000
        '
        Me.tb50000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb50000.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb50000.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb50000.FocusedForeColor = System.Drawing.Color.Black
        Me.tb50000.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50000.ForeColor = System.Drawing.Color.Blue
        Me.tb50000.Location = New System.Drawing.Point(115, 125)
        Me.tb50000.Name = "tb50000"
        Me.tb50000.NormalFont = New System.Drawing.Font("RfgoPATw5VxfGWr0VIiFiIAWjXzF2S/jA5v0SzP1", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb50000.NumericOnly = True
        Me.tb50000.Size = New System.Drawing.Size(76, 35)
        Me.tb50000.TabIndex = 2
        Me.tb50000.Text = "ZpCQSNq7udLbka3YhkXqF7Y="
        Me.tb50000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("5Zixcv7n8ujgZww=", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 35)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "amdjNpRFm7khJQaFO64n3RJNejHK7nE="
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl100000
        '
        Me.lbl100000.BackColor = System.Drawing.Color.Beige
        Me.lbl100000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl100000.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl100000.Font = New System.Drawing.Font("8txbEsY9fKGRSegmxANrN964vBy8UlY=", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl100000.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl100000.Location = New System.Drawing.Point(190, 91)
        Me.lbl100000.Name = "lbl100000"
        Me.lbl100000.Size = New System.Drawing.Size(163, 35)
        Me.lbl100000.TabIndex = 2
        Me.lbl100000.Text = "rS0WyOXBSn/VEy76vMlP0IFnRsIdsaNOfgY="
        Me.lbl100000.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb100000
        '
        Me.tb100000.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb100000.FocusedBackColor = System.Drawing.Color.GreenYellow
        Me.tb100000.FocusedFont = New System.Drawing.Font("Kzs0Z3LKTpRKcpDX5ZKrhfBbwlO/6UaV/zDU", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb100000.FocusedForeColor = System.Drawing.Color.Black
        Me.tb100000.Font = New System.Drawing.Font("6iOxbYQrhXiObsB6H8xSp2hJYeoKEG1+", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100000.ForeColor = System.Drawing.Color.Blue
        Me.tb100000.Location = New System.Drawing.Point(115, 91)
        Me.tb100000.Name = "tb100000"
        Me.tb100000.NormalFont = New System.Drawing.Font("wO0yJ0c8qgWcaklMKvvmn/VcXvynig2fZ8iUFfVOlvFq", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb100000.NumericOnly = True
        Me.tb100000.Size = New System.Drawing.Size(76, 35)
        Me.tb100000.TabIndex = 1
        Me.tb100000.Text = "3J2/hwusvcfJIlrp3gr7ztyD"
        Me.tb100000.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Location = New System.Drawing.Point(413, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(186, 146)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Ivory
        Me.Label28.Location = New System.Drawing.Point(10, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(164, 59)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "VaQoRrMs+lYRpZlxIicwya8I/oZkMdilc7QgS654EP0EixFSoxLcj7mdqEOQ0dn9b+mSmpsKA7cj8/j+tEDkHkfpd41dw1ZejQ=="
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("J/6OmwN563SpWscy1I0xtI/sokeIS37DGrE=", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Ivory
        Me.Label27.Location = New System.Drawing.Point(33, 41)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(134, 12)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "5S4TIDAqVf+Cv4/AU8n+5YOY7xLJoI0="
        '
        'btClose
        '
        Me.btClose.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btClose.Location = New System.Drawing.Point(513, 422)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(86, 61)
        Me.btClose.TabIndex = 4
        Me.btClose.TabStop = False
        Me.btClose.Text = "L73PZukr3D35sJAt9lUsr9GK"
        Me.btClose.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("8KOPl9TO30uczXxbtyoUMMInXcfI8aCg", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 475)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "HLOvWku6SFn977R91MpyPpJbAA0uMCpq7sto8/0cWio="
        '
        'fmCalcCash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(618, 494)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fmCalcCash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "7s2PEHDevzuG0yfZLC+RFoxOvUU="
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb100000 As VelnoLia.ucTextBoxE
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents tb10 As VelnoLia.ucTextBoxE
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbl50 As System.Windows.Forms.Label
    Friend WithEvents tb50 As VelnoLia.ucTextBoxE
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbl100 As System.Windows.Forms.Label
    Friend WithEvents tb100 As VelnoLia.ucTextBoxE
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbl500 As System.Windows.Forms.Label
    Friend WithEvents tb500 As VelnoLia.ucTextBoxE
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl1000 As System.Windows.Forms.Label
    Friend WithEvents tb1000 As VelnoLia.ucTextBoxE
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl5000 As System.Windows.Forms.Label
    Friend WithEvents tb5000 As VelnoLia.ucTextBoxE
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl10000 As System.Windows.Forms.Label
    Friend WithEvents tb10000 As VelnoLia.ucTextBoxE
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl50000 As System.Windows.Forms.Label
    Friend WithEvents tb50000 As VelnoLia.ucTextBoxE
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl100000 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblTotGum As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
