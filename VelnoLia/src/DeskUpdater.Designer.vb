<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskUpdater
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
        Me.components = New System.ComponentModel.Container()
        Dim tipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.fps = New FarPoint.Win.Spread.SheetView()
        Me.ck다운로드제한실시 = New System.Windows.Forms.CheckBox()
        Me.bt새버전적용 = New System.Windows.Forms.Button()
        Me.bt구버전롤백 = New System.Windows.Forms.Button()
        Me.tb업제품군 = New System.Windows.Forms.TextBox()
        Me.bt업제품군 = New System.Windows.Forms.Button()
        Me.bt백업확장자 = New System.Windows.Forms.Button()
        Me.tb백업확장자 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lb업데이트주기 = New System.Windows.Forms.Label()
        Me.bt업데이트주기 = New System.Windows.Forms.Button()
        Me.tb업데이트주기 = New System.Windows.Forms.TextBox()
        Me.lb전자계산서중지 = New System.Windows.Forms.Label()
        Me.bt전자계산서중지 = New System.Windows.Forms.Button()
        Me.tb전자계산서중지 = New System.Windows.Forms.TextBox()
        Me.lb전자계산서환경 = New System.Windows.Forms.Label()
        Me.bt클라우드정지 = New System.Windows.Forms.Button()
        Me.tb클라우드정지 = New System.Windows.Forms.TextBox()
        Me.tb클라우드서비스점검안내 = New System.Windows.Forms.TextBox()
        Me.bt클라우드서비스점검안내 = New System.Windows.Forms.Button()
        Me.btCDN업데이트 = New System.Windows.Forms.Button()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 30000
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0"
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(12, 12)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(262, 122)
        Me.Fp.TabIndex = 174
        tipAppearance1.BackColor = System.Drawing.SystemColors.Info
        tipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        tipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = tipAppearance1
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = "Sheet1"
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 2
        Me.fps.RowCount = 6
        Me.fps.AutoUpdateNotes = True
        Me.fps.Cells.Get(0, 0).Value = "전용 버전(Dr.Web 사용자의 수정이 필요한 DR.NET 버전)"
        Me.fps.Cells.Get(1, 0).Value = "조회를 통해 확인 가능한 DR.NET 버전"
        Me.fps.Cells.Get(2, 0).Value = "<백업>실행 당시 조회된 DR.NET 버전"
        Me.fps.Cells.Get(3, 0).Value = "자동 업데이트 체크"
        Me.fps.Cells.Get(4, 0).Value = "체크 주기(초단위)"
        Me.fps.Cells.Get(5, 0).Value = "CDN 서버에서 조회된 버전"
        Me.fps.ColumnHeader.Visible = False
        Me.fps.Columns.Get(0).Width = 148.0!
        Me.fps.Columns.Get(1).Width = 103.0!
        Me.fps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fps.DefaultStyle.Locked = True
        Me.fps.DefaultStyle.Parent = "HeaderDefault"
        Me.fps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fps.RowHeader.Columns.Default.Resizable = False
        Me.fps.RowHeader.Visible = False
        Me.fps.Rows.Get(0).ForeColor = System.Drawing.Color.Red
        Me.fps.Rows.Get(4).ForeColor = System.Drawing.Color.Blue
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck다운로드제한실시
        '
        Me.ck다운로드제한실시.AutoSize = True
        Me.ck다운로드제한실시.Location = New System.Drawing.Point(12, 140)
        Me.ck다운로드제한실시.Name = "ck다운로드제한실시"
        Me.ck다운로드제한실시.Size = New System.Drawing.Size(282, 16)
        Me.ck다운로드제한실시.TabIndex = 175
        Me.ck다운로드제한실시.Text = "DE 폴더에서 다운로드 대기 중인 설치 파일 무시"
        Me.ck다운로드제한실시.UseVisualStyleBackColor = True
        '
        'bt새버전적용
        '
        Me.bt새버전적용.BackColor = System.Drawing.Color.Red
        Me.bt새버전적용.ForeColor = System.Drawing.Color.White
        Me.bt새버전적용.Location = New System.Drawing.Point(295, 12)
        Me.bt새버전적용.Name = "bt새버전적용"
        Me.bt새버전적용.Size = New System.Drawing.Size(106, 48)
        Me.bt새버전적용.TabIndex = 176
        Me.bt새버전적용.Text = "최신버전으로 업데이트 "
        Me.bt새버전적용.UseVisualStyleBackColor = False
        '
        'bt구버전롤백
        '
        Me.bt구버전롤백.BackColor = System.Drawing.Color.Blue
        Me.bt구버전롤백.ForeColor = System.Drawing.Color.White
        Me.bt구버전롤백.Location = New System.Drawing.Point(295, 67)
        Me.bt구버전롤백.Name = "bt구버전롤백"
        Me.bt구버전롤백.Size = New System.Drawing.Size(106, 48)
        Me.bt구버전롤백.TabIndex = 177
        Me.bt구버전롤백.Text = "이전버전으로 롤백"
        Me.bt구버전롤백.UseVisualStyleBackColor = False
        '
        'tb업제품군
        '
        Me.tb업제품군.Location = New System.Drawing.Point(12, 165)
        Me.tb업제품군.Name = "tb업제품군"
        Me.tb업제품군.Size = New System.Drawing.Size(167, 21)
        Me.tb업제품군.TabIndex = 178
        '
        'bt업제품군
        '
        Me.bt업제품군.Location = New System.Drawing.Point(185, 163)
        Me.bt업제품군.Name = "bt업제품군"
        Me.bt업제품군.Size = New System.Drawing.Size(118, 23)
        Me.bt업제품군.TabIndex = 179
        Me.bt업제품군.Text = "전용버전 업데이트"
        Me.bt업제품군.UseVisualStyleBackColor = True
        '
        'bt백업확장자
        '
        Me.bt백업확장자.Location = New System.Drawing.Point(185, 195)
        Me.bt백업확장자.Name = "bt백업확장자"
        Me.bt백업확장자.Size = New System.Drawing.Size(118, 23)
        Me.bt백업확장자.TabIndex = 181
        Me.bt백업확장자.Text = "전용백업 프로그램명"
        Me.bt백업확장자.UseVisualStyleBackColor = True
        '
        'tb백업확장자
        '
        Me.tb백업확장자.Location = New System.Drawing.Point(12, 197)
        Me.tb백업확장자.Name = "tb백업확장자"
        Me.tb백업확장자.Size = New System.Drawing.Size(167, 21)
        Me.tb백업확장자.TabIndex = 180
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(309, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "제품군명"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(309, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 12)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "확장자"
        '
        'lb업데이트주기
        '
        Me.lb업데이트주기.AutoSize = True
        Me.lb업데이트주기.Location = New System.Drawing.Point(309, 234)
        Me.lb업데이트주기.Name = "lb업데이트주기"
        Me.lb업데이트주기.Size = New System.Drawing.Size(97, 12)
        Me.lb업데이트주기.TabIndex = 186
        Me.lb업데이트주기.Text = "설정값 (초단위)"
        '
        'bt업데이트주기
        '
        Me.bt업데이트주기.Location = New System.Drawing.Point(185, 229)
        Me.bt업데이트주기.Name = "bt업데이트주기"
        Me.bt업데이트주기.Size = New System.Drawing.Size(118, 23)
        Me.bt업데이트주기.TabIndex = 185
        Me.bt업데이트주기.Text = "업데이트 주기 설정 "
        Me.bt업데이트주기.UseVisualStyleBackColor = True
        '
        'tb업데이트주기
        '
        Me.tb업데이트주기.Location = New System.Drawing.Point(12, 231)
        Me.tb업데이트주기.Name = "tb업데이트주기"
        Me.tb업데이트주기.Size = New System.Drawing.Size(167, 21)
        Me.tb업데이트주기.TabIndex = 184
        '
        'lb전자계산서중지
        '
        Me.lb전자계산서중지.AutoSize = True
        Me.lb전자계산서중지.Location = New System.Drawing.Point(309, 269)
        Me.lb전자계산서중지.Name = "lb전자계산서중지"
        Me.lb전자계산서중지.Size = New System.Drawing.Size(103, 12)
        Me.lb전자계산서중지.TabIndex = 189
        Me.lb전자계산서중지.Text = "클라우드 중지날짜"
        '
        'bt전자계산서중지
        '
        Me.bt전자계산서중지.Location = New System.Drawing.Point(185, 264)
        Me.bt전자계산서중지.Name = "bt전자계산서중지"
        Me.bt전자계산서중지.Size = New System.Drawing.Size(118, 23)
        Me.bt전자계산서중지.TabIndex = 188
        Me.bt전자계산서중지.Text = "전자계산서 중지날짜"
        Me.bt전자계산서중지.UseVisualStyleBackColor = True
        '
        'tb전자계산서중지
        '
        Me.tb전자계산서중지.Location = New System.Drawing.Point(12, 266)
        Me.tb전자계산서중지.Name = "tb전자계산서중지"
        Me.tb전자계산서중지.Size = New System.Drawing.Size(167, 21)
        Me.tb전자계산서중지.TabIndex = 187
        '
        'lb전자계산서환경
        '
        Me.lb전자계산서환경.AutoSize = True
        Me.lb전자계산서환경.Location = New System.Drawing.Point(309, 305)
        Me.lb전자계산서환경.Name = "lb전자계산서환경"
        Me.lb전자계산서환경.Size = New System.Drawing.Size(63, 12)
        Me.lb전자계산서환경.TabIndex = 192
        Me.lb전자계산서환경.Text = "사용가능"
        '
        'bt클라우드정지
        '
        Me.bt클라우드정지.Location = New System.Drawing.Point(185, 300)
        Me.bt클라우드정지.Name = "bt클라우드정지"
        Me.bt클라우드정지.Size = New System.Drawing.Size(118, 23)
        Me.bt클라우드정지.TabIndex = 191
        Me.bt클라우드정지.Text = "클라우드 사용중지"
        Me.bt클라우드정지.UseVisualStyleBackColor = True
        '
        'tb클라우드정지
        '
        Me.tb클라우드정지.Location = New System.Drawing.Point(12, 302)
        Me.tb클라우드정지.Name = "tb클라우드정지"
        Me.tb클라우드정지.Size = New System.Drawing.Size(167, 21)
        Me.tb클라우드정지.TabIndex = 190
        '
        'tb클라우드서비스점검안내
        '
        Me.tb클라우드서비스점검안내.Location = New System.Drawing.Point(12, 355)
        Me.tb클라우드서비스점검안내.Name = "tb클라우드서비스점검안내"
        Me.tb클라우드서비스점검안내.Size = New System.Drawing.Size(387, 21)
        Me.tb클라우드서비스점검안내.TabIndex = 193
        '
        'bt클라우드서비스점검안내
        '
        Me.bt클라우드서비스점검안내.Location = New System.Drawing.Point(244, 330)
        Me.bt클라우드서비스점검안내.Name = "bt클라우드서비스점검안내"
        Me.bt클라우드서비스점검안내.Size = New System.Drawing.Size(155, 23)
        Me.bt클라우드서비스점검안내.TabIndex = 195
        Me.bt클라우드서비스점검안내.Text = "클라우드 서비스 안내"
        Me.bt클라우드서비스점검안내.UseVisualStyleBackColor = True
        '
        'btCDN업데이트
        '
        Me.btCDN업데이트.Location = New System.Drawing.Point(295, 121)
        Me.btCDN업데이트.Name = "btCDN업데이트"
        Me.btCDN업데이트.Size = New System.Drawing.Size(106, 23)
        Me.btCDN업데이트.TabIndex = 196
        Me.btCDN업데이트.Text = "사용 안함"
        Me.btCDN업데이트.UseVisualStyleBackColor = True
        '
        'DeskUpdater
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 388)
        Me.Controls.Add(Me.btCDN업데이트)
        Me.Controls.Add(Me.bt클라우드서비스점검안내)
        Me.Controls.Add(Me.tb클라우드서비스점검안내)
        Me.Controls.Add(Me.lb전자계산서환경)
        Me.Controls.Add(Me.bt클라우드정지)
        Me.Controls.Add(Me.tb클라우드정지)
        Me.Controls.Add(Me.lb전자계산서중지)
        Me.Controls.Add(Me.bt전자계산서중지)
        Me.Controls.Add(Me.tb전자계산서중지)
        Me.Controls.Add(Me.lb업데이트주기)
        Me.Controls.Add(Me.bt업데이트주기)
        Me.Controls.Add(Me.tb업데이트주기)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt백업확장자)
        Me.Controls.Add(Me.tb백업확장자)
        Me.Controls.Add(Me.bt업제품군)
        Me.Controls.Add(Me.tb업제품군)
        Me.Controls.Add(Me.bt구버전롤백)
        Me.Controls.Add(Me.bt새버전적용)
        Me.Controls.Add(Me.ck다운로드제한실시)
        Me.Controls.Add(Me.Fp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "DeskUpdater"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "<DR.NET 스팸 업데이트 설정>"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck다운로드제한실시 As System.Windows.Forms.CheckBox
    Friend WithEvents bt새버전적용 As System.Windows.Forms.Button
    Friend WithEvents bt구버전롤백 As System.Windows.Forms.Button
    Friend WithEvents tb업제품군 As System.Windows.Forms.TextBox
    Friend WithEvents bt업제품군 As System.Windows.Forms.Button
    Friend WithEvents bt백업확장자 As System.Windows.Forms.Button
    Friend WithEvents tb백업확장자 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb업데이트주기 As System.Windows.Forms.Label
    Friend WithEvents bt업데이트주기 As System.Windows.Forms.Button
    Friend WithEvents tb업데이트주기 As System.Windows.Forms.TextBox
    Friend WithEvents lb전자계산서중지 As System.Windows.Forms.Label
    Friend WithEvents bt전자계산서중지 As System.Windows.Forms.Button
    Friend WithEvents tb전자계산서중지 As System.Windows.Forms.TextBox
    Friend WithEvents lb전자계산서환경 As System.Windows.Forms.Label
    Friend WithEvents bt클라우드정지 As System.Windows.Forms.Button
    Friend WithEvents tb클라우드정지 As System.Windows.Forms.TextBox
    Friend WithEvents tb클라우드서비스점검안내 As System.Windows.Forms.TextBox
    Friend WithEvents bt클라우드서비스점검안내 As System.Windows.Forms.Button
    Friend WithEvents btCDN업데이트 As System.Windows.Forms.Button
End Class
