<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmZip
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.btCancle = New VelnoLia.crystalButton
        Me.btSelect = New VelnoLia.crystalButton
        Me.tbJusoE = New VelnoLia.ucTextBoxE
        Me.btFind = New VelnoLia.crystalButton
        Me.tbFindStr = New VelnoLia.ucTextBoxE
        Me.dgvList = New VelnoLia.ucDatagridviewL
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btCancle
        '
        Me.btCancle.AlignCenter = True
        Me.btCancle.BackColor = System.Drawing.Color.White
        Me.btCancle.BKColor = System.Drawing.Color.White
        Me.btCancle.BorderColor = System.Drawing.Color.DarkBlue
        Me.btCancle.BottomGreadientColor = System.Drawing.Color.CornflowerBlue
        Me.btCancle.CaptionText = "취소"
        Me.btCancle.CaptionTextBottom = ""
        Me.btCancle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancle.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.btCancle.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancle.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btCancle.HColor = System.Drawing.Color.DodgerBlue
        Me.btCancle.Location = New System.Drawing.Point(503, 299)
        Me.btCancle.Name = "btCancle"
        Me.btCancle.PlaySound = False
        Me.btCancle.RoundButton = True
        Me.btCancle.Size = New System.Drawing.Size(60, 27)
        Me.btCancle.SoundFile = "source\SoundsMap\NonSound.wav"
        Me.btCancle.TabIndex = 5
        Me.btCancle.TopGradientColor = System.Drawing.Color.White
        Me.btCancle.Value = ""
        '
        'btSelect
        '
        Me.btSelect.AlignCenter = True
        Me.btSelect.BackColor = System.Drawing.Color.White
        Me.btSelect.BKColor = System.Drawing.Color.White
        Me.btSelect.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSelect.BottomGreadientColor = System.Drawing.Color.CornflowerBlue
        Me.btSelect.CaptionText = "입력"
        Me.btSelect.CaptionTextBottom = ""
        Me.btSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSelect.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.btSelect.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSelect.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btSelect.HColor = System.Drawing.Color.DodgerBlue
        Me.btSelect.Location = New System.Drawing.Point(438, 299)
        Me.btSelect.Name = "btSelect"
        Me.btSelect.PlaySound = False
        Me.btSelect.RoundButton = True
        Me.btSelect.Size = New System.Drawing.Size(60, 27)
        Me.btSelect.SoundFile = "source\SoundsMap\NonSound.wav"
        Me.btSelect.TabIndex = 4
        Me.btSelect.TopGradientColor = System.Drawing.Color.White
        Me.btSelect.Value = ""
        '
        'tbJusoE
        '
        Me.tbJusoE.FocusedBackColor = System.Drawing.Color.Khaki
        Me.tbJusoE.FocusedFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJusoE.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbJusoE.Location = New System.Drawing.Point(218, 302)
        Me.tbJusoE.Name = "tbJusoE"
        Me.tbJusoE.NormalFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbJusoE.NumericOnly = False
        Me.tbJusoE.Size = New System.Drawing.Size(213, 21)
        Me.tbJusoE.TabIndex = 3
        '
        'btFind
        '
        Me.btFind.AlignCenter = True
        Me.btFind.BackColor = System.Drawing.Color.White
        Me.btFind.BKColor = System.Drawing.Color.White
        Me.btFind.BorderColor = System.Drawing.Color.DarkBlue
        Me.btFind.BottomGreadientColor = System.Drawing.Color.CornflowerBlue
        Me.btFind.CaptionText = "조회"
        Me.btFind.CaptionTextBottom = ""
        Me.btFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btFind.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.btFind.FontBottom = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btFind.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btFind.HColor = System.Drawing.Color.DodgerBlue
        Me.btFind.Location = New System.Drawing.Point(147, 299)
        Me.btFind.Name = "btFind"
        Me.btFind.PlaySound = False
        Me.btFind.RoundButton = True
        Me.btFind.Size = New System.Drawing.Size(60, 27)
        Me.btFind.SoundFile = "source\SoundsMap\NonSound.wav"
        Me.btFind.TabIndex = 2
        Me.btFind.TopGradientColor = System.Drawing.Color.White
        Me.btFind.Value = ""
        '
        'tbFindStr
        '
        Me.tbFindStr.FocusedBackColor = System.Drawing.SystemColors.Window
        Me.tbFindStr.FocusedFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbFindStr.FocusedForeColor = System.Drawing.SystemColors.WindowText
        Me.tbFindStr.Location = New System.Drawing.Point(13, 302)
        Me.tbFindStr.Name = "tbFindStr"
        Me.tbFindStr.NormalFont = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbFindStr.NumericOnly = False
        Me.tbFindStr.Size = New System.Drawing.Size(127, 21)
        Me.tbFindStr.TabIndex = 1
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToResizeColumns = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.BackgroundColor = System.Drawing.Color.White
        Me.dgvList.CausesValidation = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("돋움", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvList.EnableHeadersVisualStyles = False
        Me.dgvList.GridColor = System.Drawing.Color.Gainsboro
        Me.dgvList.Location = New System.Drawing.Point(13, 21)
        Me.dgvList.MultiSelect = False
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvList.RowTemplate.Height = 25
        Me.dgvList.SelBackColorOnEnter = System.Drawing.Color.RoyalBlue
        Me.dgvList.SelBackColorOnLeave = System.Drawing.Color.CadetBlue
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.SelForeColorOnEnter = System.Drawing.Color.Yellow
        Me.dgvList.SelForeColorOnLeave = System.Drawing.Color.Black
        Me.dgvList.Size = New System.Drawing.Size(550, 271)
        Me.dgvList.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(455, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Enter = 우편번호 입력"
        '
        'fmZip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 337)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btCancle)
        Me.Controls.Add(Me.btSelect)
        Me.Controls.Add(Me.tbJusoE)
        Me.Controls.Add(Me.btFind)
        Me.Controls.Add(Me.tbFindStr)
        Me.Controls.Add(Me.dgvList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmZip"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "우편번호 찾기"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvList As VelnoLia.ucDatagridviewL
    Friend WithEvents tbFindStr As VelnoLia.ucTextBoxE
    Friend WithEvents btFind As VelnoLia.crystalButton
    Friend WithEvents btSelect As VelnoLia.crystalButton
    Friend WithEvents tbJusoE As VelnoLia.ucTextBoxE
    Friend WithEvents btCancle As VelnoLia.crystalButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
