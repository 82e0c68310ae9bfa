Option Explicit On
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' F엑셀파일명 builds the file name stem from a substring of this value.
    ''' </summary>
    Private qht As String

    Private Function fpExcel표준포맷2() As Boolean
        ' Both early returns happen before the progress form exists, so nothing has to be closed
        ' on these paths.
        If C닷넷버전.닷넷46이상체크 = False Then Return False

        Dim S파일명 As String = ProtectedText.Store.Decode(1337708)
        Dim s엑셀파일 As String = config.XDIR & ProtectedText.Store.Decode(1337742) & S파일명
        If J_config.xml_convert_다운로드() = False Then Return False

        Dim frm As New frmSIGN 'PROGRESS 표시폼
        ' The form created by New is replaced by the one util.SIGN returns, and every exit path
        ' below must close it.
        frm = util.SIGN(ProtectedText.Store.Decode(1337760), -1, ProtectedText.Store.Decode(1337788), False, False, True)
        ' Lets the progress form paint before the long copy starts.
        Application.DoEvents()

        Cursor = Cursors.WaitCursor

        ' x출력할 마지막 컬럼값
        Dim n마지막컬럼 As Integer = fpS.ColumnCount - 1
        Dim C As Integer
        ' Scans from the right for the last visible column; with 10 columns where 8 and 9 are
        ' hidden, the result is 7, and if none is visible it stays at ColumnCount - 1.
        For C = fpS.ColumnCount - 1 To 0 Step -1
            If fpS.Columns(C).Visible Then
                n마지막컬럼 = C : Exit For
            End If
        Next

        Dim font_COLUMNHEADER As Font
        font_COLUMNHEADER = New Font(ProtectedText.Store.Decode(1337808), 14, FontStyle.Bold)

        Dim font_타이틀 As Font
        font_타이틀 = New Font(ProtectedText.Store.Decode(1337816), 10, FontStyle.Bold)

        Dim s엑셀복사용 As New FarPoint.Win.Spread.FpSpread

        With fp
            Dim S As Integer
            For S = 0 To .Sheets.Count - 1
                'FIELD 타입에 따라 edit type 을 text 로 변환한다.
                Dim col As Integer
                ' This changes the live grid fp, not the copy: every row of a column whose field
                ' type matches becomes a text cell holding fixed text, and because it runs before
                ' cloning, the clone carries the change.
                For col = 0 To spFIELD.GetUpperBound(0)
                    If spFIELD(col, 1) = ProtectedText.Store.Decode(1337824) Then
                        .Sheets(S).Cells(0, col, .Sheets(S).RowCount - 1, col).CellType = util_Farpoint.TxtCell
                        .Sheets(S).Cells(0, col, .Sheets(S).RowCount - 1, col).Text = ProtectedText.Store.Decode(1337834)
                    End If
                Next

                Try
                    ' Clones are added in sheet order, so s엑셀복사용.Sheets(S) below is always the
                    ' clone of fp.Sheets(S).
                    s엑셀복사용.Sheets.Add(fpUTIL.fpClone(.Sheets(S)))
                Catch ex As Exception
                    Cursor = Cursors.Arrow
                    frm.Close()

                    util.F에러리포트(ProtectedText.Store.Decode(1337856) & ex.Message, ProtectedText.Store.Decode(1337876), False)
                    MsgBox(ProtectedText.Store.Decode(1337910) & ex.Message)
                    Return False
                End Try

                ' Skin, protection and frozen columns are cleared, and text becomes the default
                ' cell type, so the saved copy holds plain content.
                s엑셀복사용.Sheets(S).ActiveSkin = Nothing
                s엑셀복사용.Sheets(S).Protect = False
                s엑셀복사용.Sheets(S).FrozenColumnCount = 0
                s엑셀복사용.Sheets(S).DefaultStyle.CellType = util_Farpoint.TxtCell


                If is엑셀헤더표시 Then 'ED_FARPOINT
                    '' 헤더 출력 ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    s엑셀복사용.Sheets(S).Rows.Add(0, 3 + .Sheets(S).ColumnHeader.RowCount)

                    s엑셀복사용.Sheets(S).Cells(0, 0).ColumnSpan = .Sheets(S).ColumnCount
                    s엑셀복사용.Sheets(S).Cells(0, 0).Font = font_타이틀
                    s엑셀복사용.Sheets(S).Rows(0).CellType = util_Farpoint.TxtCell
                    s엑셀복사용.Sheets(S).Cells(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    ' With several sheets, the title is qhc plus SubTitle.Length parts taken from
                    ' this sheet's entry, or only qhc if a복수쉬트Title is empty; a single sheet uses
                    ' the form caption.
                    If .Sheets.Count > 1 Then
                        Dim s타이틀 As String = qhc
                        If a복수쉬트Title.Count > 0 Then
                            Dim i As Integer
                            For i = 0 To SubTitle.Length - 1
                                s타이틀 += ProtectedText.Store.Decode(1337930) + a복수쉬트Title.Item(S)(i + 1)
                            Next
                        End If

                        s엑셀복사용.Sheets(S).Cells(0, 0).Text = s타이틀
                    Else
                        s엑셀복사용.Sheets(S).Cells(0, 0).Text = Me.Text
                    End If


                    '' COLUMN HEADER 출력 ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    For row = 0 To .Sheets(S).ColumnHeader.RowCount - 1
                        s엑셀복사용.Sheets(S).Rows(2 + row).Font = font_타이틀
                        For col = 0 To .Sheets(S).ColumnCount - 1
                            s엑셀복사용.Sheets(S).Cells(2 + row, col).CellType = util_Farpoint.TxtCell
                            s엑셀복사용.Sheets(S).Cells(2 + row, col).Text = .Sheets(S).ColumnHeader.Cells(row, col).Text
                        Next
                    Next
                    '마지막 유효한 컬럼이후 그리드 컬럼들 삭제
                    If .Sheets(S).ColumnCount - 1 > n마지막컬럼 Then
                        s엑셀복사용.Sheets(S).Columns(n마지막컬럼 + 1, .Sheets(S).ColumnCount - 1).Remove()
                    End If
                End If
            Next
        End With

        ' Gives one base path with two suffixes: the first names the XML that is saved, and the
        ' second names the file opened at the end.
        Dim s파일경로 As String = F엑셀파일명()
        Dim SFILENAME As String = s파일경로 & ProtectedText.Store.Decode(1337936)
        Dim SFILENAME1 As String = s파일경로 & ProtectedText.Store.Decode(1337948)

        Dim bGridLine다시있음 As Boolean '스프레드 복사해와서 파일 저장시 반대로 되므로 
        Try
            ' Grid lines are printed unless the configuration value equals the stored text.
            bGridLine다시있음 = util.cfgRead(ProtectedText.Store.Decode(1337960), ProtectedText.Store.Decode(1337982), "") <> ProtectedText.Store.Decode(1337988)
            For n = 0 To s엑셀복사용.Sheets.Count - 1
                With s엑셀복사용.Sheets(n)
                    .PrintInfo.ShowGrid = bGridLine다시있음
                    ' Row and column headers are switched off because any wanted headers were
                    ' already written as ordinary cells.
                    .PrintInfo.ShowRowHeaders = False
                    .PrintInfo.ShowColumnHeaders = False
                End With
            Next
            ' The Boolean result is not checked, so only an exception counts as failure here.
            Dim bl As Boolean = FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(s엑셀복사용, SFILENAME, False)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            frm.Close()

            util.F에러리포트(ProtectedText.Store.Decode(1337994) & ex.Message, ProtectedText.Store.Decode(1338022), False)
            MsgBox(ProtectedText.Store.Decode(1338056) & ex.Message)
            Return False
        End Try

        ' Starts the converter with the XML path as its argument, then calls a method on the
        ' returned Process by late binding; the XML is deleted right after, so the converter must
        ' have read it by then.
        Dim temp As Object = Process.Start(s엑셀파일, SFILENAME)
        CallByName(temp, ProtectedText.Store.Decode(1338084), CallType.Method)
        Try
            ' A failed delete is ignored and does not stop the export.
            System.IO.File.Delete(SFILENAME)
        Catch ex As Exception

        End Try

        ' The result of opening the second file is not checked; the function returns True either
        ' way.
        util.F엑셀실행(SFILENAME1)

        ' Farpoint Sheetview 닫기
        Cursor = Cursors.Arrow
        frm.Close()
        Return True
    End Function

    '-----------------------------------------------------------------------------
    'DATA용 EXCEL로 복사
    '
    Private Function fpExcel수치포맷() As Boolean
        ' Same last-visible-column scan as in fpExcel표준포맷2; with no visible column the array still spans
        ' every column.
        Dim n마지막컬럼 As Integer = fpS.ColumnCount - 1
        Dim C As Integer
        For C = fpS.ColumnCount - 1 To 0 Step -1
            If fpS.Columns(C).Visible Then
                n마지막컬럼 = C : Exit For
            End If
        Next

        Dim N변환데이터(,) As Object
        ' Upper bounds are header rows + data rows - 1 and the last column; 2 header rows, 50 data
        ' rows and last column 7 give a 52 × 8 array.
        ReDim N변환데이터(fpS.RowCount + fpS.ColumnHeader.RowCount - 1, n마지막컬럼)

        ' Starts at -1 and is incremented before each write, so one running index covers header
        ' rows first and data rows after them.
        Dim row As New Integer   '행번호
        row = -1
        Dim r As Integer
        For r = 0 To fpS.ColumnHeader.RowCount - 1
            row = row + 1
            Dim col As Integer
            For col = 0 To n마지막컬럼
                Dim S변환된행 = fpS.ColumnHeader.Cells(r, col).Text
                ' Header text that is blank or only whitespace is replaced with stored text.
                If S변환된행.Trim = "" Then
                    N변환데이터(row, col) = ProtectedText.Store.Decode(1338110)
                Else
                    N변환데이터(row, col) = S변환된행
                End If
            Next
        Next

        For r = 0 To fpS.RowCount - 1
            row = row + 1
            Dim col As Integer
            For col = 0 To n마지막컬럼
                Dim s변환된행 As String = fpS.Cells(r, col).Text
                ' Right-aligned cells are treated as numbers and converted with util.drVAL, so
                ' Excel receives numeric values; all other cells are passed on as strings.
                If fpS.Cells(r, col).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right Then
                    N변환데이터(row, col) = util.drVAL(s변환된행, True)
                Else
                    N변환데이터(row, col) = s변환된행
                End If
            Next
        Next

        Dim s파일경로 As String = ProtectedText.Store.Decode(1338116)
        Dim SFILENAME As String = F엑셀파일명() & s파일경로
        ' With more than one sheet the array built above is not used: the live grid is saved as
        ' displayed and opened.
        If fp.Sheets.Count > 1 Then
            Try
                Dim excelWarningList As New FarPoint.Excel.ExcelWarningList
                fp.SaveExcel(SFILENAME, FarPoint.Excel.ExcelSaveFlags.SaveAsViewed)
                util.F엑셀실행(SFILENAME)
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        Else
            Dim app As Excel.Application = Nothing
            Try
                ' Starts as the column letter of the array width; the loop below reuses this
                ' variable for each field's column.
                Dim 컬럼문자 As String = util.F엑셀컬럼문자(N변환데이터.GetUpperBound(1) + 1)
                Dim 출력영역시작셀주소, 출력영역끝셀주소 As String
                ' A new Excel instance is started through Interop, and one workbook and a
                ' worksheet with a stored name are added to it.
                app = New Excel.Application
                Dim book As Excel.Workbook
                Dim sheet As Excel.Worksheet
                With app
                    book = .Workbooks.Add
                    sheet = .Worksheets.Add()
                    sheet.Name = ProtectedText.Store.Decode(1338128)
                    Dim S타이틀() As String
                    F엑셀타이틀(S타이틀)
                    For n = 0 To S타이틀.Length - 1
                        ' Chr(65 + n) gives A, B, C and so on, so this addressing covers only the
                        ' first 26 title parts.
                        sheet.Range(Chr(65 + n) & ProtectedText.Store.Decode(1338142)).Value = S타이틀(n)
                    Next

                    출력영역시작셀주소 = 컬럼문자 & CStr(3 + N변환데이터.GetUpperBound(0))
                    ' The block ends at row 3 + upper row bound, so 52 array rows end at row 54.
                    ' Each spFIELD row sets a number format on its column down to that row: a
                    ' numeric format from util.F엑셀수치포맷 for matching types or names, otherwise a
                    ' fixed stored format.
                    For col = 0 To spFIELD.GetUpperBound(0)
                        컬럼문자 = util.F엑셀컬럼문자(col + 1)
                        출력영역끝셀주소 = 컬럼문자 & CStr(3 + N변환데이터.GetUpperBound(0))
                        Dim s필드속성 As String = spFIELD(col, 1)
                        Dim S필드타입 As String = util.drLEFT(s필드속성, 1)
                        If S필드타입 = ProtectedText.Store.Decode(1338148) Or util.drAT(ProtectedText.Store.Decode(1338154), spFIELD(col, 0), False) > 0 Then
                            sheet.Range(컬럼문자 & ProtectedText.Store.Decode(1338162), 출력영역끝셀주소).NumberFormat = util.F엑셀수치포맷(s필드속성)
                        Else
                            sheet.Range(컬럼문자 & ProtectedText.Store.Decode(1338168), 출력영역끝셀주소).NumberFormat = ProtectedText.Store.Decode(1338174)
                        End If
                    Next
                    ' A single assignment writes the whole 2-D array into the range, which is much
                    ' faster than writing cell by cell through Interop.
                    sheet.Range(ProtectedText.Store.Decode(1338180), 출력영역시작셀주소).Value = N변환데이터
                    sheet.Cells.EntireColumn.AutoFit()

                    If System.IO.File.Exists(SFILENAME) Then
                        Try
                            ' An existing file is removed first; a failed delete is ignored.
                            System.IO.File.Delete(SFILENAME)
                        Catch ex As Exception
                        End Try
                    End If

                    sheet.SaveAs(SFILENAME)

                    ' If no file was written, Excel is made visible and left running, and the
                    ' function returns False.
                    If System.IO.File.Exists(SFILENAME) = False Then
                        MsgBox(ProtectedText.Store.Decode(1338188) & SFILENAME)
                        .Visible = True
                        Return False
                    End If

                    ' The Interop instance is closed before the saved file is opened again through
                    ' util.F엑셀실행.
                    .Quit()
                    util.F엑셀실행(SFILENAME)
                End With
            Catch ex As Exception
                If app IsNot Nothing Then
                    Try
                        app.Quit()
                    Catch
                    End Try
                End If
                ' Any Interop failure is reported, and the message shown includes the target path.
                util.F에러리포트(ProtectedText.Store.Decode(1338208) & ex.Message, ProtectedText.Store.Decode(1338232), False)
                MsgBox(ProtectedText.Store.Decode(1338266) & SFILENAME & ProtectedText.Store.Decode(1338290) & ex.Message)
                Return False
            End Try
        End If

        Return True
    End Function

    Function F엑셀파일명() As String
        Dim fileTemp As String
        ' The function-name variable first holds the save folder and is later overwritten with the
        ' full name, which has no extension; callers add the suffix.
        F엑셀파일명 = util.F엑셀파일저장폴더()

        ' A substring of qht, with three stored strings removed through util.STRT, becomes the
        ' stem; if nothing remains, a stored default name is used.
        fileTemp = util.STRT(util.SUBS(qht, 2, 8), ProtectedText.Store.Decode(1338296), "")
        fileTemp = util.STRT(fileTemp, ProtectedText.Store.Decode(1338302), "")
        fileTemp = util.STRT(fileTemp, ProtectedText.Store.Decode(1338308), "")
        If fileTemp = "" Then
            fileTemp = F엑셀파일명 & ProtectedText.Store.Decode(1338314)
        Else
            fileTemp = F엑셀파일명 & fileTemp
        End If

        ' The current time, formatted with a stored pattern, is appended after the stem.
        F엑셀파일명 = fileTemp & Format(Now, ProtectedText.Store.Decode(1338336))
    End Function

    Public Function fpExcel원본포맷(ByVal is헤더출력 As Boolean) As Boolean

        Dim SFILENAME As String = F엑셀파일명() & ProtectedText.Store.Decode(1338368)
        Dim excelWarningList As New FarPoint.Excel.ExcelWarningList
        Dim bl임시 As Boolean
        Try
            ' Saves the live grid directly. With headers it is saved as displayed, and custom
            ' column headers are added when the row-number menu item is checked; without headers
            ' the default save is used.
            If is헤더출력 Then
                If ctm행번호.Checked Then
                    bl임시 = fp.SaveExcel(SFILENAME, FarPoint.Excel.ExcelSaveFlags.SaveCustomColumnHeaders Or FarPoint.Excel.ExcelSaveFlags.SaveAsViewed)
                Else
                    bl임시 = fp.SaveExcel(SFILENAME, FarPoint.Excel.ExcelSaveFlags.SaveAsViewed)
                End If
            Else
                bl임시 = fp.SaveExcel(SFILENAME)
            End If
        Catch ex As Exception
            util.F에러리포트(ProtectedText.Store.Decode(1338380) & ex.Message, ProtectedText.Store.Decode(1338408), False)
            MsgBox(ProtectedText.Store.Decode(1338442) & ex.Message)
            Return False
        Finally
        End Try
        ' The save's Boolean result is not used; only this file check decides whether Excel is
        ' opened.
        If fp.IsExcelFile(SFILENAME) = False Then Return False

        Return util.F엑셀실행(SFILENAME)
    End Function

    '-----------------------------------------------------------------------------
    '스프레드 원본포맷

    Public Function fpExcel그대로찍기() As Boolean

        ' Temporarily adds a title row to every sheet of the live grid, saves it as displayed, and
        ' then removes the row again in Finally.
        Dim SFILENAME As String = F엑셀파일명() & ProtectedText.Store.Decode(1338470)
        Dim excelWarningList As New FarPoint.Excel.ExcelWarningList

        Dim s타이틀 As String

        For s = 0 To fp.Sheets.Count - 1
            With fp.Sheets(s)
                .Protect = False

                ' The title goes in a new last row, in column 0, as left-aligned text.
                .RowCount += 1
                .Cells(.RowCount - 1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                .Cells(.RowCount - 1, 0).CellType = util_Farpoint.TxtCell
                If fp.Sheets.Count > 1 Then
                    s타이틀 = qhc
                    ' Unlike fpExcel표준포맷2, the parts are read by part index rather than by sheet, so every
                    ' sheet gets the same title.
                    For i As Integer = 0 To SubTitle.Length - 1
                        s타이틀 += ProtectedText.Store.Decode(1338482) + a복수쉬트Title.Item(i + 1)
                    Next
                    .Cells(.RowCount - 1, 0).Text = s타이틀
                Else
                    .Cells(.RowCount - 1, 0).Text = Me.Text
                End If
            End With
        Next

        Dim bl임시 As Boolean

        Try
            bl임시 = fp.SaveExcel(SFILENAME, FarPoint.Excel.ExcelSaveFlags.SaveAsViewed)
        Catch ex As Exception
            util.F에러리포트(ProtectedText.Store.Decode(1338488) & ex.Message, ProtectedText.Store.Decode(1338518), False)
            MsgBox(ProtectedText.Store.Decode(1338552) & ex.Message)
            Return False
        Finally
            ' Finally runs after both success and failure, so the added row is always removed and
            ' every sheet ends up protected, whatever its earlier setting was.
            Dim sheet As Integer
            For sheet = 0 To fp.Sheets.Count - 1
                fp.Sheets(sheet).Protect = True
                fp.Sheets(sheet).RowCount -= 1
            Next
        End Try

        ' As in fpExcel원본포맷, the file check, not the save result, decides whether the file is
        ' opened.
        If fp.IsExcelFile(SFILENAME) = False Then Return False

        Return util.F엑셀실행(SFILENAME)

    End Function

End Class
