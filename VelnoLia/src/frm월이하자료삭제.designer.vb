<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm월이하자료삭제
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm월이하자료삭제))
        Me.cb드라이브 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tb암호확인 = New System.Windows.Forms.TextBox()
        Me.tb암호 = New System.Windows.Forms.TextBox()
        Me.bt복구 = New System.Windows.Forms.Button()
        Me.CdZipNET1 = New VelnoLia.CDZipNET(Me.components)
        Me.bt백업파일변경 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CdUnZipNET1 = New VelnoLia.CDUnZipNET(Me.components)
        Me.bt종료 = New System.Windows.Forms.Button()
        Me.bt백업 = New System.Windows.Forms.Button()
        Me.lb백업파일 = New System.Windows.Forms.Label()
        Me.gb출력기간 = New System.Windows.Forms.GroupBox()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.lb테이블 = New System.Windows.Forms.Label()
        Me.pbarSUB = New System.Windows.Forms.ProgressBar()
        Me.lb퍼센트 = New System.Windows.Forms.Label()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tmBar = New System.Windows.Forms.Timer(Me.components)
        Me.ck이월단가동시생성 = New System.Windows.Forms.CheckBox()
        Me.gb이월단가관련옵션 = New System.Windows.Forms.GroupBox()
        Me.ck이월재고0포함 = New System.Windows.Forms.CheckBox()
        Me.cb재고평가법 = New System.Windows.Forms.ComboBox()
        Me.ck로트재고이월 = New System.Windows.Forms.CheckBox()
        Me.gb출력기간.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gb이월단가관련옵션.SuspendLayout()
        Me.SuspendLayout()
        '
        'cb드라이브
        '
        Me.cb드라이브.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb드라이브.Location = New System.Drawing.Point(488, 24)
        Me.cb드라이브.Name = "cb드라이브"
        Me.cb드라이브.Size = New System.Drawing.Size(40, 23)
        Me.cb드라이브.TabIndex = 36
        Me.cb드라이브.Text = ""
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 23)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb암호확인
        '
        Me.tb암호확인.Location = New System.Drawing.Point(112, 56)
        Me.tb암호확인.Name = "tb암호확인"
        Me.tb암호확인.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb암호확인.Size = New System.Drawing.Size(96, 21)
        Me.tb암호확인.TabIndex = 34
        '
        'tb암호
        '
        Me.tb암호.Location = New System.Drawing.Point(112, 24)
        Me.tb암호.Name = "tb암호"
        Me.tb암호.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb암호.Size = New System.Drawing.Size(96, 21)
        Me.tb암호.TabIndex = 28
        '
        'bt복구
        '
        Me.bt복구.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt복구.Image = CType(resources.GetObject("bt복구.Image"), System.Drawing.Image)
        Me.bt복구.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt복구.Location = New System.Drawing.Point(236, 113)
        Me.bt복구.Name = "bt복구"
        Me.bt복구.Size = New System.Drawing.Size(104, 40)
        Me.bt복구.TabIndex = 33
        Me.bt복구.Text = ""
        '
        'CdZipNET1
        '
        Me.CdZipNET1.ActionDZ = VelnoLia.CDZipNET.DZACTION.ZIP_NOACTION
        Me.CdZipNET1.AddCommentFlag = False
        Me.CdZipNET1.AfterDateFlag = False
        Me.CdZipNET1.AllQuiet = False
        Me.CdZipNET1.BackgroundProcessFlag = True
        Me.CdZipNET1.Comment = ""
        Me.CdZipNET1.CompressionFactor = 5
        Me.CdZipNET1.ConvertLFToCRLFFlag = False
        Me.CdZipNET1.Date = ""
        Me.CdZipNET1.DeleteOriginalFlag = False
        Me.CdZipNET1.DiagnosticFlag = False
        Me.CdZipNET1.DontCompressTheseSuffixesFlag = False
        Me.CdZipNET1.DosifyFlag = False
        Me.CdZipNET1.EncryptCode = ""
        Me.CdZipNET1.EncryptFlag = False
        Me.CdZipNET1.ErrorCode = VelnoLia.CDZipNET.ZIPRESPONSE.OK
        Me.CdZipNET1.ExcludeFollowing = ""
        Me.CdZipNET1.ExcludeFollowingFlag = False
        Me.CdZipNET1.ExtProgTitle = ""
        Me.CdZipNET1.FileSizeArray = Nothing
        Me.CdZipNET1.FixFlag = False
        Me.CdZipNET1.FixHarderFlag = False
        Me.CdZipNET1.GrowExistingFlag = False
        Me.CdZipNET1.IncludeFollowing = ""
        Me.CdZipNET1.IncludeOnlyFollowingFlag = False
        Me.CdZipNET1.IncludeSysandHiddenFlag = False
        Me.CdZipNET1.IncludeVolumeFlag = False
        Me.CdZipNET1.ItemList = ""
        Me.CdZipNET1.LargeZIPFilesFlag = False
        Me.CdZipNET1.MajorStatusFlag = False
        Me.CdZipNET1.MemoryBlock = Nothing
        Me.CdZipNET1.MemoryBlockSize = 0
        Me.CdZipNET1.MemoryBlockSizeH = 0
        Me.CdZipNET1.MessageCallbackFlag = False
        Me.CdZipNET1.MinorStatusFlag = False
        Me.CdZipNET1.MultiVolumeControl = VelnoLia.CDZipNET.MULTIVOLCONTROL.MVC_NORMAL
        Me.CdZipNET1.NoDirectoryEntriesFlag = False
        Me.CdZipNET1.NoDirectoryNamesFlag = False
        Me.CdZipNET1.OldAsLatestFlag = False
        Me.CdZipNET1.PathForTempFlag = False
        Me.CdZipNET1.QuietFlag = False
        Me.CdZipNET1.RecurseFlag = False
        Me.CdZipNET1.RenameCallbackFlag = False
        Me.CdZipNET1.StoreSuffixes = ""
        Me.CdZipNET1.TempPath = ""
        Me.CdZipNET1.UseEncodedBinary = False
        Me.CdZipNET1.WaitSeconds = 0
        Me.CdZipNET1.ZIPFile = ""
        Me.CdZipNET1.ZIPString = ""
        Me.CdZipNET1.ZipSubOptions = VelnoLia.CDZipNET.ZIPSUBOPTION.NONE
        Me.CdZipNET1.ZipSubOptions2 = VelnoLia.CDZipNET.ZIPSUBOPTION2.NONE
        '
        'bt백업파일변경
        '
        Me.bt백업파일변경.Image = CType(resources.GetObject("bt백업파일변경.Image"), System.Drawing.Image)
        Me.bt백업파일변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt백업파일변경.Location = New System.Drawing.Point(352, 16)
        Me.bt백업파일변경.Name = "bt백업파일변경"
        Me.bt백업파일변경.Size = New System.Drawing.Size(112, 40)
        Me.bt백업파일변경.TabIndex = 30
        Me.bt백업파일변경.Text = ""
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(8, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 23)
        Me.Button3.TabIndex = 29
        Me.Button3.Text = ""
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = VelnoLia.CDUnZipNET.DUZACTION.UNZIP_NOACTION
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = VelnoLia.CDUnZipNET.UNZIPRESPONSE.OK
        Me.CdUnZipNET1.ExtProgTitle = ""
        Me.CdUnZipNET1.Filespec = ""
        Me.CdUnZipNET1.FreshenFlag = False
        Me.CdUnZipNET1.MajorStatusFlag = False
        Me.CdUnZipNET1.MemoryBlock = Nothing
        Me.CdUnZipNET1.MemoryBlockSize = 0
        Me.CdUnZipNET1.MemoryBlockSizeH = 0
        Me.CdUnZipNET1.MessageCallbackFlag = False
        Me.CdUnZipNET1.MinorStatusFlag = False
        Me.CdUnZipNET1.NoDirectoryItemsFlag = False
        Me.CdUnZipNET1.NoDirectoryNamesFlag = False
        Me.CdUnZipNET1.OverwriteFlag = False
        Me.CdUnZipNET1.QuietFlag = False
        Me.CdUnZipNET1.RecurseFlag = False
        Me.CdUnZipNET1.RenameCallbackFlag = False
        Me.CdUnZipNET1.ReturnCount = 0
        Me.CdUnZipNET1.ReturnString = ""
        Me.CdUnZipNET1.StartingOffset = 0
        Me.CdUnZipNET1.StartingOffsetH = 0
        Me.CdUnZipNET1.TestFlag = False
        Me.CdUnZipNET1.UnZIPIndex = -1
        Me.CdUnZipNET1.UnZIPString = ""
        Me.CdUnZipNET1.UnZIPStringOffset = 0
        Me.CdUnZipNET1.UnZIPStringOffsetH = 0
        Me.CdUnZipNET1.UnZIPStringSize = 0
        Me.CdUnZipNET1.UnZIPStringSizeH = 0
        Me.CdUnZipNET1.UnzipSubOptions = VelnoLia.CDUnZipNET.UNZIPSUBOPTION.NONE
        Me.CdUnZipNET1.UnzipSubOptions2 = VelnoLia.CDUnZipNET.UNZIPSUBOPTION2.NONE
        Me.CdUnZipNET1.UpdateFlag = False
        Me.CdUnZipNET1.UseEncodedBinary = False
        Me.CdUnZipNET1.WaitSeconds = 0
        Me.CdUnZipNET1.zi_attr = 0
        Me.CdUnZipNET1.zi_cMethod = CType(0, Short)
        Me.CdUnZipNET1.zi_cOption = CType(0, Short)
        Me.CdUnZipNET1.zi_cPathType = CType(0, Short)
        Me.CdUnZipNET1.zi_crc_32 = 0
        Me.CdUnZipNET1.zi_cSize = 0
        Me.CdUnZipNET1.zi_cSizeHighPart = 0
        Me.CdUnZipNET1.zi_DateTime = ""
        Me.CdUnZipNET1.zi_DateTimeEx = ""
        Me.CdUnZipNET1.zi_ExtVersion = 0
        Me.CdUnZipNET1.zi_FileName = ""
        Me.CdUnZipNET1.zi_Index = 0
        Me.CdUnZipNET1.zi_oSize = 0
        Me.CdUnZipNET1.zi_oSizeHighPart = 0
        Me.CdUnZipNET1.zi_resv1 = 0
        Me.CdUnZipNET1.ZIPFile = ""
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(544, 16)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 40)
        Me.bt종료.TabIndex = 25
        Me.bt종료.Text = ""
        '
        'bt백업
        '
        Me.bt백업.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt백업.Image = CType(resources.GetObject("bt백업.Image"), System.Drawing.Image)
        Me.bt백업.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt백업.Location = New System.Drawing.Point(236, 65)
        Me.bt백업.Name = "bt백업"
        Me.bt백업.Size = New System.Drawing.Size(104, 40)
        Me.bt백업.TabIndex = 24
        Me.bt백업.Text = ""
        '
        'lb백업파일
        '
        Me.lb백업파일.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb백업파일.ForeColor = System.Drawing.Color.Blue
        Me.lb백업파일.Location = New System.Drawing.Point(352, 65)
        Me.lb백업파일.Name = "lb백업파일"
        Me.lb백업파일.Size = New System.Drawing.Size(304, 88)
        Me.lb백업파일.TabIndex = 23
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(104, 48)
        Me.gb출력기간.TabIndex = 109
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = ""
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(16, 15)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(75, 22)
        Me.dt1.TabIndex = 51
        '
        'lb테이블
        '
        Me.lb테이블.ForeColor = System.Drawing.Color.Blue
        Me.lb테이블.Location = New System.Drawing.Point(8, 229)
        Me.lb테이블.Name = "lb테이블"
        Me.lb테이블.Size = New System.Drawing.Size(248, 17)
        Me.lb테이블.TabIndex = 113
        Me.lb테이블.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pbarSUB
        '
        Me.pbarSUB.Location = New System.Drawing.Point(8, 277)
        Me.pbarSUB.Name = "pbarSUB"
        Me.pbarSUB.Size = New System.Drawing.Size(648, 17)
        Me.pbarSUB.TabIndex = 112
        '
        'lb퍼센트
        '
        Me.lb퍼센트.ForeColor = System.Drawing.Color.Blue
        Me.lb퍼센트.Location = New System.Drawing.Point(584, 229)
        Me.lb퍼센트.Name = "lb퍼센트"
        Me.lb퍼센트.Size = New System.Drawing.Size(72, 17)
        Me.lb퍼센트.TabIndex = 111
        Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pBar
        '
        Me.pBar.Location = New System.Drawing.Point(8, 253)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(648, 17)
        Me.pBar.TabIndex = 110
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tb암호확인)
        Me.GroupBox1.Controls.Add(Me.tb암호)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 88)
        Me.GroupBox1.TabIndex = 114
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 301)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(603, 12)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = ""
        '
        'tmBar
        '
        Me.tmBar.Interval = 500
        '
        'ck이월단가동시생성
        '
        Me.ck이월단가동시생성.AutoSize = True
        Me.ck이월단가동시생성.Checked = True
        Me.ck이월단가동시생성.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck이월단가동시생성.Location = New System.Drawing.Point(210, 180)
        Me.ck이월단가동시생성.Name = "ck이월단가동시생성"
        Me.ck이월단가동시생성.Size = New System.Drawing.Size(124, 16)
        Me.ck이월단가동시생성.TabIndex = 131
        Me.ck이월단가동시생성.Text = ""
        '
        'gb이월단가관련옵션
        '
        Me.gb이월단가관련옵션.Controls.Add(Me.ck이월재고0포함)
        Me.gb이월단가관련옵션.Controls.Add(Me.cb재고평가법)
        Me.gb이월단가관련옵션.Location = New System.Drawing.Point(351, 163)
        Me.gb이월단가관련옵션.Name = "gb이월단가관련옵션"
        Me.gb이월단가관련옵션.Size = New System.Drawing.Size(304, 55)
        Me.gb이월단가관련옵션.TabIndex = 132
        Me.gb이월단가관련옵션.TabStop = False
        Me.gb이월단가관련옵션.Text = ""
        '
        'ck이월재고0포함
        '
        Me.ck이월재고0포함.Checked = True
        Me.ck이월재고0포함.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck이월재고0포함.Location = New System.Drawing.Point(26, 20)
        Me.ck이월재고0포함.Name = "ck이월재고0포함"
        Me.ck이월재고0포함.Size = New System.Drawing.Size(104, 23)
        Me.ck이월재고0포함.TabIndex = 129
        Me.ck이월재고0포함.Text = ""
        '
        'cb재고평가법
        '
        Me.cb재고평가법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb재고평가법.Location = New System.Drawing.Point(148, 20)
        Me.cb재고평가법.Name = "cb재고평가법"
        Me.cb재고평가법.Size = New System.Drawing.Size(136, 20)
        Me.cb재고평가법.TabIndex = 128
        '
        'ck로트재고이월
        '
        Me.ck로트재고이월.AutoSize = True
        Me.ck로트재고이월.Location = New System.Drawing.Point(24, 180)
        Me.ck로트재고이월.Name = "ck로트재고이월"
        Me.ck로트재고이월.Size = New System.Drawing.Size(96, 16)
        Me.ck로트재고이월.TabIndex = 133
        Me.ck로트재고이월.Text = ""
        '
        'frm월이하자료삭제
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(664, 323)
        Me.Controls.Add(Me.ck로트재고이월)
        Me.Controls.Add(Me.gb이월단가관련옵션)
        Me.Controls.Add(Me.ck이월단가동시생성)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lb테이블)
        Me.Controls.Add(Me.pbarSUB)
        Me.Controls.Add(Me.lb퍼센트)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.bt복구)
        Me.Controls.Add(Me.bt백업파일변경)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt백업)
        Me.Controls.Add(Me.lb백업파일)
        Me.Controls.Add(Me.cb드라이브)
        Me.Name = "frm월이하자료삭제"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb출력기간.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb이월단가관련옵션.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb드라이브 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb암호확인 As System.Windows.Forms.TextBox
    Friend WithEvents tb암호 As System.Windows.Forms.TextBox
    Friend WithEvents bt복구 As System.Windows.Forms.Button
    Friend WithEvents CdZipNET1 As VelnoLia.CDZipNET
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CdUnZipNET1 As VelnoLia.CDUnZipNET
    Friend WithEvents bt백업 As System.Windows.Forms.Button
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents lb테이블 As System.Windows.Forms.Label
    Friend WithEvents pbarSUB As System.Windows.Forms.ProgressBar
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt백업파일변경 As System.Windows.Forms.Button
    Friend WithEvents lb백업파일 As System.Windows.Forms.Label
    Friend WithEvents ck이월단가동시생성 As System.Windows.Forms.CheckBox
    Friend WithEvents gb이월단가관련옵션 As System.Windows.Forms.GroupBox
    Friend WithEvents ck이월재고0포함 As System.Windows.Forms.CheckBox
    Friend WithEvents cb재고평가법 As System.Windows.Forms.ComboBox
    Friend WithEvents ck로트재고이월 As System.Windows.Forms.CheckBox
    Friend WithEvents tmBar As System.Windows.Forms.Timer

End Class
