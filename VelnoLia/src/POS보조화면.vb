Imports System
Imports System.Text
Imports System.Drawing

''' <summary>
''' The form's behaviour sits in three handlers: Load sets the footer text and fills the advertising
''' browser, Shown sizes the window and moves it onto the second screen, and CellFormatting styles
''' the item grid as cells are painted.
''' </summary>
Public Class POS보조화면
    Inherits ucMain

    Dim m_계산서발행완료 As Boolean

    Dim mstr상품정보광고문 As String = "%3002182%"
    Dim mstr광고문 As String = "%3002200%"
    Dim mstr변수명 As String
    Dim m계산서발행완료 As Boolean = False
    Dim mstr웹문서 As String = Nothing


    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    '폼이 닫히기전에 한번 실행됩니다.
    Private Sub POS보조화면_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim strTEMP As String = ""

    End Sub

    '폼이 로드될때 한번 실행됩니다.
    Private Sub POS보조화면_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The footer text is set before the network check, so it appears even when the machine is
        ' offline.
        lb광고문.Text = VatUtil.sv공급자대체("%3003302%", "", "", False, 0)


        ' With no network detected the browser is never touched and the rest of Load is skipped.
        If util.IsNetworkConnected() = True Then
            web.ScriptErrorsSuppressed = True 'Web Brower의 html 읽을때 나는 스크립트 에러 방지용

            Dim strEVENT_NO As String
            ' The configured event value decides what the browser shows; a blank or
            ' whitespace-only value is treated as empty just below.
            strEVENT_NO = util.cfgRead("%3003326%", "", "")

            Dim sb As New StringBuilder()
            Dim VirtualArg() As String = New String() {"%3003348%", "%3003362%"}
            Dim EVENT_NO, SPLIT_NM

            SPLIT_NM = "%3003376%"
            EVENT_NO = ""

            If strEVENT_NO.Trim.Length = 0 Then
                EVENT_NO = ""
            Else
                EVENT_NO = strEVENT_NO
            End If

            ' Only the last four characters of the event value, upper-cased, choose SPLIT_NM, so
            ' letter case in the stored value does not change the mode, and any other ending falls
            ' through to the Case Else value.
            Select Case util.drRIGHT(EVENT_NO, 4).ToUpper
                Case "%3003518%"
                    SPLIT_NM = "%3003530%"
                Case "%3003542%", "%3003554%", "%3003566%"
                    SPLIT_NM = "%3003578%"
                Case Else
                    SPLIT_NM = "%3003592%"
            End Select

            ' The fixed opening markup, including the two VirtualArg entries, is always built
            ' first; the mode-specific part is appended inside the Try block.
            sb.Append("%3003606%")
            sb.Append("%3003640%")
            sb.Append("%3003676%")
            sb.Append("%3003692%")
            sb.Append("%3003740%")
            sb.Append("%3003884%")

            sb.Append("%3003994%")
            sb.Append("%3004044%")
            sb.Append("%3004062%")
            sb.Append("%3004072%")
            sb.Append("%3004096%")
            sb.Append("%3004122%")
            sb.Append("%3004156%")
            sb.Append("%3004162%")
            sb.Append("%3004182%")

            sb.Append("%3004206%")
            sb.Append("%3004232%")
            sb.Append("%3004238%")
            sb.Append("%3004250%")
            sb.Append("%3004274%")
            sb.Append("%3004300%")
            sb.Append("%3004336%")
            sb.Append("%3004386%")
            sb.Append("%3004392%")

            sb.Append("%3004408%" + VirtualArg(0) + "%3004426%")
            sb.Append("%3004432%" + VirtualArg(1) + "%3004452%")

            sb.Append("%3004458%")

            sb.Append("%3004464%")
            sb.Append("%3004484%")
            sb.Append("%3004504%")
            sb.Append("%3004716%")
            sb.Append("%3004738%")
            sb.Append("%3004756%")

            Try
                ' The first two modes navigate the browser and then write the assembled markup,
                ' with EVENT_NO embedded, into its document; any other mode navigates straight to
                ' EVENT_NO. Any exception here is caught and discarded, so a failed load never
                ' stops the form from opening.
                Select Case SPLIT_NM
                    Case "%3004772%"

                        sb.Append("%3004786%" + EVENT_NO + "%3004810%")
                        sb.Append("%3004860%")
                        sb.Append("%3004878%")

                        mstr웹문서 = sb.ToString
                        web.Navigate("%3004894%")
                    Case "%3004920%"
                        sb.Append("%3004934%")
                        sb.Append("%3004998%" + EVENT_NO + "%3005028%")
                        sb.Append("%3005066%" + EVENT_NO + "%3005094%")
                        sb.Append("%3005228%")
                        sb.Append("%3005248%")
                        sb.Append("%3005268%")
                        sb.Append("%3005286%")
                        mstr웹문서 = sb.ToString
                        web.Navigate("%3005302%")

                    Case Else
                        web.Navigate(EVENT_NO)
                End Select
            Catch ex As Exception

            End Try
            sb = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Returns the top-left point that centres a box of the given size in the primary screen's
    ''' working area; for a 1920x1040 area and a 1014x738 box it gives (453, 151).
    ''' </summary>
    Private Function defPoint(ByVal iWidth As Object, ByVal iHeight As Object) As System.Drawing.Point

        Dim w1, h1 As Single

        w1 = (My.Computer.Screen.WorkingArea.Width - iWidth) / 2
        h1 = (My.Computer.Screen.WorkingArea.Height - iHeight) / 2

        Return New Point(w1, h1)
    End Function

    ''' <summary>
    ''' The form closes as soon as the button is pressed, not on release.
    ''' </summary>
    Private Sub btExit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btExit.MouseDown
        btExitClick()
    End Sub

    Private Sub btExitClick()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Two resolution settings force a fixed window size; any other setting keeps the designer
    ''' size.
    ''' </summary>
    Private Sub POS보조화면_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '예외사항.
        Select Case SetInfo.ScrResolution고객
            Case clsSetInfo.eScrResolution.scr1280x1024
                Me.Width = 1024
                Me.Height = 738
            Case clsSetInfo.eScrResolution.scr1024x600
                Me.Width = 1280
                Me.Height = 994
        End Select

        ' Needs at least two screens, since index 1 is read. The customer window is centred on the
        ' second screen, assumed to sit right of the first: with a 1920-wide first screen, a
        ' 1280x1024 second and a 1024x738 window, nx = 128 and ny = 143, placing it at (2048,
        ' 143).
        Dim MoniterA As Rectangle = Screen.AllScreens(0).Bounds
        Dim MoniterB As Rectangle = Screen.AllScreens(1).Bounds
        Dim tmp As Single
        Dim nx, ny As Single
        tmp = (MoniterB.Width - Me.Width) / 2
        nx = CSng(tmp)
        tmp = (MoniterB.Height - Me.Height) / 2
        ny = CSng(tmp)
        POSutil.xPOS고객화면.Location = New Drawing.Point(MoniterA.Width + nx, ny)
    End Sub

    ''' <summary>
    ''' Runs for every painted cell, so each rule looks up its column through the current row. Five
    ''' columns get a bold 9-point font.
    ''' </summary>
    Private Sub dgvJunpo_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvJunpo.CellFormatting
        '예외사항.
        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("%3005348%").ColumnIndex Then
            e.CellStyle.Font = New Font("%3005356%", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("%3005364%").ColumnIndex Then
            e.CellStyle.Font = New Font("%3005372%", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("%3005380%").ColumnIndex Then
            e.CellStyle.Font = New Font("%3005388%", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("%3005396%").ColumnIndex Then
            e.CellStyle.Font = New Font("%3005406%", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
        End If

        If e.ColumnIndex = dgvJunpo.Rows(e.RowIndex).Cells("%3005414%").ColumnIndex Then
            e.CellStyle.Font = New Font("%3005426%", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
        End If

        ' A row whose check value ends in the marker character gets a beige background and pink
        ' selected text; an empty value skips the test.
        Dim strCHK As String
        strCHK = dgvJunpo.Rows(e.RowIndex).Cells("%3005434%").Value
        If strCHK.Length > 0 Then
            If strCHK.Substring(strCHK.Length - 1, 1) = "%3005442%" Then
                e.CellStyle.BackColor = Color.Beige
                e.CellStyle.SelectionForeColor = Color.LightPink
            End If
        End If
        ' A negative value in this column turns the whole row's text red, and white when selected.
        If dgvJunpo.Rows(e.RowIndex).Cells("%3005448%").Value < 0 Then
            e.CellStyle.ForeColor = Color.Red
            e.CellStyle.SelectionForeColor = Color.White
        End If
    End Sub

    Private Sub ed보조Web_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles web.DocumentCompleted
        If mstr웹문서 IsNot Nothing AndAlso web.Document IsNot Nothing Then
            Dim strHtml As String = mstr웹문서
            mstr웹문서 = Nothing
            web.Document.Write(strHtml)
        End If
    End Sub
End Class
