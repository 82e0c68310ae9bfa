Partial Class TestZip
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TestZip))
        Me.Button1 = New System.Windows.Forms.Button
        Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
        Me.CdZipNET1 = New CDZipNET(Me.components)
        Me.bt원본폴더 = New System.Windows.Forms.Button
        Me.lb원본폴더 = New System.Windows.Forms.Label
        Me.dlg원본폴더 = New System.Windows.Forms.FolderBrowserDialog
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(242, 181)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 75)
        Me.Button1.TabIndex = 190
        Me.Button1.Text = "압축"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CType(0, CDUnZipNET.DUZACTION)
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.UNZIP_SUCCESS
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
        Me.CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.NoSubOptions
        Me.CdUnZipNET1.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.NoSubOptions2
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
        'CdZipNET1
        '
        Me.CdZipNET1.ActionDZ = CType(0, CDZipNET.DZACTION)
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
        Me.CdZipNET1.ErrorCode = CDZipNET.ZIPRESPONSE.ZIP_SUCCESS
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
        Me.CdZipNET1.MultiVolumeControl = CDZipNET.MULTIVOLCONTROL.noMVcontrol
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
        Me.CdZipNET1.ZipSubOptions = CDZipNET.ZIPSUBOPTION.NoSubOption
        Me.CdZipNET1.ZipSubOptions2 = CDZipNET.ZIPSUBOPTION2.NoSubOptions2
        '
        'bt원본폴더
        '
        Me.bt원본폴더.BackColor = System.Drawing.Color.Transparent
        Me.bt원본폴더.Image = CType(resources.GetObject("bt원본폴더.Image"), System.Drawing.Image)
        Me.bt원본폴더.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt원본폴더.Location = New System.Drawing.Point(12, 12)
        Me.bt원본폴더.Name = "bt원본폴더"
        Me.bt원본폴더.Size = New System.Drawing.Size(128, 40)
        Me.bt원본폴더.TabIndex = 192
        Me.bt원본폴더.Text = "폴더선택"
        Me.bt원본폴더.UseVisualStyleBackColor = False
        '
        'lb원본폴더
        '
        Me.lb원본폴더.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lb원본폴더.ForeColor = System.Drawing.Color.Blue
        Me.lb원본폴더.Location = New System.Drawing.Point(12, 60)
        Me.lb원본폴더.Name = "lb원본폴더"
        Me.lb원본폴더.Size = New System.Drawing.Size(304, 88)
        Me.lb원본폴더.TabIndex = 191
        Me.lb원본폴더.Text = "폴더선택"
        '
        'TestZip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 334)
        Me.Controls.Add(Me.bt원본폴더)
        Me.Controls.Add(Me.lb원본폴더)
        Me.Controls.Add(Me.Button1)
        Me.Name = "TestZip"
        Me.Text = "폴더 압축"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents CdZipNET1 As CDZipNET
    Friend WithEvents bt원본폴더 As System.Windows.Forms.Button
    Friend WithEvents lb원본폴더 As System.Windows.Forms.Label
    Friend WithEvents dlg원본폴더 As System.Windows.Forms.FolderBrowserDialog
End Class
