<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PostDown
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
    Friend WithEvents lb자료준비중 As System.Windows.Forms.Label
    Friend WithEvents pb시디 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PostDown))
        Me.lb자료준비중 = New System.Windows.Forms.Label
        Me.pb시디 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CdUnZipNET1 = New dznet.CDUnZipNET(Me.components)
        Me.MinorProgressBar = New System.Windows.Forms.ProgressBar
        Me.lb퍼센트 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lb자료준비중
        '
        Me.lb자료준비중.BackColor = System.Drawing.Color.Transparent
        Me.lb자료준비중.ForeColor = System.Drawing.Color.Blue
        Me.lb자료준비중.Location = New System.Drawing.Point(56, 19)
        Me.lb자료준비중.Name = "lb자료준비중"
        Me.lb자료준비중.Size = New System.Drawing.Size(180, 32)
        Me.lb자료준비중.TabIndex = 16
        Me.lb자료준비중.Text = "DUM 자료를 준비중입니다.."
        Me.lb자료준비중.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'pb시디
        '
        Me.pb시디.Image = CType(resources.GetObject("pb시디.Image"), System.Drawing.Image)
        Me.pb시디.Location = New System.Drawing.Point(20, 16)
        Me.pb시디.Name = "pb시디"
        Me.pb시디.Size = New System.Drawing.Size(32, 32)
        Me.pb시디.TabIndex = 15
        Me.pb시디.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = dznet.CDUnZipNET.DUZACTION.azpList
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = dznet.CDUnZipNET.UNZIPRESPONSE.aEok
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
        Me.CdUnZipNET1.UnzipSubOptions = dznet.CDUnZipNET.UNZIPSUBOPTION.szpList
        Me.CdUnZipNET1.UnzipSubOptions2 = dznet.CDUnZipNET.UNZIPSUBOPTION2.szpList2
        Me.CdUnZipNET1.UpdateFlag = False
        Me.CdUnZipNET1.UseEncodedBinary = False
        Me.CdUnZipNET1.WaitSeconds = 0
        Me.CdUnZipNET1.zi_attr = 0
        Me.CdUnZipNET1.zi_cMethod = CType(0, Short)
        Me.CdUnZipNET1.zi_cOption = CType(0, Short)
        Me.CdUnZipNET1.zi_cPathType = CType(0, Short)
        Me.CdUnZipNET1.zi_crc_32 = 0
        Me.CdUnZipNET1.zi_cSize = 0
        Me.CdUnZipNET1.zi_cSizeHighPart = CType(0, Short)
        Me.CdUnZipNET1.zi_DateTime = ""
        Me.CdUnZipNET1.zi_DateTimeEx = ""
        Me.CdUnZipNET1.zi_ExtVersion = 0
        Me.CdUnZipNET1.zi_FileName = ""
        Me.CdUnZipNET1.zi_Index = 0
        Me.CdUnZipNET1.zi_oSize = 0
        Me.CdUnZipNET1.zi_oSizeHighPart = CType(0, Short)
        Me.CdUnZipNET1.zi_resv1 = CType(0, Short)
        Me.CdUnZipNET1.ZIPFile = ""
        '
        'MinorProgressBar
        '
        Me.MinorProgressBar.Location = New System.Drawing.Point(8, 64)
        Me.MinorProgressBar.Name = "MinorProgressBar"
        Me.MinorProgressBar.Size = New System.Drawing.Size(288, 17)
        Me.MinorProgressBar.TabIndex = 17
        '
        'lb퍼센트
        '
        Me.lb퍼센트.ForeColor = System.Drawing.Color.Blue
        Me.lb퍼센트.Location = New System.Drawing.Point(248, 40)
        Me.lb퍼센트.Name = "lb퍼센트"
        Me.lb퍼센트.Size = New System.Drawing.Size(43, 17)
        Me.lb퍼센트.TabIndex = 18
        Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PostDown
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(304, 94)
        Me.Controls.Add(Me.lb퍼센트)
        Me.Controls.Add(Me.MinorProgressBar)
        Me.Controls.Add(Me.pb시디)
        Me.Controls.Add(Me.lb자료준비중)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PostDown"
        Me.Text = "자동 다운로드"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CdUnZipNET1 As dznet.CDUnZipNET
    Friend WithEvents MinorProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lb퍼센트 As System.Windows.Forms.Label
End Class
