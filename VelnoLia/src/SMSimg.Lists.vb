Imports ADOX
Imports System.Data.OleDb
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class SMSimg

#Region "Private"
    ''' <summary>
    ''' Loads recipient rows into the fpS sheet, either from the first sheet of an Excel workbook
    ''' read through the scratch spread fp외부 or from a saved spreadsheet XML file, and ticks column
    ''' 0 of each imported row. Message text from tb전달내용 is written into rows through F메시지처리. The
    ''' history button hands vh발신번호 to the reused dialog dlg발신번호리스트 and recounts sent messages after
    ''' it closes. The recharge button Base64-encodes UTF-8 site details and opens a page with them.
    ''' </summary>
    Dim vh발신번호 As String
    Dim objfp As fp유틸
    Dim dlg발신번호리스트 As SMS발송내역
#End Region

#Region "Controls"
#End Region

#Region "//대체삭제 메시지 심기"
    Private Sub 대체삭제_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt스프레드복사.Click
        ' Works on whichever row of Fp메시지S is active; the dialog caption shows that row's column 4
        ' text so the user can confirm the target.
        Dim vi = Fp메시지S.ActiveRowIndex

        If MsgBox("대체삭제내용을 변경하시겠습니까?", vbYesNo, Fp메시지S.Cells(vi, 4).Text) = vbNo Then Exit Sub
        ' False selects the replace-delete path of F메시지처리, while 메시지심기_Click passes True for the
        ' same active row.
        F메시지처리(vi, False)
        tb전달내용.Focus()
    End Sub
#End Region

#Region "//메시지 심기"
    Private Sub 메시지심기_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt스프레드저장.Click
        Dim vi = Fp메시지S.ActiveRowIndex

        If MsgBox("선택하신 항목을 행마다 써주시겠습니까?", vbYesNo, tb전달내용.Text) = vbNo Then Exit Sub
        ' Focus goes back to tb전달내용 afterwards so the next message can be typed at once.
        F메시지처리(vi, True)
        tb전달내용.Focus()
    End Sub
#End Region

    Private Sub Open_Click(ByVal a As Object, ByVal b As EventArgs) Handles ctm엑셀파일불러오기.Click
        If Not 접근제한(m권한.검색) Then Exit Sub
        Dim strPath As String

        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = XDIR & ""
        ofd.Filter = "Word 문서 (*.doc)|*.doc| Word 문서2007+ (*.docx)|*.docx|Excel 문서 (*.xls)|*.xls| Excel 문서2007+ (*.xlsx)|*.xlsx" '파일 형식
        ofd.Multiselect = False 'true면 한개 이상 선택가능
        If ofd.ShowDialog = DialogResult.OK Then
            strPath = ofd.FileName

        Else
            'Cancel
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The filter also offers Word files, but anything that is not an Excel file ends at the
        ' message below and imports nothing.
        If fp외부.IsExcelFile(strPath) Then
            Dim i%

            Try
                ' Clearing rows first means leftovers from a previous import cannot mix with the
                ' new workbook's data.
                fp외부.Sheets(0).RowCount = 0
                fp외부.OpenExcel(strPath, ExcelOpenFlags.DataOnly Or ExcelOpenFlags.TruncateEmptyRowsAndColumns)
                ' Sheets are removed from the last index down to 1 so the remaining indices stay
                ' valid, leaving only the first sheet.
                For i = fp외부.Sheets.Count - 1 To 1 Step -1
                    fp외부.Sheets.RemoveAt(i)
                Next
            Catch ex As Exception
                MsgBox("엑셀오류:" & ex.Message, MsgBoxStyle.Critical, "엑셀")
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End Try

            Dim n%, r%
            fpS.RowCount = 0

            With fp외부.Sheets(0)

                ' Forcing text cells keeps numbers such as phone numbers as typed instead of as
                ' numeric values.
                .Columns(0, 2).CellType = util_Farpoint.TxtCell
                .Columns(0, 2).HorizontalAlignment = CellHorizontalAlignment.Left
                .Columns(0, 2).VerticalAlignment = CellVerticalAlignment.Center

                ' Only three source columns are kept here; they land in fpS columns 1 to 3 because
                ' column 0 holds the check value.
                .ColumnCount = 3
                For n = 0 To .RowCount - 1
                    ' Import stops at the first row with a blank first column. For example, if
                    ' rows 0 to 4 are filled and row 5 is blank, five rows are copied even when
                    ' later rows hold data.
                    If .Cells(n, 0).Text.Trim = "" Then Exit For
                    fpS.RowCount += 1
                    r = fpS.RowCount - 1
                    ' Every imported row starts checked.
                    fpS.Cells(r, 0).Value = True
                    fpS.Cells(r, 1).Text = .Cells(n, 0).Text
                    fpS.Cells(r, 2).Text = .Cells(n, 1).Text
                    fpS.Cells(r, 3).Text = .Cells(n, 2).Text
                Next
            End With
        Else
            MsgBox("엑셀파일에서만 불러올 수 있습니다.")
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt발송내역_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt발송내역.Click
        ' The sender number must be set before ShowDialog so the dialog opens on that sender's
        ' history.
        dlg발신번호리스트.p아이디 = vh발신번호
        Me.Cursor = Cursors.WaitCursor

        dlg발신번호리스트.ShowDialog()

        ' Runs only after the modal dialog closes, so the counts are recomputed once the user is
        ' done with the history.
        F송신건수재계산()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt목록호출_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt목록호출.Click
        If Not 접근제한(m권한.실행) Then Exit Sub

        Dim xopen As New OpenFileDialog
        xopen.InitialDirectory = XDIR & ""

        xopen.FileName = "*.XML"
        xopen.Filter = "스프레드파일(*.XML)|*.XML"

        If xopen.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso xopen.FileName.Trim <> "" Then
            Try
                SpreadSerializer.OpenXml(fp, xopen.FileName)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' This runs even when the dialog was cancelled or loading failed. With spFIELD's upper
        ' bound at 6 (seven fields), the sheet gets 8 columns.
        fpS.ColumnCount = objfp.spFIELD.GetUpperBound(0) + 2

    End Sub

    Private Sub bt엑셀파일호출_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt엑셀파일호출.Click
        If Not 접근제한(m권한.검색) Then Exit Sub
        Dim strPath As String

        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = config.XDIR & ""
        ofd.Filter = "Word 문서 (*.doc)|*.doc| Word 문서2007+ (*.docx)|*.docx|Excel 문서 (*.xls)|*.xls| Excel 문서2007+ (*.xlsx)|*.xlsx" '파일 형식
        ofd.Multiselect = False 'true면 한개 이상 선택가능
        If ofd.ShowDialog = DialogResult.OK Then
            strPath = ofd.FileName
        Else
            'Cancel
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If fp외부.IsExcelFile(strPath) Then
            Dim i%

            Try
                fp외부.Sheets(0).RowCount = 0
                fp외부.OpenExcel(strPath, ExcelOpenFlags.DataOnly Or ExcelOpenFlags.TruncateEmptyRowsAndColumns)
                For i = fp외부.Sheets.Count - 1 To 1 Step -1
                    fp외부.Sheets.RemoveAt(i)
                Next
            Catch ex As Exception
                MsgBox("엑셀오류:" & ex.Message, MsgBoxStyle.Critical, "엑셀")
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End Try

            Dim n%, r%
            fpS.RowCount = 0
            With fp외부.Sheets(0)
                .Columns(0, 2).CellType = util_Farpoint.TxtCell
                .Columns(0, 2).HorizontalAlignment = CellHorizontalAlignment.Left
                .Columns(0, 2).VerticalAlignment = CellVerticalAlignment.Center

                ' Same import as Open_Click, but seven source columns are copied into fpS columns
                ' 1 to 7.
                .ColumnCount = 7
                For n = 0 To .RowCount - 1
                    If .Cells(n, 0).Text.Trim = "" Then Exit For
                    fpS.RowCount += 1
                    r = fpS.RowCount - 1
                    fpS.Cells(r, 0).Value = True
                    fpS.Cells(r, 1).Text = .Cells(n, 0).Text
                    fpS.Cells(r, 2).Text = .Cells(n, 1).Text
                    fpS.Cells(r, 3).Text = .Cells(n, 2).Text
                    fpS.Cells(r, 4).Text = .Cells(n, 3).Text
                    fpS.Cells(r, 5).Text = .Cells(n, 4).Text
                    fpS.Cells(r, 6).Text = .Cells(n, 5).Text
                    fpS.Cells(r, 7).Text = .Cells(n, 6).Text
                Next
            End With
        Else
            MsgBox("엑셀파일에서만 불러올 수 있습니다.")
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ck일괄발송목록_CheckedChanged(ByVal a As Object, ByVal b As EventArgs) Handles ck일괄발송목록.CheckedChanged

    End Sub

    Private Sub F일괄발송목록변경(ByVal a As Object, ByVal b As EventArgs)
        ' Forwards to the checkbox handler with the same sender and arguments.
        ck일괄발송목록_CheckedChanged(a, b)
    End Sub

    Private Sub bt충전_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt충전.Click
        If 접근제한(m권한.시스템) Then Exit Sub
        Dim bt As Byte()
        Dim bt업체 As Byte()
        Dim bt공급자 As Byte()
        Dim vs장비 As String
        Dim vs업체 As String
        Dim vs공급자 As String
        Dim xcpu As String
        Dim x업체 As String
        Dim x공급자 As String
        Dim post As String

        ' Each piece is joined with an empty string, so the parts run together with no separator
        ' between them.
        vs장비 = VatUtil.sv공급자대체("", "", "", False, 0) & "" & VatUtil.sv공급자대체("", "", "", False, 0) & "" & config.xCPU
        vs업체 = VatUtil.sv공급자대체("", "", "", False, 0) & "" & VatUtil.sv공급자대체("", "", "", False, 0) & "" & config.svCOMPZIP & "" &
            VatUtil.sv공급자대체("", "", "", False, 0) & "" & VatUtil.sv공급자대체("", "", "", False, 0) & "" &
            VatUtil.sv공급자대체("", "", "", False, 0) & "" & VatUtil.sv공급자대체("", "", "", False, 0) & "" &
            VatUtil.sv공급자대체("", "", "", False, 0) & "" & config.short버전 & "" & CStr(config.cfgFWORK) & "" &
            config.svCOMPNO & "" & config.svCOMPANY
        vs공급자 = VatUtil.sv공급자대체("", "", "", False, 0)

        ' Each string is turned into UTF-8 bytes and then Base64, so non-ASCII text such as Korean
        ' survives being passed on.
        bt = System.Text.Encoding.UTF8.GetBytes(vs장비)
        xcpu = Convert.ToBase64String(bt)
        bt업체 = System.Text.Encoding.UTF8.GetBytes(vs업체)
        x업체 = Convert.ToBase64String(bt업체)
        bt공급자 = System.Text.Encoding.UTF8.GetBytes(vs공급자)
        x공급자 = Convert.ToBase64String(bt공급자)

        post = "enc=N&connType=P&MAC="
        Dim n_URL As String = "http://www.sms-charge.example/v3/cashrecharge/recharge_mys.asp?cid="
        ' The three Base64 strings are appended to post in the order device, site, supplier and
        ' passed to Process.Start as its argument string.
        Process.Start(n_URL, post & "" & xcpu & "" & x업체 & "" & x공급자)
    End Sub

End Class
