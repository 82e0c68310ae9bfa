Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports dznet.dms
''' <summary>
''' Support-question window: CapLoad fills the contact boxes, a full-screen capture or a clipboard
''' image is written as a PNG under config.XDIR, and F화면캡쳐메신저처리 reads that file back and inserts it
''' with the question into the host database; CapClosing writes the contact boxes back to settings.
''' </summary>
Public Class CaptureScreen

#Region "Private 변수"
    ''' <summary>
    ''' Company name shown in lb질문업체; set only in CapLoad.
    ''' </summary>
    Private sComp As String
    ''' <summary>
    ''' Default phone number used when no phone has been saved in settings; set only in CapLoad.
    ''' </summary>
    Private s전화 As String
#End Region

#Region " Windows Form 디자이너에서 생성한 코드입니다. "

    Public Sub New()
        MyBase.New()
        ecQJwsUZIQTTg1A7F7.etcbovkHPmq2sdZ0tM.aywu()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '  InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
    End Sub

#End Region

    Private Sub bt화면캡쳐_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt화면캡쳐.Click
        ' When this check returns True the click does nothing; the same guard opens CapClosing,
        ' CapLoad and F화면캡쳐메신저처리.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(800) Then

        Else


            ' Trim makes a question of only spaces or line breaks count as empty, so nothing is
            ' captured or sent without text.
            If tb질문.Text.Trim = "" Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169894), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169918))
                tb질문.Focus()
                Exit Sub
            End If

            Try
                ' The form is minimized so it does not cover the captured screen, and the 200 ms
                ' pause gives the minimize time to take effect before any pixels are copied.
                Me.WindowState = FormWindowState.Minimized
                Threading.Thread.Sleep(200)

                'FINAL IMAGE SIZE DEFINITION

                Dim mcr As Integer = Screen.PrimaryScreen.Bounds.Width
                ' Only the primary screen's bounds are used, e.g. 1920 by 1080 gives a 1920x1080
                ' bitmap copied from screen origin (0,0), so other monitors are not included.
                Dim mcl As Integer = Screen.PrimaryScreen.Bounds.Height

                Dim msize As New Size(mcr, mcl)

                'BITMAP DEFINITION AND GRAPHICS FROM FILE
                Dim notation As New Bitmap(mcr, mcl)
                ' Drawing through this Graphics fills the bitmap in memory; the file is written
                ' only by the Save below.
                Dim screenshot As Graphics = Graphics.FromImage(notation)

                'TAKE SCREENSHOT AND SAVE PICTURE INTO THE CANVAS (BITMAP)
                screenshot.CopyFromScreen(0, 0, 0, 0, msize)

                '      TO SAVE SCREENSHOT INTO A FILE
                notation.Save(config.XDIR + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169942), System.Drawing.Imaging.ImageFormat.Png)
                screenshot.Dispose()
                notation.Dispose()

                ' On success the window is restored only after the PNG has been saved.
                Me.WindowState = FormWindowState.Normal
            Catch ex As Exception
                ' Any failure in capture or save restores the window, shows a message and skips the upload.
                Me.WindowState = FormWindowState.Normal
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169972))
                Exit Sub
            End Try

            ' Runs only after a successful save; the upload reads its image from config.XDIR
            ' rather than receiving the bitmap.
            F화면캡쳐메신저처리()

        End If
    End Sub

    ''' <summary>
    ''' Works because CapLoad sets KeyPreview, so Escape reaches the form even while a text box has
    ''' focus.
    ''' </summary>
    Private Sub CapKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim myKEY As Keys = e.KeyCode
        Select Case myKEY
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Only non-empty boxes are written, so an emptied box leaves the stored setting unchanged;
    ''' closing after a successful upload also runs this.
    ''' </summary>
    Private Sub CapClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(804) Then
        Else
            If tb전화번호.Text.Length > 0 Then util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170010), tb전화번호.Text)
            If tb휴대폰.Text.Length > 0 Then util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170028), tb휴대폰.Text)
            If tb메일.Text.Length > 0 Then util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170046), tb메일.Text)
            If tb질문자.Text.Length > 0 Then util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170068), tb질문자.Text)
        End If
    End Sub

    Private Sub CapLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(808) Then
        Else
            Me.KeyPreview = True
            ' Both values are trimmed before the checks below, so a name of only spaces counts as
            ' empty.
            sComp = config.sv데모실상호.Trim
            s전화 = config.sv데모실전화.Trim

            ' The demo company name is replaced by config.sv서비스상호 when it is empty or equals
            ' either fixed string.
            If sComp = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170092) Or sComp = "" Or sComp = "" Or sComp.Trim = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170108) Then
                sComp = config.sv서비스상호
            End If

            ' A phone of seven characters or fewer is treated as missing: "02-1234" (7) falls back
            ' to config.sv서비스전화, while "02-123-4567" (11) is kept.
            If s전화.Length <= 7 Then
                s전화 = config.sv서비스전화
            End If

            lb질문업체.Text = sComp
            ' A phone saved in settings wins over s전화; the other three boxes come straight from
            ' settings and stay empty if nothing was stored.
            If util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170114), "", "") = "" Then
                tb전화번호.Text = s전화
            Else
                tb전화번호.Text = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170132), "", "")
            End If
            tb휴대폰.Text = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170150), "", "")
            tb메일.Text = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170168), "", "")
            tb질문자.Text = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170190), "", "")
        End If
    End Sub

    ''' <summary>
    ''' Shared upload step for both capture buttons; it closes the form only when the insert
    ''' commits.
    ''' </summary>
    Public Sub F화면캡쳐메신저처리(Optional ByVal c메모 As String = "")
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(812) Then
            Return
        End If

        ' Without the host flag nothing is read or sent, and the user gets a message.
        If Not config.is호스트OK Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170214), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170288))
            Exit Sub
        End If

        ' The user must confirm before the file is read; answering No ends the call with nothing
        ' stored.
        If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170302), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170356)) = vbNo Then Exit Sub
        '///////////////////////////////////////////////////////////////////////////////////////////
        Dim xByte As Byte()

        'FileStream object
        Dim fs As System.IO.FileStream

        Try
            ' The file is looked up by a fixed name under config.XDIR; if it is absent a message
            ' is shown and no row is inserted.
            Dim s이미지파일 As String = config.XDIR + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170368)
            If System.IO.File.Exists(s이미지파일) Then
                fs = New System.IO.FileStream(s이미지파일, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
                Dim sr As System.IO.StreamReader = New System.IO.StreamReader(fs)
                'Read the photo

                'get the **Length** of the FileStream and convert it to Integer
                Dim Length As Integer = CInt(fs.Length)

                'Instantiates the Byte array with Length to store the binary 
                'data into the Byte array
                ReDim xByte(fs.Length - 1)
                ' The array is sized to the file length, e.g. a 250,000-byte PNG gives ReDim
                ' xByte(249999), which is 250,000 slots, all filled by this read.
                fs.Read(xByte, 0, Length)

                'just dispose the FileStream variable
                fs.Close()
            Else
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170398))
                Exit Sub
            End If
        Catch ex As Exception
            ' Any open or read error aborts before a database connection is created.
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170420))
            Exit Sub
        End Try
        Dim myCommand As OleDbCommand
        ' The connection is created here but opened only inside the Try below, so building the
        ' parameters needs no server.
        Dim myCONNECT As OleDbConnection = New OleDbConnection(config.HostConnStr)
        myCommand = myCONNECT.CreateCommand()

        ' OLE DB binds command parameters by position, not by name, so the order of these Add
        ' calls must match the order of the placeholders in the command text; inserting or moving
        ' one shifts every later value.
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170442), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170460), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170478), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170498), OleDbType.VarChar, 3000)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170518), OleDbType.VarChar, 3000)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170540), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170560), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170574), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170586), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170598), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170612), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170624), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170642), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170662), OleDbType.Integer, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170678), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170690), OleDbType.VarChar, 50)
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170702), OleDbType.VarChar, 50)
        ' The one Binary parameter, with no size given, carries the screenshot bytes.
        myCommand.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170718), OleDbType.Binary)

        ' Values are set by name after all parameters exist; each name must match one added above,
        ' or the lookup throws outside any Try.
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170732)).Value = "" ' 세션ID
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170750)).Value = tb질문자.Text
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170768)).Value = ""
        ' Category, a fixed separator and the question text are joined into a single value.
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170788)).Value = cb분류.Text + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170808) + tb질문.Text
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170816)).Value = ""
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170838)).Value = config.sv데모실상호.Trim
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170858)).Value = config.svCOMPNO

        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170872)).Value = tb전화번호.Text
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170884)).Value = config.xCPU
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170896)).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170910)
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170918)).Value = ""
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170930)).Value = ""
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170948)).Value = ""
        ' The only Integer parameter gets 0; all others are strings or the image bytes.
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170968)).Value = 0
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170984)).Value = ""
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(170996)).Value = tb휴대폰.Text
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171008)).Value = tb메일.Text
        myCommand.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171024)).Value = xByte
        ' config.StrGetDate is spliced directly into the SQL text between two fixed strings
        ' instead of being passed as a parameter.
        myCommand.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171038) + config.StrGetDate + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171334)

        Try


            myCONNECT.Open()

            ' The single insert runs inside a transaction, so the success message appears only
            ' after Commit returns.
            Dim myTrans As OleDbTransaction = myCONNECT.BeginTransaction()
            myCommand.Transaction = myTrans
            myCommand.ExecuteNonQuery()
            myTrans.Commit()
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171418), MsgBoxStyle.Exclamation, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171484))
            ' Closing raises FormClosing, which saves the contact boxes; control still runs
            ' Finally and then the lines after the Try.
            Me.Close()

        Catch ex As Exception
            ' On failure the error text is shown and the form stays open for a retry; Finally
            ' still closes the connection, and cfgQNA is not set.
            MsgBox(ex.Message, MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171500))
            Exit Sub

        Finally
            myCONNECT.Close()
        End Try
        ' Reached only after a committed insert; the flag is kept in config and in settings.
        config.cfgQNA = 1
        util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171528), 1)
    End Sub

    ''' <summary>
    ''' Same upload path as the screen capture, but the PNG comes from the clipboard, and an empty
    ''' question is not checked here.
    ''' </summary>
    Private Sub bt프린트스크린캡쳐_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrtSC캡쳐.Click
        Try
            ' The clipboard is checked again because it may have changed since the timer last
            ' showed this button.
            If Clipboard.ContainsImage() Then
                Dim data As System.Windows.Forms.IDataObject = Clipboard.GetDataObject
                Dim bmp As Image = data.GetData(System.Windows.Forms.DataFormats.Bitmap)
                bmp.Save(config.XDIR + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171538), System.Drawing.Imaging.ImageFormat.Png)
            Else
                ' Hiding the button keeps it in step with the clipboard until the next timer tick.
                btPrtSC캡쳐.Visible = False
                Exit Sub
            End If
        Catch ex As Exception
            btPrtSC캡쳐.Visible = False
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171568))
            Exit Sub
        End Try

        F화면캡쳐메신저처리()
    End Sub

    ''' <summary>
    ''' The focus highlight here is undone in the LostFocus handlers, which set the designer's
    ''' 247,247,248 gray.
    ''' </summary>
    Private Sub tb질문자_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb질문자.GotFocus
        If Not tb질문자.ReadOnly Then
            tb질문자.BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171634))
            tb질문자.ImeMode = ImeMode.Hangul
        End If
    End Sub

    Private Sub tb질문_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb질문.GotFocus
        If Not tb질문.ReadOnly Then
            tb질문.ImeMode = ImeMode.Hangul
        End If
    End Sub

    Private Sub tb메일_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb메일.GotFocus
        If Not tb메일.ReadOnly Then
            tb메일.BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171652))
            tb메일.ImeMode = ImeMode.Alpha
        End If
    End Sub

    Private Sub tb전화번호_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb전화번호.GotFocus
        If Not tb전화번호.ReadOnly Then
            tb전화번호.BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171670))
        End If
    End Sub

    Private Sub tb휴대폰_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb휴대폰.GotFocus
        If Not tb휴대폰.ReadOnly Then
            tb휴대폰.BackColor = ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171688))
        End If
    End Sub


    ''' <summary>
    ''' Every branch sets the same 247,247,248 gray as the designer, so ReadOnly and
    ''' config.cfgFCOLOR do not change the result.
    ''' </summary>
    Private Sub tb질문자_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb질문자.LostFocus
        If Not tb질문.ReadOnly Then
            tb질문자.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
        Else
            If config.cfgFCOLOR = 0 Then
                tb질문자.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            Else
                tb질문자.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            End If
        End If
    End Sub

    Private Sub tb질문_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb질문.LostFocus
        If Not tb질문.ReadOnly Then
            tb질문.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
        Else
            If config.cfgFCOLOR = 0 Then
                tb질문.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            Else
                tb질문.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            End If
        End If
    End Sub

    Private Sub tb메일_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb메일.LostFocus
        If Not tb메일.ReadOnly Then
            tb메일.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
        Else
            If config.cfgFCOLOR = 0 Then
                tb메일.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            Else
                tb메일.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            End If
        End If
    End Sub

    Private Sub tb전화번호_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb전화번호.LostFocus
        If Not tb전화번호.ReadOnly Then
            tb전화번호.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
        Else
            If config.cfgFCOLOR = 0 Then
                tb전화번호.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            Else
                tb전화번호.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            End If
        End If
    End Sub

    Private Sub tb휴대폰_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb휴대폰.LostFocus
        If Not tb휴대폰.ReadOnly Then
            tb휴대폰.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
        Else
            If config.cfgFCOLOR = 0 Then
                tb휴대폰.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            Else
                tb휴대폰.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticks every 1000 ms, since the designer enables Timer1 with that interval, so the clipboard
    ''' button appears or hides within about a second of the clipboard changing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            If Clipboard.ContainsImage() Then
                btPrtSC캡쳐.Visible = True
            Else
                btPrtSC캡쳐.Visible = False
            End If
        Catch ex As Exception
            ' Clipboard calls can throw while another process holds the clipboard; the button is
            ' then hidden until a later tick succeeds.
            btPrtSC캡쳐.Visible = False
            Exit Sub
        End Try
    End Sub

    Private Sub bt원격지원_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt원격지원.Click
        ' Hands a fixed key to menuGO.MainMenuExcuter and then closes this window whatever that
        ' call does.
        menuGO.MainMenuExcuter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(171706))
        Me.Close()
    End Sub


    ''' <summary>
    ''' Shown fires after the first display, so focus lands on the question box once the window is
    ''' actually visible.
    ''' </summary>
    Private Sub CapShown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        tb질문.Focus()
    End Sub
End Class
