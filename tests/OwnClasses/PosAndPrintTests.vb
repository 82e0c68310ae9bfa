Imports VelnoLia

''' <summary>
''' The POS settings window (POSconfig), which keeps the POS choices in SetInfo and two of them in the program's
''' settings, and the paper order wizard (PaperOrder1510), which restores the last order's quantities and options
''' when it opens.
''' </summary>
Public Class PosAndPrintTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' Ticking "VAT in the item amount" (saved by 저장) and "card payments left out of the drawer" (saved on closing)
    ''' brings both back ticked when the window opens again: each setting keeps its own value.
    ''' </summary>
    <Fact>
    Public Sub POS설정은_부가세포함인쇄와_카드결제제외를_각각_되살린다()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        modCommon.SetInfo = New clsSetInfo
        Try
            Dim f As New POSconfig
            ProgramStart.Invoke(f, "POSconfig_Load", f, EventArgs.Empty)
            f.ck품목란금액부가세포함인쇄.Checked = True
            f.ck금전함카드결제제외.Checked = True
            f.lblSomaeCode.Text = "0" : f.lblDcCode.Text = "0" : f.lblSawonCode.Text = "0"
            ProgramStart.Invoke(f, "btSave_Click", f, EventArgs.Empty)
            ProgramStart.Invoke(f, "POSconfig_FormClosing", f, New FormClosingEventArgs(CloseReason.UserClosing, False))
            f.Dispose()

            Dim g As New POSconfig
            ProgramStart.Invoke(g, "POSconfig_Load", g, EventArgs.Empty)
            Assert.True(g.ck품목란금액부가세포함인쇄.Checked)
            Assert.True(g.ck금전함카드결제제외.Checked)
            g.Dispose()
        Finally
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>Opening the paper order wizard runs its Load to the end: the restored options are live (환경변경).</summary>
    <Fact>
    Public Sub 용지주문_마법사가_열린다()
        Dim f As New PaperOrder1510
        Try
            ProgramStart.Invoke(f, "PaperOrder1510_Load", f, EventArgs.Empty)
            Assert.True(CBool(ProgramStart.GetField(f, "환경변경")))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
