Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class KT_frmUserMsg
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared default instance: the constructor fills it while DefInstance is building a form, or
    ''' when this form is the start-up type.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As KT_frmUserMsg
    Private Shared m_InitializingDefInstance As Boolean
    Private msUserMsg As String

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            ' The flag is true only inside DefInstance's getter, so that new form claims the
            ' shared slot before InitializeComponent runs.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception from the entry-point check is swallowed, and the default instance
                ' is then left unset.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As KT_frmUserMsg
        Get
            ' A closed (disposed) form is recreated on the next access, so callers get a fresh
            ' window rather than a disposed one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New KT_frmUserMsg
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As KT_frmUserMsg)
            m_vb6FormDefInstance = Value
        End Set
    End Property


    Public Function AddUserMsg(ByVal sUserMsg As String)
        ' Each entry goes in front of the stored history as a dashed separator line, then a
        ' minute-precision timestamp, so the newest entry shows first.
        msUserMsg = _
        "----------------------------------------------------------" & vbNewLine & _
        VB6.Format(VB.DateAndTime.Now, "yyyy/MM/dd HH:mm") & " : " & sUserMsg & vbNewLine & _
        msUserMsg

        txtUserMsg.Text = msUserMsg
        ' Every new message makes the window visible again.
        Me.Show()
    End Function

    Private Sub cmd_ClearUserMsg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_ClearUserMsg.Click
        ' The history is emptied first, then a marker entry is logged, so the box shows one entry
        ' after clearing.
        msUserMsg = ""
        AddUserMsg("ลบล้าง")
    End Sub
    Private Sub KT_frmUserMsg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The resize logic runs once here so the text box fits the starting window size.
        KT_frmUserMsg_Resize(Me, New System.EventArgs())
    End Sub
    Private Sub KT_frmUserMsg_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Dim VsTwX, vsTwY As Integer
        ' At 15 twips per pixel, a 1000-pixel width gives 15000 - 300 = 14700 twips, which is 980
        ' pixels for the text box.
        VsTwX = VB6.PixelsToTwipsX(Me.Width) - 300
        vsTwY = VB6.PixelsToTwipsY(Me.Height) - 700
        ' If the window is too small, either value is zero or less and the text box keeps its last
        ' bounds.
        If VsTwX > 0 And vsTwY > 0 Then
            txtUserMsg.SetBounds(VB6.TwipsToPixelsX(100), VB6.TwipsToPixelsY(300), VB6.TwipsToPixelsX(VsTwX), VB6.TwipsToPixelsY(vsTwY))
        End If

    End Sub

    Private Sub chkTopMost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTopMost.CheckedChanged
        Me.TopMost = chkTopMost.Checked
    End Sub
End Class
