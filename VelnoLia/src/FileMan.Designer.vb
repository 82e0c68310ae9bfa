Option Strict Off
Option Explicit On

Partial Class FileMan
    Inherits System.Windows.Forms.Form

    Friend WithEvents bt1자료보관백업 As System.Windows.Forms.Button
    Friend WithEvents bt2자료복구 As System.Windows.Forms.Button
    Friend WithEvents bt4전체접속PC강제종료 As System.Windows.Forms.Button
    Friend WithEvents bt5강제수동일결산 As System.Windows.Forms.Button
    Friend WithEvents bt6강제수동월결산 As System.Windows.Forms.Button
    Friend WithEvents bt7거래처코드변경 As System.Windows.Forms.Button
    Friend WithEvents bt8품목코드변경 As System.Windows.Forms.Button
    Friend WithEvents bt11전표화일대체전표검사 As System.Windows.Forms.Button
    Friend WithEvents bt12자료초기화 As System.Windows.Forms.Button
    Friend WithEvents bt13외부전표화일불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt16강제수동거래처잔액이월 As System.Windows.Forms.Button
    Friend WithEvents bt21품목단가일괄변경 As System.Windows.Forms.Button
    Friend WithEvents bt25평가법으로이월단가작성 As System.Windows.Forms.Button
    Friend WithEvents bt27월이하자료보관및삭제 As System.Windows.Forms.Button
    Friend WithEvents bt28월이하자료복구 As System.Windows.Forms.Button
    Friend WithEvents bt31외부품목화일불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt33품목대분류일괄변경 As System.Windows.Forms.Button
    Friend WithEvents bt32외부거래처화일불러오기 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileMan))
        Me.bt7거래처코드변경 = New System.Windows.Forms.Button()
        Me.bt4전체접속PC강제종료 = New System.Windows.Forms.Button()
        Me.bt6강제수동월결산 = New System.Windows.Forms.Button()
        Me.bt5강제수동일결산 = New System.Windows.Forms.Button()
        Me.bt2자료복구 = New System.Windows.Forms.Button()
        Me.bt1자료보관백업 = New System.Windows.Forms.Button()
        Me.bt11전표화일대체전표검사 = New System.Windows.Forms.Button()
        Me.bt8품목코드변경 = New System.Windows.Forms.Button()
        Me.bt31외부품목화일불러오기 = New System.Windows.Forms.Button()
        Me.bt28월이하자료복구 = New System.Windows.Forms.Button()
        Me.bt27월이하자료보관및삭제 = New System.Windows.Forms.Button()
        Me.bt16강제수동거래처잔액이월 = New System.Windows.Forms.Button()
        Me.bt25평가법으로이월단가작성 = New System.Windows.Forms.Button()
        Me.bt21품목단가일괄변경 = New System.Windows.Forms.Button()
        Me.bt13외부전표화일불러오기 = New System.Windows.Forms.Button()
        Me.bt12자료초기화 = New System.Windows.Forms.Button()
        Me.bt33품목대분류일괄변경 = New System.Windows.Forms.Button()
        Me.bt32외부거래처화일불러오기 = New System.Windows.Forms.Button()
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'bt7거래처코드변경
        '
        Me.bt7거래처코드변경.BackColor = System.Drawing.Color.White
        Me.bt7거래처코드변경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt7거래처코드변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt7거래처코드변경.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt7거래처코드변경.Location = New System.Drawing.Point(15, 253)
        Me.bt7거래처코드변경.Name = "bt7거래처코드변경"
        Me.bt7거래처코드변경.Size = New System.Drawing.Size(184, 40)
        Me.bt7거래처코드변경.TabIndex = 5
        Me.bt7거래처코드변경.Text = "거래처코드변경"
        Me.bt7거래처코드변경.UseVisualStyleBackColor = False
        '
        'bt4전체접속PC강제종료
        '
        Me.bt4전체접속PC강제종료.BackColor = System.Drawing.Color.White
        Me.bt4전체접속PC강제종료.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt4전체접속PC강제종료.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt4전체접속PC강제종료.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt4전체접속PC강제종료.Location = New System.Drawing.Point(15, 109)
        Me.bt4전체접속PC강제종료.Name = "bt4전체접속PC강제종료"
        Me.bt4전체접속PC강제종료.Size = New System.Drawing.Size(184, 40)
        Me.bt4전체접속PC강제종료.TabIndex = 2
        Me.bt4전체접속PC강제종료.Text = "사용접속컴퓨터명단"
        Me.bt4전체접속PC강제종료.UseVisualStyleBackColor = False
        '
        'bt6강제수동월결산
        '
        Me.bt6강제수동월결산.BackColor = System.Drawing.Color.White
        Me.bt6강제수동월결산.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt6강제수동월결산.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt6강제수동월결산.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt6강제수동월결산.Location = New System.Drawing.Point(15, 205)
        Me.bt6강제수동월결산.Name = "bt6강제수동월결산"
        Me.bt6강제수동월결산.Size = New System.Drawing.Size(184, 40)
        Me.bt6강제수동월결산.TabIndex = 4
        Me.bt6강제수동월결산.Text = "강제수동 월결산"
        Me.bt6강제수동월결산.UseVisualStyleBackColor = False
        '
        'bt5강제수동일결산
        '
        Me.bt5강제수동일결산.BackColor = System.Drawing.Color.White
        Me.bt5강제수동일결산.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt5강제수동일결산.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt5강제수동일결산.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt5강제수동일결산.Location = New System.Drawing.Point(15, 157)
        Me.bt5강제수동일결산.Name = "bt5강제수동일결산"
        Me.bt5강제수동일결산.Size = New System.Drawing.Size(184, 40)
        Me.bt5강제수동일결산.TabIndex = 3
        Me.bt5강제수동일결산.Text = "강제수동 일결산"
        Me.bt5강제수동일결산.UseVisualStyleBackColor = False
        '
        'bt2자료복구
        '
        Me.bt2자료복구.BackColor = System.Drawing.Color.White
        Me.bt2자료복구.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt2자료복구.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt2자료복구.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt2자료복구.Location = New System.Drawing.Point(15, 61)
        Me.bt2자료복구.Name = "bt2자료복구"
        Me.bt2자료복구.Size = New System.Drawing.Size(184, 40)
        Me.bt2자료복구.TabIndex = 1
        Me.bt2자료복구.Text = "자료복구"
        Me.bt2자료복구.UseVisualStyleBackColor = False
        '
        'bt1자료보관백업
        '
        Me.bt1자료보관백업.BackColor = System.Drawing.Color.White
        Me.bt1자료보관백업.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt1자료보관백업.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt1자료보관백업.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1자료보관백업.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.bt1자료보관백업.Location = New System.Drawing.Point(15, 15)
        Me.bt1자료보관백업.Name = "bt1자료보관백업"
        Me.bt1자료보관백업.Size = New System.Drawing.Size(184, 40)
        Me.bt1자료보관백업.TabIndex = 0
        Me.bt1자료보관백업.Text = "자료보관 및 백업"
        Me.bt1자료보관백업.UseVisualStyleBackColor = False
        '
        'bt11전표화일대체전표검사
        '
        Me.bt11전표화일대체전표검사.BackColor = System.Drawing.Color.White
        Me.bt11전표화일대체전표검사.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt11전표화일대체전표검사.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt11전표화일대체전표검사.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt11전표화일대체전표검사.Location = New System.Drawing.Point(207, 61)
        Me.bt11전표화일대체전표검사.Name = "bt11전표화일대체전표검사"
        Me.bt11전표화일대체전표검사.Size = New System.Drawing.Size(184, 40)
        Me.bt11전표화일대체전표검사.TabIndex = 7
        Me.bt11전표화일대체전표검사.Text = "전표화일 대체전표 검사"
        Me.bt11전표화일대체전표검사.UseVisualStyleBackColor = False
        '
        'bt8품목코드변경
        '
        Me.bt8품목코드변경.BackColor = System.Drawing.Color.White
        Me.bt8품목코드변경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt8품목코드변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt8품목코드변경.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt8품목코드변경.Location = New System.Drawing.Point(205, 15)
        Me.bt8품목코드변경.Name = "bt8품목코드변경"
        Me.bt8품목코드변경.Size = New System.Drawing.Size(184, 40)
        Me.bt8품목코드변경.TabIndex = 6
        Me.bt8품목코드변경.Text = "품목코드변경"
        Me.bt8품목코드변경.UseVisualStyleBackColor = False
        '
        'bt31외부품목화일불러오기
        '
        Me.bt31외부품목화일불러오기.BackColor = System.Drawing.Color.White
        Me.bt31외부품목화일불러오기.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt31외부품목화일불러오기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt31외부품목화일불러오기.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt31외부품목화일불러오기.Location = New System.Drawing.Point(397, 157)
        Me.bt31외부품목화일불러오기.Name = "bt31외부품목화일불러오기"
        Me.bt31외부품목화일불러오기.Size = New System.Drawing.Size(184, 40)
        Me.bt31외부품목화일불러오기.TabIndex = 15
        Me.bt31외부품목화일불러오기.Text = "외부       품목화일 불러오기"
        Me.bt31외부품목화일불러오기.UseVisualStyleBackColor = False
        '
        'bt28월이하자료복구
        '
        Me.bt28월이하자료복구.BackColor = System.Drawing.Color.White
        Me.bt28월이하자료복구.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt28월이하자료복구.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt28월이하자료복구.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt28월이하자료복구.Location = New System.Drawing.Point(397, 109)
        Me.bt28월이하자료복구.Name = "bt28월이하자료복구"
        Me.bt28월이하자료복구.Size = New System.Drawing.Size(184, 40)
        Me.bt28월이하자료복구.TabIndex = 14
        Me.bt28월이하자료복구.Text = "월이하 자료복구"
        Me.bt28월이하자료복구.UseVisualStyleBackColor = False
        '
        'bt27월이하자료보관및삭제
        '
        Me.bt27월이하자료보관및삭제.BackColor = System.Drawing.Color.White
        Me.bt27월이하자료보관및삭제.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt27월이하자료보관및삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt27월이하자료보관및삭제.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt27월이하자료보관및삭제.Location = New System.Drawing.Point(397, 61)
        Me.bt27월이하자료보관및삭제.Name = "bt27월이하자료보관및삭제"
        Me.bt27월이하자료보관및삭제.Size = New System.Drawing.Size(184, 40)
        Me.bt27월이하자료보관및삭제.TabIndex = 13
        Me.bt27월이하자료보관및삭제.Text = "월이하 자료보관 및 삭제"
        Me.bt27월이하자료보관및삭제.UseVisualStyleBackColor = False
        '
        'bt16강제수동거래처잔액이월
        '
        Me.bt16강제수동거래처잔액이월.BackColor = System.Drawing.Color.White
        Me.bt16강제수동거래처잔액이월.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt16강제수동거래처잔액이월.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt16강제수동거래처잔액이월.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt16강제수동거래처잔액이월.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.bt16강제수동거래처잔액이월.Location = New System.Drawing.Point(207, 205)
        Me.bt16강제수동거래처잔액이월.Name = "bt16강제수동거래처잔액이월"
        Me.bt16강제수동거래처잔액이월.Size = New System.Drawing.Size(184, 40)
        Me.bt16강제수동거래처잔액이월.TabIndex = 10
        Me.bt16강제수동거래처잔액이월.Text = "강제수동 거래처잔액이월"
        Me.bt16강제수동거래처잔액이월.UseVisualStyleBackColor = False
        '
        'bt25평가법으로이월단가작성
        '
        Me.bt25평가법으로이월단가작성.BackColor = System.Drawing.Color.White
        Me.bt25평가법으로이월단가작성.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt25평가법으로이월단가작성.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt25평가법으로이월단가작성.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt25평가법으로이월단가작성.Location = New System.Drawing.Point(395, 15)
        Me.bt25평가법으로이월단가작성.Name = "bt25평가법으로이월단가작성"
        Me.bt25평가법으로이월단가작성.Size = New System.Drawing.Size(184, 40)
        Me.bt25평가법으로이월단가작성.TabIndex = 12
        Me.bt25평가법으로이월단가작성.Text = "평가법으로 이월단가 작성"
        Me.bt25평가법으로이월단가작성.UseVisualStyleBackColor = False
        '
        'bt21품목단가일괄변경
        '
        Me.bt21품목단가일괄변경.BackColor = System.Drawing.Color.White
        Me.bt21품목단가일괄변경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt21품목단가일괄변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt21품목단가일괄변경.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt21품목단가일괄변경.Location = New System.Drawing.Point(207, 253)
        Me.bt21품목단가일괄변경.Name = "bt21품목단가일괄변경"
        Me.bt21품목단가일괄변경.Size = New System.Drawing.Size(184, 40)
        Me.bt21품목단가일괄변경.TabIndex = 11
        Me.bt21품목단가일괄변경.Text = "품목단가 일괄변경"
        Me.bt21품목단가일괄변경.UseVisualStyleBackColor = False
        '
        'bt13외부전표화일불러오기
        '
        Me.bt13외부전표화일불러오기.BackColor = System.Drawing.Color.White
        Me.bt13외부전표화일불러오기.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt13외부전표화일불러오기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt13외부전표화일불러오기.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt13외부전표화일불러오기.Location = New System.Drawing.Point(207, 157)
        Me.bt13외부전표화일불러오기.Name = "bt13외부전표화일불러오기"
        Me.bt13외부전표화일불러오기.Size = New System.Drawing.Size(184, 40)
        Me.bt13외부전표화일불러오기.TabIndex = 9
        Me.bt13외부전표화일불러오기.Text = "외부전표화일 불러오기"
        Me.bt13외부전표화일불러오기.UseVisualStyleBackColor = False
        '
        'bt12자료초기화
        '
        Me.bt12자료초기화.BackColor = System.Drawing.Color.White
        Me.bt12자료초기화.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt12자료초기화.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt12자료초기화.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt12자료초기화.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.bt12자료초기화.Location = New System.Drawing.Point(207, 109)
        Me.bt12자료초기화.Name = "bt12자료초기화"
        Me.bt12자료초기화.Size = New System.Drawing.Size(184, 40)
        Me.bt12자료초기화.TabIndex = 8
        Me.bt12자료초기화.Text = "자료초기화"
        Me.bt12자료초기화.UseVisualStyleBackColor = False
        '
        'bt33품목대분류일괄변경
        '
        Me.bt33품목대분류일괄변경.BackColor = System.Drawing.Color.White
        Me.bt33품목대분류일괄변경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt33품목대분류일괄변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt33품목대분류일괄변경.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt33품목대분류일괄변경.ForeColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(16, Byte), Integer))
        Me.bt33품목대분류일괄변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt33품목대분류일괄변경.Location = New System.Drawing.Point(397, 253)
        Me.bt33품목대분류일괄변경.Name = "bt33품목대분류일괄변경"
        Me.bt33품목대분류일괄변경.Size = New System.Drawing.Size(184, 40)
        Me.bt33품목대분류일괄변경.TabIndex = 17
        Me.bt33품목대분류일괄변경.Text = "품목대분류일괄변경"
        Me.bt33품목대분류일괄변경.UseVisualStyleBackColor = False
        '
        'bt32외부거래처화일불러오기
        '
        Me.bt32외부거래처화일불러오기.BackColor = System.Drawing.Color.White
        Me.bt32외부거래처화일불러오기.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt32외부거래처화일불러오기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt32외부거래처화일불러오기.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt32외부거래처화일불러오기.Location = New System.Drawing.Point(397, 205)
        Me.bt32외부거래처화일불러오기.Name = "bt32외부거래처화일불러오기"
        Me.bt32외부거래처화일불러오기.Size = New System.Drawing.Size(184, 40)
        Me.bt32외부거래처화일불러오기.TabIndex = 18
        Me.bt32외부거래처화일불러오기.Text = "외부       거래처화일 불러오기"
        Me.bt32외부거래처화일불러오기.UseVisualStyleBackColor = False
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        Me.tmFocus.Interval = 200
        '
        'FileMan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(597, 307)
        Me.Controls.Add(Me.bt32외부거래처화일불러오기)
        Me.Controls.Add(Me.bt33품목대분류일괄변경)
        Me.Controls.Add(Me.bt31외부품목화일불러오기)
        Me.Controls.Add(Me.bt28월이하자료복구)
        Me.Controls.Add(Me.bt27월이하자료보관및삭제)
        Me.Controls.Add(Me.bt16강제수동거래처잔액이월)
        Me.Controls.Add(Me.bt25평가법으로이월단가작성)
        Me.Controls.Add(Me.bt21품목단가일괄변경)
        Me.Controls.Add(Me.bt13외부전표화일불러오기)
        Me.Controls.Add(Me.bt12자료초기화)
        Me.Controls.Add(Me.bt11전표화일대체전표검사)
        Me.Controls.Add(Me.bt8품목코드변경)
        Me.Controls.Add(Me.bt7거래처코드변경)
        Me.Controls.Add(Me.bt4전체접속PC강제종료)
        Me.Controls.Add(Me.bt6강제수동월결산)
        Me.Controls.Add(Me.bt5강제수동일결산)
        Me.Controls.Add(Me.bt2자료복구)
        Me.Controls.Add(Me.bt1자료보관백업)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileMan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "화일관리 메뉴"
        Me.ResumeLayout(False)

    End Sub

End Class
