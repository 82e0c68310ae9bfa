Imports LormeLia
Imports System.Data.SqlClient


Imports LormeLia.extFarpoint

Partial Public Class fmDalteVelMain
    Inherits ucMain


#Region " Global 변수 선언 "


#Region " 화면 배치 관련 변수들 "

#End Region
#End Region
#Region " 화면 배치 관련 함수들 "
    ''' <summary>
    ''' Without inOnlyListBox the method reads the caption of btMode and steps to the next search
    ''' setup. "판매모드" leads to item search, "상호검색" to phone search, "전화검색" to the phone prompt and
    ''' "상품검색" back to the sales prompt. A caption matching none of these changes nothing before
    ''' RectButtonHide.
    ''' </summary>
    Private Sub 화면배치(Optional ByVal inOnlyListBox As Boolean = False)

        ' This branch forces the sales look and caption but leaves the info message as it was.
        If inOnlyListBox Then
            btMode.CaptionText = "판매모드"

            tbItem.BackColor = Color.White
            btMode.ForeColor = Color.DarkGreen
            btMode.BottomGreadientColor = Color.Chartreuse

            ' The IME is off while barcodes are entered and set to Hangul in the name and company
            ' modes, so scanned digits arrive as Latin characters and names can be typed in
            ' Korean.
            tbItem.ImeMode = Windows.Forms.ImeMode.Off
        Else
            Select Case btMode.CaptionText
                Case "판매모드"
                    ' The caption goes to "상품검색" and the other controls get the item-search
                    ' colours and prompt, so a later call takes the "상품검색" case below.
                    btMode.CaptionText = "상품검색"

                    btMode.BottomGreadientColor = Color.Orchid
                    btMode.ForeColor = Color.Indigo
                    tbItem.BackColor = Color.Plum
                    tbItem.ImeMode = Windows.Forms.ImeMode.Hangul
                    InfoMessage(, True) = eMsg.품목검색_품명혹은바코드 'bar-code or name

                ' The caption becomes "상품검색" here too, but the colours and prompt are those of the
                ' phone-number search.
                Case "전화검색"

                    tbItem.BackColor = Color.LightCyan
                    btMode.ForeColor = Color.DarkBlue
                    btMode.BottomGreadientColor = Color.Blue

                    btMode.CaptionText = "상품검색"
                    tbItem.ImeMode = Windows.Forms.ImeMode.Off
                    InfoMessage(, True) = eMsg.고객검색_전화번호

                Case "상호검색"
                    btMode.CaptionText = "전화검색"

                    tbItem.BackColor = Color.LemonChiffon
                    btMode.ForeColor = Color.SaddleBrown
                    btMode.BottomGreadientColor = Color.Orange
                    tbItem.ImeMode = Windows.Forms.ImeMode.Hangul
                    InfoMessage(, True) = eMsg.고객검색_상호
                Case "상품검색"
                    ' The caption returns to "판매모드" and the colours, IME and prompt are reset
                    ' to the sales setup.
                    btMode.CaptionText = "판매모드"

                    tbItem.BackColor = Color.White
                    btMode.ForeColor = Color.DarkGreen
                    btMode.BottomGreadientColor = Color.Chartreuse

                    tbItem.ImeMode = Windows.Forms.ImeMode.Off
                    InfoMessage(, True) = eMsg.판매모드_안내
            End Select
        End If

        ' Runs after every branch, including when the caption matched no case.
        RectButtonHide()


    End Sub

    ''' <summary>
    ''' pnDialog is centred using the form size from before this method resizes the form, and is
    ''' hidden. The form and its panels are then laid out with fixed pixel values for the configured
    ''' resolution.
    ''' </summary>
    Private Sub 기본화면배치()

        '화면 size display by ScrResolution
        pnDialog.Location = New Point((Me.Width - pnDialog.Width) / 2, (Me.Height - pnDialog.Height) / 2)
        pnDialog.Visible = False
        Select Case SetInfo.ScrResolution
            Case clsSetInfo.eScrResolution.scr1024x768
                Me.Width = 1024
                Me.Height = 738
                ' The 1024x768 layout uses 14 here and the compact layout uses 8. The 1280x1024
                ' case leaves the previous value in place.
                iTabIndexCount = 14

                ' This is called after Width and Height are set, so centring uses the new size. On
                ' a 1920x1040 working area a 1024x738 form lands at (448, 151).
                Me.Location = FormLocation(Me.Width, Me.Height)

                pnTotGum.Visible = True
                pnTotGum.Width = 269
                pnTotGum.Height = 51
                pnTotGum.Location = New Point(741, 458)

                lblMsg.Width = 442
                lblMsg.Height = 47
                lblMsg.Location = New Point(295, 458)

                PnButtons.Visible = True
                PnButtons.Width = 719
                PnButtons.Height = 183
                PnButtons.Location = New Point(288, 515)

                pnumTextBox.Height = 51
                pnumTextBox.Width = 265
                pnumTextBox.Location = New Point(21, 458)

                pnumPanmeInfo.Height = 99
                pnumPanmeInfo.Width = 270
                pnumPanmeInfo.Location = New Point(15, 512)

                pnumGuraeInfo.Height = 88
                pnumGuraeInfo.Width = 270
                pnumGuraeInfo.Location = New Point(15, 615)

                lblMode.Height = 31
                lblMode.Width = 118
                lblMode.Location = New Point(529, 11)

                lblNowDate.Height = 15
                lblNowDate.Width = 124
                lblNowDate.Location = New Point(683, 14)

                lblNowTime.Height = 22
                lblNowTime.Width = 136
                lblNowTime.Location = New Point(806, 10)

                pnDgvList.Height = 415
                pnDgvList.Width = 643
                pnDgvList.Location = New Point(15, 43)


                lblCompany.Height = 18
                lblCompany.Width = 144
                lblCompany.Location = New Point(193, 25)

                lblTitlePosName.Height = 18
                lblTitlePosName.Width = 78
                lblTitlePosName.Location = New Point(500, 707)

                lblPosName.Height = 18
                lblPosName.Width = 99
                lblPosName.Location = New Point(582, 707)

                btMinimize.Width = 19
                btMinimize.Height = 19
                btMinimize.Location = New Point(961, 11)
                btExit.Width = 19
                btExit.Height = 19
                btExit.Location = New Point(981, 11)

            ' Only the form size and the visibility of two panels change here. Every child control
            ' keeps its current size and position.
            Case clsSetInfo.eScrResolution.scr1280x1024
                Me.Width = 1280
                Me.Height = 994

                Me.Location = FormLocation(Me.Width, Me.Height)

                pnTotGum.Visible = True
                PnButtons.Visible = True


            ' Compact 1024x570 layout for unknown or unset resolutions. It uses the item-button
            ' panel and the two number panels, and moves the grid, info panels and labels higher.
            Case Else
                Me.Width = 1024
                Me.Height = 570
                Me.Location = FormLocation(Me.Width, Me.Height)

                iTabIndexCount = 8


                pnItemButtons.Visible = True
                pnItemButtons.Height = 413
                pnItemButtons.Width = 351
                pnItemButtons.Location = New Point(655, 31)


                pnbtUmMenu.Visible = True
                pnbtUmMenu.Height = 55
                pnbtUmMenu.Width = 698
                pnbtUmMenu.Location = New Point(301, 477)


                pnbtUmNum.Visible = True
                pnbtUmNum.Height = 147
                pnbtUmNum.Width = 347
                pnbtUmNum.Location = New Point(298, 303)


                ' pnItemButtons is sized twice in this case. These later values, 423 by 351 at
                ' (656, 31), are the ones that remain.
                pnItemButtons.Visible = True
                pnItemButtons.Height = 423
                pnItemButtons.Width = 351
                pnItemButtons.Location = New Point(656, 31)

                pnumPanmeInfo.Height = 99
                pnumPanmeInfo.Width = 270
                pnumPanmeInfo.Location = New Point(15, 351)


                pnumGuraeInfo.Height = 88
                pnumGuraeInfo.Width = 270
                pnumGuraeInfo.Location = New Point(15, 450)

                pnumTextBox.Height = 51
                pnumTextBox.Width = 265
                pnumTextBox.Location = New Point(22, 301)

                pnDgvList.Height = 260
                pnDgvList.Width = 643
                pnDgvList.Location = New Point(15, 43)

                lblMsg.Height = 17
                lblMsg.Width = 694
                lblMsg.Location = New Point(302, 455)


                lblMode.Height = 31
                lblMode.Width = 118
                lblMode.Location = New Point(529, 11)

                lblNowDate.Height = 15
                lblNowDate.Width = 124
                lblNowDate.Location = New Point(683, 14)

                lblNowTime.Height = 22
                lblNowTime.Width = 136
                lblNowTime.Location = New Point(806, 10)


                lblCompany.Height = 18
                lblCompany.Width = 144
                lblCompany.Location = New Point(193, 25)

                lblTitlePosName.Height = 18
                lblTitlePosName.Width = 78
                lblTitlePosName.Location = New Point(330, 25)

                lblPosName.Height = 18
                lblPosName.Width = 99
                lblPosName.Location = New Point(412, 25)


                btMinimize.Width = 19
                btMinimize.Height = 19
                btMinimize.Location = New Point(961, 11)
                btExit.Width = 19
                btExit.Height = 19
                btExit.Location = New Point(981, 11)


        End Select


    End Sub

    ''' <summary>
    ''' a and b are untyped, so the subtraction is late-bound. The Single results become Point
    ''' integers through VB conversion, which rounds. A form larger than the working area gets a
    ''' negative coordinate: 994 high on a 984-high area gives y = -5.
    ''' </summary>
    Private Function FormLocation(ByVal a, ByVal b) As Point
        Dim X, y As Single
        X = (My.Computer.Screen.WorkingArea.Width - a) / 2
        y = (My.Computer.Screen.WorkingArea.Height - b) / 2
        Return New Point(X, y)
    End Function


    Private Sub fmDalteVelMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim i As Integer
        ' Columns from index 28 onward are always hidden. The customer grid hides the same range,
        ' so both grids can show only the first 28 columns.
        For i = 28 To dgvJunpo.Columns.Count - 1
            dgvJunpo.Columns(i).Visible = False
        Next i

        ' The customer display opens only when a customer resolution is configured and Windows
        ' reports more than one monitor. Otherwise xPOS고객화면 stays Nothing and the customer-screen
        ' methods return early.
        If SetInfo.ScrResolution고객 > 0 Then
            If System.Windows.Forms.Screen.AllScreens.Length > 1 Then
                Call 고객화면디스플레이()
            End If
        End If

        Me.Visible = True
        ' Lets the form paint before the greeting message and the sound routine run.
        Application.DoEvents()



        InfoMessage(, False) = eMsg.시작인사
        DoReMiFaSolRaSiDo_Fast()


        ' Focus goes to tbItem, so keyboard and scanner input lands in the item box right after
        ' startup.
        tbItem.Focus()
        Me.Activate()


    End Sub

    ''' <summary>
    ''' Selects the 품명 cell of iRow on the customer grid. With bScroll, the grid scrolls only when
    ''' the selection is more than 14 rows below the top visible row, and then puts it exactly 14
    ''' rows down. For example, with row 0 on top and row 20 selected, the gap of 20 exceeds 14, so
    ''' row 6 becomes the top row.
    ''' </summary>
    Private Sub ShowSelectedRow(ByVal iRow As Integer, ByVal bScroll As Boolean)
        Dim iGap As Integer = 14
        If xPOS고객화면 Is Nothing Then Exit Sub

        With xPOS고객화면.dgvJunpo
            .Rows(iRow).Cells("품명").Selected = True
            If bScroll AndAlso .SelectedCells(0).RowIndex - .FirstDisplayedScrollingRowIndex > iGap Then
                .FirstDisplayedScrollingRowIndex = .SelectedCells(0).RowIndex - iGap
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the current text and colours of the customer, title and total labels to the second
    ''' display once. It has to be called again after those labels change. The main total lb합계메인
    ''' feeds lblTotGum there.
    ''' </summary>
    Private Sub 고객화면정보표시()
        If xPOS고객화면 Is Nothing Then Exit Sub

        With xPOS고객화면
            .lbl고객상호.BackColor = lbl고객상호.BackColor
            .lbl고객상호.ForeColor = lbl고객상호.ForeColor
            .lbl고객상호.Text = lbl고객상호.Text
            .lblGTel.Text = lblGTel.Text
            .lblGJuso.Text = lblGJuso.Text
            .lb판매_제목.Text = lb판매_제목.Text
            .lb반품_제목.Text = lb반품_제목.Text
            .lb할인_제목.Text = lb할인_제목.Text
            .lb총계_제목.Text = lb총계_제목.Text
            .lblTotGum.Text = lb합계메인.Text
            .lblSumEa.Text = lblSumEa.Text
            .lblBanpumEa.Text = lblBanpumEa.Text
            .lblPanmeEa.Text = lblPanmeEa.Text
            .lblPanmeGum.Text = lblPanmeGum.Text
            .lblBanpumGum.Text = lblBanpumGum.Text
            .lblDcGum.Text = lblDcGum.Text
            .lblSumGum.Text = lblSumGum.Text
        End With
    End Sub

    ''' <summary>
    ''' Each call creates a new POS보조화면 whose grid is bound to the same xPanme.PanmeDv as the sale
    ''' list. Added or changed sale rows therefore show on both screens without any copying.
    ''' </summary>
    Private Sub 고객화면디스플레이()

        xPOS고객화면 = New POS보조화면
        With xPOS고객화면.dgvJunpo


            .DataSource = xPanme.PanmeDv
            .Columns("우편").Visible = False : .Columns("pn_processid").Visible = False : .Columns("masteritem").Visible = False : .Columns("masteritemid").Visible = False
            ' The column name comes from settings. Every column named in this block must exist in
            ' PanmeDv, or Columns(name) returns Nothing and setting Visible throws.
            .Columns(SetInfo.SawonTitleName).Visible = False
            .Columns("pn_bun").Visible = False : .Columns("pp_descript").Visible = False : .Columns("pp_descript1").Visible = False : .Columns("pp_descript2").Visible = False
            .Columns("PP_턴오버금액").Visible = False : .Columns("BARUTSAL_med").Visible = False : .Columns("BAPUMEDI").Visible = False : .Columns("VATAKMAIPYO").Visible = False : .Columns("OUTMAIPYO").Visible = False : .Columns("BAESONGPANU").Visible = False : .Columns("POSTMAIPYO").Visible = False : .Columns("ETCMAIPYO").Visible = False

            .Columns("BARUTSAL_med").Visible = False : .Columns("pn_gubun").Visible = False : .Columns("pn_memo").Visible = False

            Dim i As Integer
            ' Sorting on a grid bound to a DataView sets that view's Sort. Because the view is
            ' shared, a header click here would reorder the main sale list too, so sorting is
            ' turned off.
            For i = 0 To .Columns.Count - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            For i = 28 To .Columns.Count - 1
                .Columns(i).Visible = False

            Next

            .Columns("품명").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("규격").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("제조사").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("단위").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("공급단가").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("바코드").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            ' 품명 ends up centred, because this later setting replaces the right alignment above.
            .Columns("품명").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


            ' The format pads numeric barcodes to 12 digits, so 8801234 shows as 000008801234.
            ' Values that are not numeric are shown unchanged.
            .Columns("바코드").DefaultCellStyle.Format = "000000000000"


            ' Adds thousands separators, so 1234567 shows as 1,234,567 and zero shows as "0".
            .Columns("수량").DefaultCellStyle.Format = "###,###,##0"
            .Columns("공급단가").DefaultCellStyle.Format = "##,###,###,##0"
            .Columns("판매단가").DefaultCellStyle.Format = "##,###,###,##0"
            .Columns("부가세").DefaultCellStyle.Format = "##,###,###,##0"


            .Columns("no").Width = 40
            .Columns("바코드").Width = 90
            .Columns("조제").Visible = False
            .Columns("단위").Width = 45
            .Columns("수량").Width = 65
            .Columns("single단가").Width = 75
            .Columns("판매단가").Width = 75
            .Columns("금액").Width = 65


            ' The 품명 width is what is left after 3 pixels and the 품명, 규격, 제조사 and 공급단가 widths are
            ' subtracted, plus 10. 부가세 is also subtracted when VAT applies but is not added. For
            ' example, grid 900, 품명 200, 규격 100, 제조사 100 and 공급단가 75 gives 900-3-200-100-100-75+10
            ' = 432.
            Dim iWidth As Integer
            If SetInfo.VatRatio > 0 AndAlso SetInfo.DoVat = False Then
                iWidth = .Width - 3 -
                     .Columns("품명").Width - .Columns("규격").Width - .Columns("제조사").Width - .Columns("공급단가").Width - .Columns("부가세").Width + 10
            Else
                iWidth = .Width - 3 -
                    .Columns("품명").Width - .Columns("규격").Width - .Columns("제조사").Width - .Columns("공급단가").Width + 10
            End If

            If SetInfo.ShowDanwi = True Then
                .Columns("단위").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("단위").Visible = True
                If SetInfo.단위대신박스입수 = True Then
                    .Columns("단위").HeaderText = "입수"
                Else
                    .Columns("단위").HeaderText = "단위"
                End If
                ' This replaces the width of 45 set earlier whenever the unit column is shown.
                .Columns("단위").Width = 40


                ' Showing the unit column takes its width off the name column. In the
                ' example above, 432 becomes 392.
                iWidth = iWidth - .Columns("단위").Width
            End If
            .Columns("품명").Width = iWidth

        End With
        ' Show is non-modal, so the sale screen keeps working while the customer display is open.
        xPOS고객화면.Show()

    End Sub


    ''' <summary>
    ''' Nothing happens for an empty port name. a is passed ByRef, so when the port is already open
    ''' it is closed and the new SerialPort configured, opened and given the handler reaches the
    ''' caller in its place.
    ''' </summary>
    Private Sub Init_SerialPort(ByRef a As System.IO.Ports.SerialPort, ByVal Portname As String, ByVal ReadStart As Boolean)

        ' 포트 이름이 있는 경우   
        If Portname.Length > 0 Then
            With a
                If .IsOpen Then
                    .Close()
                    Dim kk As New System.IO.Ports.SerialPort
                    a = kk
                End If
                Try

                    With a
                        .PortName = Portname
                        ' A configured value n gives 2400·2^(n-1): 1 gives 2400, 3 gives 9600 and
                        ' 5 gives 38400. A zero or missing value falls back to 4800.
                        If util.cfg숫자(DrNet고정값.적용가능업체.Pos, "BaudRate", "") > 0 Then
                            .BaudRate = 2400 * (2 ^ (util.cfg숫자(DrNet고정값.적용가능업체.Pos, "BaudRate", "") - 1))
                        Else
                            .BaudRate = 4800
                        End If
                        ' 8 data bits, no parity, one stop bit and no flow control. DTR and RTS
                        ' are raised.
                        .Parity = System.IO.Ports.Parity.None
                        .DataBits = 8
                        .StopBits = System.IO.Ports.StopBits.One
                        .Handshake = System.IO.Ports.Handshake.None
                        .DtrEnable = True
                        .RtsEnable = True

                    End With
                    a.Open()


                Catch ex As Exception

                    ' A failed Open only shows the exception text. The DataReceived handler below
                    ' is still attached.
                    MsgBox(ex.ToString)


                End Try
                ' Each call adds a handler, so calling twice on the same port object attaches it
                ' twice.
                If ReadStart Then
                    AddHandler a.DataReceived, AddressOf SerialPort_DataReceived
                Else
                    AddHandler a.DataReceived, AddressOf SerialPort_DataReceived_Close
                End If

            End With

        End If
    End Sub
    ''' <summary>
    ''' SerialPort raises DataReceived on a worker thread.
    ''' </summary>
    Private Sub SerialPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)

        With CType(sender, System.IO.Ports.SerialPort)
            ' ReadTo blocks until the end-of-text character (Chr(3)) arrives and returns the text
            ' before it. The first character of that text is then dropped before txtBarcode, so a
            ' frame of one lead character, 8801234567890 and Chr(3) passes 8801234567890. An empty
            ' read makes Substring(1) throw.
            Dim msg As String = .ReadTo(Chr(3))
            txtBarcode(msg.Substring(1))


            ' Clears whatever arrived after the terminator, so a second code received in the same
            ' burst is lost.
            .DiscardInBuffer()
            Exit Sub

        End With
    End Sub
#End Region



End Class
