Imports System.Data.OleDb
Imports FarPoint.Win.Spread
''' <summary>
''' Form that takes rows from a loaded Excel sheet and writes them to jepum2000 when WORK is
''' "아이템변환", or to 거래처2000 otherwise. The hidden grid fp holds the column layout read from the saved
''' form. Fp외부 shows the Excel data under those layout headers, and only its selected rows are
''' converted. Sheet column i is always taken as layout field i, so the layout order must match the
''' file's column order.
''' </summary>
Public Class ItemMerge
    ''' <summary>
    ''' Mode switch read throughout. Any value other than "아이템변환" takes the 거래처2000 path, but the
    ''' e-mail check and the GORAE default test for the literal "거래처변환".
    ''' </summary>
    Public WORK As String = "아이템변환"
    ''' <summary>
    ''' Built by F양식가져오기 over fp. Its spFIELD array is the layout read by both the upload length
    ''' check and the conversion, and pos finds layout columns by header name.
    ''' </summary>
    Dim spUTIL As fp유틸
    Dim spUTIL2 As fp유틸
    Dim gblOK As Boolean = False
    ''' <summary>
    ''' Runs parallel to cb구분's items: the chosen entry's value is arr구분(cb구분.SelectedIndex). It
    ''' becomes the group code of new records and the fallback for 입수 and 수당 values below 1.
    ''' </summary>
    Dim arr구분 As New ArrayList

    Sub New()
        ' 폼 디자이너에 필요한 호출입니다.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' WORK must be set before Load runs, because Load, F구분받기 and F양식가져오기 all branch on it.
    ''' </summary>
    Sub New(ByVal WORK As String)
        InitializeComponent()
        Me.WORK = WORK
    End Sub

    ''' <summary>
    ''' Load order matters. F구분받기 must fill cb구분 and arr구분 before any conversion, and F양식가져오기 builds
    ''' spUTIL, which the upload and the conversion both dereference. If the saved layout fails
    ''' CHK_FORM, spUTIL stays Nothing.
    ''' </summary>
    Private Sub ItemMerge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "" & WORK & " - 아이템변환 로직"

            ' cfgFCOLOR 0 gives both grids the black skin with the system control colour. Any
            ' other value uses the yellow skin and cfg가변창바탕색, which util.F버튼색상처리 also applies to
            ' the four main buttons.
            If config.cfgFCOLOR = 0 Then
                Fp외부S.ActiveSkin = util_Farpoint.BlackSkin
                fpS.ActiveSkin = util_Farpoint.BlackSkin
                BackColor = SystemColors.Control
            Else
                Fp외부S.ActiveSkin = util_Farpoint.YellowSkin
                fpS.ActiveSkin = util_Farpoint.YellowSkin
                BackColor = config.cfg가변창바탕색
                Dim fc As Color = BackColor
                Call util.F버튼색상처리(fc, bt변환실시, bt양식변경, bt전체선택, bt파일불러오기)
            End If



        ' The list shows 1 and 2, but the code reads SelectedIndex (0 or 1) as the first sheet row
        ' to select, so choosing 2 leaves sheet row 0 out of the selection.
        cb시작행.DataSource = New Integer() {1, 2}


        Dim CLS_지점 As New C지점고정
        CLS_지점.F지점콤보만들기(cb지점, False)
        ' The branch group is disabled when svFJIJOM is 0 or 2, when OUTARR2 is empty, or when
        ' x지점고정 is -1. The combo is still filled, and the conversion reads cb지점.SelectedIndex
        ' either way.
        If config.svFJIJOM = 0 Or config.svFJIJOM = 2 Or config.OUTARR2.Length = 0 Or config.x지점고정 = -1 Then
            gb본지점.Enabled = False
        End If

        F기본설정()
        Fp외부_정의()
        F구분받기()
        F양식가져오기()


        ' Item mode rewrites three captions through util.STRT and hides the e-mail check, which
        ' the conversion honours only for "거래처변환". Customer mode hides the branch group because
        ' branch rows are only written for items.
        If WORK = "아이템변환" Then
            lb우측창에서.Text = util.STRT(lb우측창에서.Text, "우측창에서 선택한", "선택한")
            rd거래처추가등록.Text = util.STRT(rd거래처추가등록.Text, "거래처 추가등록", "신규 아이템추가")
            rd코드동일거래처덮어쓰기.Text = util.STRT(rd코드동일거래처덮어쓰기.Text, "거래처 덮어쓰기 일괄변환", "코드동일 기존 아이템수정")
            ck메일오류체크.Visible = False
        Else

            gb본지점.Visible = False
        End If

        ' fp only carries the layout headers and widths that Fp외부 mirrors, so it is never shown.
        fp.Visible = False
        gblOK = True
    End Sub
    ''' <summary>
    ''' Form code 33 is edited in item mode and 34 otherwise, the same codes F양식가져오기 reads. After OK
    ''' the layout is rebuilt and the headers are mirrored onto the loaded sheet again.
    ''' </summary>
    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        Dim 양식 As Integer
        If WORK = "아이템변환" Then
            양식 = 33
        Else
            양식 = 34

        End If
        Dim CLS양식변환 As New frm양식변경(양식)
        If CLS양식변환.ShowDialog() = Windows.Forms.DialogResult.OK Then
            F양식가져오기()
            Fp외부_양식부착()
        End If
        CLS양식변환.Dispose()
    End Sub

    ''' <summary>
    ''' Mirrors the layout headers onto the loaded sheet by position. Sheet columns beyond the
    ''' layout width get a red "(기계화불가)" header and are never converted. Example: a 5-column layout
    ''' over a 16-column sheet leaves columns 5 to 15 red. Row selection mode is set again here
    ''' because this also runs after every file load.
    ''' </summary>
    Private Sub Fp외부_양식부착()
        Dim idx As Integer
        For idx = 0 To Fp외부.Sheets(0).ColumnCount - 1
            If fpS.ColumnCount - 1 >= idx Then
                Fp외부.Sheets(0).ColumnHeader.Cells(0, idx).Text = fpS.ColumnHeader.Cells(0, idx).Text
                Fp외부.Sheets(0).ColumnHeader.Cells(0, idx).ForeColor = Color.Black
            Else
                Fp외부.Sheets(0).ColumnHeader.Cells(0, idx).Text = "(기계화불가)"
                Fp외부.Sheets(0).ColumnHeader.Cells(0, idx).ForeColor = Color.Red
            End If
        Next
        Fp외부.Sheets(0).OperationMode = OperationMode.ExtendedSelect
        Fp외부.Sheets(0).SelectionUnit = Model.SelectionUnit.Row
        Fp외부.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both


    End Sub

    Private Sub F기본설정()

    End Sub
    ''' <summary>
    ''' Fills cb구분 and arr구분 in step. Item mode reads every jepum2000 row sorted by 번호, showing 빠른판매
    ''' and storing 번호. Customer mode lists codes 1 to 700 with captions from config.GURARR. Setting
    ''' SelectedIndex to 0 throws if the combo ends up empty, as with no jepum2000 rows.
    ''' </summary>
    Private Sub F구분받기()
        arr구분 = New ArrayList
        Dim DA As OleDbDataAdapter
        Dim DT As DataTable
        Dim dr As DataRowView
        Dim idxR As Integer
        Dim i As Integer

        If WORK = "아이템변환" Then


            Dim CN As New OleDbConnection(config.ConnStr)
            Dim SQL As String = "SELECT * FROM jepum2000"

            DA = New OleDbDataAdapter(SQL, CN)
            DT = New DataTable
            DA.Fill(DT)

            DT.DefaultView.Sort = "번호 ASC"

            cb구분.Items.Clear()

            For idxR = 0 To DT.DefaultView.Count - 1
                dr = DT.DefaultView(idxR)

                arr구분.Add(dr("번호"))
                cb구분.Items.Add(dr("빠른판매"))

                dr = Nothing
            Next
        Else

            For i = 1 To 700
                idxR = i - 1
                arr구분.Add(i)
                cb구분.Items.Add(config.GURARR(i))
            Next

        End If

        cb구분.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Builds spUTIL.spFIELD from the saved form string FFR. The first two characters of FFR give
    ''' the column count, and when they are not a number above 0 the default layout arr(0, 0) is
    ''' used instead.
    ''' </summary>
    Private Sub F양식가져오기()
        Dim HR As String = ""

        Dim idxC, ardim, 양식코드 As Integer
        Dim arr As System.Array
        Dim 양식SIZE As Integer
        Dim FFR As String
        Dim ErrMessage As String
        If WORK = "아이템변환" Then
            양식코드 = 33
            arr = FreeFormUtil.F004_재고보고서(양식코드)
            ErrMessage = "CFG33"

            FFR = util.cfgRead(ErrMessage, arr(0, 0), "")
        Else
            양식코드 = 34
            arr = FreeFormUtil.F001_거래처등록현황(양식코드)
            ErrMessage = "CFG34"
            FFR = util.cfgRead(ErrMessage, arr(0, 0), "")
        End If

        If Val(util.SUBS(FFR, 1, 2)) = 0 Then
            FFR = arr(0, 0)
        End If

        양식SIZE = Val(util.SUBS(FFR, 1, 2))



        ' If CHK_FORM rejects the string, the method returns and the previous layout, or none at
        ' all, stays in place.
        If FreeFormUtil.CHK_FORM(양식SIZE, arr.GetUpperBound(0), FFR, "") = False Then
            Exit Sub
        End If

        If WORK = "아이템변환" Then
            FFR = FreeFormUtil.NewFreeForm(양식SIZE, FFR)

        End If


        spUTIL = New fp유틸(fp)

        ReDim spUTIL.spFIELD(양식SIZE - 1, 5)

        ' Each layout column carries an index into arr. Item mode reads 3 characters from position
        ' (idxC-1)*3+4, and customer mode reads 2 characters from (idxC-1)*4+3. Example: column 2
        ' starts at position 7 in both modes, column 3 at 10 for items and 11 for customers.
        For idxC = 1 To 양식SIZE
            If WORK = "아이템변환" Then
                ardim = util.drVAL(util.SUBS(FFR, (idxC - 1) * 3 + 4, 3), True)
            Else
                ardim = Val(util.SUBS(FFR, (idxC - 1) * 4 + 4 - 1, 2))
            End If

            ' Slots as used below: 0 comes from arr column 1. Slot 1 comes from arr column 4, and
            ' a non-blank value makes the conversion store the cell as a number. Slot 2 is a
            ' label, slot 3 the field name (arr column 2, or column 1 when that is blank), and
            ' slot 4 the arr index less one. Slot 5 comes from arr column 3 and is the maximum
            ' text length, 0 meaning no limit.
            spUTIL.spFIELD(idxC - 1, 0) = arr(ardim, 1)

            ' The first layout column always gets blank slots 1 and 2, so it is stored as a number
            ' only if its field name is 번호 or 전화번호.
            If idxC = 1 Then
                spUTIL.spFIELD(idxC - 1, 1) = ""
                spUTIL.spFIELD(idxC - 1, 2) = ""
            Else
                spUTIL.spFIELD(idxC - 1, 1) = arr(ardim, 4)
                spUTIL.spFIELD(idxC - 1, 2) = " ( 엑셀양식 )"
            End If

            spUTIL.spFIELD(idxC - 1, 3) = util.StrIF(arr(ardim, 2) = "", arr(ardim, 1), arr(ardim, 2))

            spUTIL.spFIELD(idxC - 1, 4) = ardim - 1
            spUTIL.spFIELD(idxC - 1, 5) = arr(ardim, 3)
        Next

        ' spEXTEND is emptied before fp정의 rebuilds the hidden grid, and then the new headers are
        ' mirrored onto the loaded sheet.
        ReDim spUTIL.spEXTEND(-1, -1)
        spUTIL.fp정의(False, True)

        If HR <> "" Then

        End If

        Fp외부_양식부착()
    End Sub

    ''' <summary>
    ''' Keeps fpS column widths in step with the visible sheet for the columns both grids have.
    ''' </summary>
    Private Sub Fpss2_ColumnWidthChanged(ByVal sender As Object, ByVal e As ColumnWidthChangedEventArgs) Handles Fp외부.ColumnWidthChanged
        Dim i As Integer
        For i = 0 To Fp외부.Sheets(0).ColumnCount - 1
            If fpS.ColumnCount - 1 >= i Then
                fpS.Columns.Get(i).Width = Fp외부.Sheets(0).Columns.Get(i).Width
            End If
        Next

    End Sub

    ''' <summary>
    ''' Loads one .XLS file into Fp외부 and keeps only its first sheet. It then mirrors the layout
    ''' headers, trims trailing rows, selects from the chosen start row, and flags over-long cells
    ''' in red.
    ''' </summary>
    Private Sub btopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt파일불러오기.Click
        Dim Fname As String
        Dim idxC As Integer
        Dim Msize As Integer
        Dim idxR As Integer
        Dim ErrMsg As Boolean
        Dim [OF] As New OpenFileDialog
        [OF].InitialDirectory = "C:\My Documents"
        [OF].Filter = "엑셀파일|*.XLS"
        [OF].Multiselect = False

        If [OF].ShowDialog = Windows.Forms.DialogResult.OK Then
            Fname = [OF].FileName

            Try
                ' A non-Excel file only gets a message. Exceptions while opening are shown, and
                ' the length check below still runs on whatever the sheet holds.
                If Fp외부.IsExcelFile(Fname) Then

                    Fp외부.Sheets(0).RowCount = 0
                    Fp외부.Sheets(0).DefaultStyle.CellType = util_Farpoint.TxtCell

                    Fp외부.OpenExcel(Fname, FarPoint.Excel.ExcelOpenFlags.NoFlagsSet)

                    ' Removing from the last sheet down keeps the remaining indexes valid; only
                    ' sheet 0 is ever converted.
                    For i As Integer = Fp외부.Sheets.Count - 1 To 1 Step -1
                        Fp외부.Sheets.RemoveAt(i)
                    Next

                    Fp외부_양식부착()

                    With Fp외부.Sheets(0)

                        ' Cuts the sheet at the first row whose first two cells are both blank,
                        ' keeping that blank row. With data in rows 0 to 9 and row 10 blank,
                        ' RowCount becomes 11. Rows after the first gap are dropped even if they
                        ' hold data.
                        For idxR = 0 To .RowCount - 1
                            If (.Cells(idxR, 0).Text.Trim = "" And .Cells(idxR, 1).Text.Trim = "") Then
                                .RowCount = idxR + 1
                                Exit For
                            End If
                        Next
                    End With

                    bt전체선택_Click(sender, e)

                Else

                    MsgBox("엑셀파일만 업로드가능 합니다.")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "엑셀불러오기 오류")
            End Try

            With Fp외부.Sheets(0)
                ' Compares each cell's trimmed length with spFIELD slot 5 for every layout column;
                ' a limit of 0 skips the check. Example: with limit 10, "ABCDEFGHIJK " trims to
                ' length 11 and the cell turns red. The conversion later cuts such text to the
                ' limit with drLEFT on the non-memo paths.
                For idxR = 0 To .RowCount - 1
                    For idxC = 0 To spUTIL.spFIELD.GetUpperBound(0)
                        Msize = spUTIL.spFIELD(idxC, 5)
                        If Msize > 0 Then
                            If .Cells(idxR, idxC).Text.TrimEnd.Length > Msize Then
                                ErrMsg = True
                                .Cells(idxR, idxC).ForeColor = Color.Red
                            End If
                        End If
                    Next
                Next
            End With

            If ErrMsg Then
                MsgBox("적색표시한 셀데이터 검색 바랍니다. " & vbCrLf & "기록시간초과로 업로드수정 바랍니다.", MsgBoxStyle.Critical, "불러오기 체크완료 !")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Whole-row extended selection, because the conversion tests IsSelected on column 0 of each
    ''' row.
    ''' </summary>
    Private Sub Fp외부_정의()
        With Fp외부.Sheets(0)
            .OperationMode = OperationMode.ExtendedSelect
            .SelectionUnit = Model.SelectionUnit.Row

        End With
        Fp외부.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
    End Sub

    ''' <summary>
    ''' Checks the layout headers against the allowed list TFARR and enforces the required columns
    ''' for the mode. It then validates e-mail addresses, writes each selected row with a non-blank
    ''' key cell, and finally removes the converted rows from the sheet.
    ''' </summary>
    Private Sub bt변환실시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt변환실시.Click

        If MsgBox("변환 하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim TABNAME As String
        Dim FIELDNAME As String
        Dim FIELDGUBUN As String
        Dim HANG1 As String
        Dim HANG2 As String
        Dim HANG3 As String
        Dim TFARR As String()


        ' Item mode uses the configured captions cfgFPHANG1 to 3 for the three extra fields,
        ' falling back to "추가항목n". A layout header is therefore accepted only under the caption
        ' currently configured.
        If WORK = "아이템변환" Then
            TABNAME = "jepum2000"
            FIELDNAME = "NAME"
            FIELDGUBUN = "GUBUN"
            If config.cfgFPHANG1.Trim <> "" Then
                HANG1 = config.cfgFPHANG1
            Else
                HANG1 = "추가항목1"
            End If
            If config.cfgFPHANG2.Trim <> "" Then
                HANG2 = config.cfgFPHANG2
            Else
                HANG2 = "추가항목2"
            End If
            If config.cfgFPHANG3.Trim <> "" Then
                HANG3 = config.cfgFPHANG3
            Else
                HANG3 = "추가항목3"
            End If
            TFARR = New String() { _
                   "BUN", _
                   "CODE", _
                   "GUBUN", _
                   "NAME", _
                   "NAMECODE", _
                   "OLD", _
                   HANG1, _
                   HANG2, _
                   "CODE2", _
                   "NAME2", _
                   "NOTE", _
                   HANG3, _
                   "SU1", _
                   "PODATE", _
                   "NAP", _
                   "NIP", _
                   "MDATE", _
                   "MEMBER", _
                   "SURYANG", _
                   "SUDANG", _
                   "IOJAE", _
                   "JUCHA", _
                   "JJUCHA", _
                   "JESIK", _
                   "JESIKDATE", _
                   "NAPMODE", _
                   "NIPMODE", _
                   "BALTERM", _
                   "BALHOLDDATE", _
                   "YULNIP", _
                   "NAPNAME1", _
                   "NAPNAME2", _
                   "NAPNAME3", _
                   "NIPNAME1", _
                   "NIPNAME2", _
                   "NIPNAME3", _
                   "JDATE", _
                   "JSGO", _
                   "STYLE", _
                   "KIND", _
                   "ENTNAME", _
                   "UPJANG", _
                   "TAXCHECK", _
                   "OUTJAEGO", _
                   "PICTURE", _
                   "SMS", _
                   "YUTONG", _
                   "STUID", _
                   "bigo", _
                   "BOMCODE", _
                   "거래처관리번호"}

        Else
            TABNAME = "거래처2000"
            FIELDNAME = "거래처명"
            FIELDGUBUN = "구분코드"
            TFARR = New String() { _
                            "거래처코드", _
                            "거래처명", _
                            "구분코드", _
                            "사업자번호", _
                            "추가항목1", _
                            "추가항목2", _
                            "대표자명", _
                            "업태명", _
                            "종목명", _
                            "대표전화", _
                            "대표팩스", _
                            "주소", _
                            "도로명주소", _
                            "우편번호", _
                            "담당자명", _
                            "담당자전화", _
                            "담당자핸드폰", _
                            "추가항목3", _
                            "매출거래여부", _
                            "매입거래여부", _
                            "입금은행코드", _
                            "입금은행계좌번호", _
                            "입금예금주", _
                            "송금은행코드", _
                            "송금은행계좌번호", _
                            "송금예금주", _
                            "선입금잔액", _
                            "미수잔액", _
                            "미지급잔액", _
                            "특약사항", _
                            "부가정보", _
                            "거래마감일자", _
                            "거래처관리번호", _
                            "OBJECT_GUID", _
                            "이메일", _
                            "기본주소", _
                            "주민번호", _
                            "상호", _
                            "전화", _
                            "연락처1", _
                            "비고", _
                            "홈페이지", _
                            "메모"}
        End If

        '체크필드
        '코드,거래처명

        Dim 선두줄 As Boolean
        Dim 메모선택 As Boolean
        Dim 메모선택2 As Boolean
        Dim 거래처관리번호선택 As Boolean
        Dim cfgFPHANG1선택 As Boolean
        Dim cfgFPHANG2선택 As Boolean
        Dim cfgFPHANG3선택 As Boolean
        Dim 거래처관리번호체크 As Boolean
        Dim OBJECT_GUID체크 As Boolean
        Dim Ci As Integer

        ' Every layout header must be in TFARR, and the first unknown one aborts before anything
        ' is written. The flags record which special columns exist. 메모선택 is set by 거래처관리번호, 부가정보,
        ' OBJECT_GUID or a header literally named 추가항목1 to 3, and it routes rows through the
        ' per-record insert and update path.
        For Ci = 0 To fpS.ColumnCount - 1
            If util.StrASCAN(TFARR, fpS.ColumnHeader.Cells(0, Ci).Text) = -1 Then
                MsgBox("엑셀양식에 존재하지 않는 " & fpS.ColumnHeader.Cells(0, Ci).Text & " 필드는 변환되지않습니다.")
                Exit Sub
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = FIELDNAME Then
                선두줄 = True
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = "거래처관리번호" Or fpS.ColumnHeader.Cells(0, Ci).Text = "부가정보" Or fpS.ColumnHeader.Cells(0, Ci).Text = "OBJECT_GUID" Then
                메모선택 = True
                메모선택2 = True
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = "거래처관리번호" Then
                메모선택 = True
                거래처관리번호선택 = True
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = "추가항목1" Then
                메모선택 = True
                cfgFPHANG1선택 = True
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = "추가항목2" Then
                메모선택 = True
                cfgFPHANG2선택 = True
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = "추가항목3" Then
                메모선택 = True
                cfgFPHANG3선택 = True
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = "거래처관리번호" Then
                거래처관리번호체크 = True
            End If
            If fpS.ColumnHeader.Cells(0, Ci).Text = "OBJECT_GUID" Then
                OBJECT_GUID체크 = True
            End If


        Next Ci


        ' New-record mode requires the name column. Overwrite mode requires 거래처관리번호 instead; that
        ' header also sets 메모선택, but overwrite rows take the overwrite branch when fields are
        ' written below.
        If rd코드동일거래처덮어쓰기.Checked = False And 선두줄 = False Then
            MsgBox(FIELDNAME & "은 필수필드 입니다.")

            Exit Sub
        End If


        If rd코드동일거래처덮어쓰기.Checked = True And 거래처관리번호체크 = False Then

            MsgBox("코드동일 수정시 '거래처관리번호' 이 필수로 지정되어야 합니다.")

            Exit Sub
        End If

        If rd코드동일거래처덮어쓰기.Checked = False Then
            If 거래처관리번호체크 AndAlso MsgBox("거래처관리번호 필드가 지정되어 있습니다. 계속 하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If rd코드동일거래처덮어쓰기.Checked Then


            ' From here FIELDNAME only names the key column whose cell must be non-blank. In
            ' overwrite mode that is the 동일아이템코드 column, found through spUTIL.pos.
            FIELDNAME = "동일아이템코드"

        End If

        Me.Cursor = Cursors.WaitCursor

        ' The work log is written on its own connection, which is closed before a fresh one is
        ' opened. CMD on the second connection is reused by F신규처리 for every insert.
        Dim CONN As New OleDbConnection(config.ConnStr)

        CONN.Open()
        Call MainUt.F작업로그기록(CONN, Me.Text, "거래처변환", False, "", 0, "")


        CONN.Close()
        CONN = New OleDbConnection(config.ConnStr)

        CONN.Open()
        Try
        Dim CMD As OleDbCommand = CONN.CreateCommand

        Dim DA As OleDbDataAdapter
        Dim CB As OleDbCommandBuilder
        Dim DT As DataTable
        Dim DV As DataView
        Dim DR As DataRow
        ' Whole-table load for overwrite mode and for add layouts without memo columns; sorting DV
        ' on code lets DV.Find locate a record by its code. On the memo-only add path DA, DT and
        ' DV stay unset until reassigned further down.
        If rd코드동일거래처덮어쓰기.Checked = True Or 메모선택 = False Then

            DA = New OleDbDataAdapter("SELECT * FROM " & TABNAME, CONN)


            CB = New OleDbCommandBuilder(DA)
            DT = New DataTable

            DA.Fill(DT)

            DV = New DataView(DT)
            DV.RowStateFilter = DataViewRowState.CurrentRows
            DV.Sort = "code"

        End If

        Dim SELBUN As New ArrayList

        Dim ITEM As New ITEM_CODE4
        Dim DVIDX As Integer
        Dim DR1 As DataRow


        Dim EMAILCHECK As Boolean

        Dim bun As Integer
        Dim cnt As Integer
        Dim idxR As Integer
        Dim idxC As Integer
        Dim LL As Integer
        Dim FFF As String

        'idxC 메일오류체크
        With Fp외부.Sheets(0)
            ' E-mail pass before any record is written, run only for "거래처변환" with the box checked
            ' and an 이메일 column present. Spaces are stripped from each cell in place. The first
            ' non-blank address rejected by util.EmailAddressCheck is reported with its 1-based
            ' row number and ends the conversion.
            For idxR = 0 To .RowCount - 1
                If .IsSelected(idxR, 0) Then
                    If .Cells(idxR, spUTIL.pos(FIELDNAME, True, True)).Text.Trim <> "" Then
                        If ck메일오류체크.Checked And WORK = "거래처변환" Then
                            If spUTIL.pos("이메일", False, True) > -1 Then
                                If EMAILCHECK = False Then
                                    .Cells(idxR, spUTIL.pos("이메일", True, True)).CellType = util_Farpoint.TxtCell
                                    .Cells(idxR, spUTIL.pos("이메일", True, True)).Text = util.STRT(.Cells(idxR, spUTIL.pos("이메일", True, True)).Text, " ", "")
                                    Dim EMAILSTR As String
                                    EMAILSTR = .Cells(idxR, spUTIL.pos("이메일", True, True)).Text
                                    If EMAILSTR.Trim.Length > 0 Then
                                        If Not util.EmailAddressCheck(EMAILSTR, False) Then
                                            util.SIGN("이메일주소 오류 확인요망 : " & idxR + 1, -1, EMAILSTR, True, False, True)
                                            EMAILCHECK = True
                                            Exit Sub
                                        End If
                                    End If

                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End With

        With Fp외부.Sheets(0)
            ' Main pass: a row counts only if it is selected and its key cell is non-blank.
            For idxR = 0 To .RowCount - 1
                If .IsSelected(idxR, 0) Then
                    If .Cells(idxR, spUTIL.pos(FIELDNAME, True, True)).Text.Trim <> "" Then
                        cnt = cnt + 1
                        ' Overwrite: the CODE cell is read as a number and looked up in the
                        ' code-sorted view. A code that is not found deselects the row, undoes its
                        ' count and skips it, so the row is neither written nor removed from the
                        ' sheet.
                        If rd코드동일거래처덮어쓰기.Checked Then
                            bun = util.drVAL(.Cells(idxR, spUTIL.pos("CODE", True, True)).Text, True)
                            DVIDX = DV.Find(bun)
                            If DVIDX = -1 Then
                                cnt = cnt - 1
                                .RemoveSelection(idxR, 0, 1, .ColumnCount)
                                Continue For

                            Else
                                SELBUN.Add(bun)
                            End If
                        ElseIf 메모선택 Then
                            ' F신규처리 inserts a skeleton record and returns its identity. The field
                            ' updates below fetch the record by 빈행식별코드 = bun, and the follow-up
                            ' pass matches SELBUN against the code column.
                            bun = F신규처리(CONN, CMD)
                            SELBUN.Add(bun)
                        Else
                            ' Plain add path: the new row defaults string columns to "" and all
                            ' others to 0, sets WDATE to the current time via DTOC4, and skips
                            ' 빈행식별코드. The group code comes from cb구분, and ENTNAME gets the server
                            ' clock as yyyyMMddHHmmss unless an ENTNAME layout column overwrites
                            ' it.
                            DR = DT.NewRow


                            For idxC = 0 To DT.Columns.Count - 1
                                If DT.Columns(idxC).ColumnName.ToUpper = "빈행식별코드" Then
                                    Continue For
                                ElseIf DT.Columns(idxC).ColumnName.ToUpper = "WDATE" Then
                                    DR(idxC) = util.DTOC4(Now, False)
                                ElseIf DT.Columns(idxC).DataType.ToString.ToUpper = "SYSTEM.STRING" Then
                                    DR(idxC) = ""
                                Else
                                    DR(idxC) = 0
                                End If

                            Next


                            DR(FIELDGUBUN) = arr구분(cb구분.SelectedIndex)
                            DR("ENTNAME") = Format(config.x서버시계, "yyyyMMddHHmmss")

                        End If


                        ' A fresh ITEM_CODE4 is made for each row. On the add path JDATE, KIND and
                        ' ENTNAME all write ITEM.Encoding from this one object, so each later
                        ' write also carries the flags set by earlier columns in layout order.
                        ITEM = New ITEM_CODE4

                        For idxC = 0 To spUTIL.spFIELD.GetUpperBound(0)
                            LL = spUTIL.spFIELD(idxC, 5)
                            ' Item mode strips carriage returns from the field name and maps
                            ' display names to table columns, for example "기계화" to 바코드 and "규격" to
                            ' "규격(평량)1". Customer mode maps names such as 거래처명 to 이름 and 거래처코드 to
                            ' 빈행식별코드.
                            If WORK = "아이템변환" Then
                                FFF = util.STRT(spUTIL.spFIELD(idxC, 3), vbCr, "")
                                If FFF = "멀티 또는 드랍박스" Or FFF = "수동드랍박스" Or FFF = "팝업으로 콤보박스 효과" Then
                                    FFF = "아이템속성1"
                                ElseIf FFF = "기계화" Then
                                    FFF = "바코드"
                                ElseIf FFF = "송금은행명" Then
                                    FFF = "송금은행계좌번호"
                                ElseIf FFF = "출고처(발전처)" Or FFF = "출고처" Then
                                    FFF = "출고처(발전처)1"
                                ElseIf FFF = "규격(평량)" Or FFF = "규격" Then
                                    FFF = "규격(평량)1"
                                ElseIf FFF = "색상(대분류)" Then
                                    FFF = "색상(대분류)1"
                                End If
                            Else
                                FFF = spUTIL.spFIELD(idxC, 3)
                                Select Case FFF
                                    Case "거래처코드"
                                        FFF = "빈행식별코드"
                                    Case "거래처명"
                                        FFF = "이름"
                                    Case "기본주소"
                                        FFF = "주소"
                                    Case "주민번호"
                                        FFF = "사업자번호"
                                    Case "전화"
                                        FFF = "전화번호"
                                    Case "비고"
                                        FFF = "부가정보"
                                End Select

                            End If


                            ' "부가정보(값당)" is never written directly. Fields listed in
                            ' config.a확장단가JW are folded into that column by MainUt.swap출고JS가
                            ' instead.
                            If FFF <> "부가정보(값당)" Then
                                If 메모선택 AndAlso Not rd코드동일거래처덮어쓰기.Checked Then

                                    ' For every layout column the record is fetched again by
                                    ' 빈행식별코드 = bun, one field is set, and the record is written
                                    ' back at once. Each cell therefore costs a query and an
                                    ' update, and Rows(0) requires that record to exist.
                                    DA = New OleDbDataAdapter("SELECT * FROM " & TABNAME & " WHERE 빈행식별코드 = " & bun, CONN)

                                    CB = New OleDbCommandBuilder(DA)
                                    DT = New DataTable

                                    DA.Fill(DT)


                                    ' Numeric rule used on every path: a non-blank slot 1, or the
                                    ' field names 번호 and 전화번호, store drVAL of the cell. Everything
                                    ' else stores the text with trailing spaces removed.
                                    If spUTIL.spFIELD(idxC, 1).Trim <> "" Or FFF = "번호" Or FFF = "전화번호" Then

                                        DT.Rows(0)(FFF) = util.drVAL(.Cells(idxR, idxC).Text, True)

                                    ElseIf Array.IndexOf(config.a확장단가JW, FFF) > -1 Then
                                        DT.Rows(0)("부가정보(값당)") = MainUt.swap출고JS가(util.NullToStr(DT.Rows(0)("부가정보(값당)")), FFF, .Cells(idxR, idxC).Text.TrimEnd)

                                    Else
                                        DT.Rows(0)(FFF) = .Cells(idxR, idxC).Text.TrimEnd
                                    End If

                                    DA.Update(DT)

                                ElseIf rd코드동일거래처덮어쓰기.Checked Then
                                    ' Overwrite through the code-sorted view. STYLE, KIND and
                                    ' ENTNAME are first decoded from the stored value, so only the
                                    ' one flag changes.
                                    If DVIDX > -1 Then
                                        If spUTIL.spFIELD(idxC, 1).Trim <> "" Or FFF = "번호" Or FFF = "전화번호" Then

                                            DV(DVIDX)(FFF) = util.drVAL(.Cells(idxR, idxC).Text, True)

                                        ElseIf Array.IndexOf(config.a확장단가JW, FFF) > -1 Then
                                            DV(DVIDX)("부가정보(값당)") = MainUt.swap출고JS가(util.NullToStr(DV(DVIDX)("부가정보(값당)")), FFF, .Cells(idxR, idxC).Text.TrimEnd)

                                        ElseIf FFF = "입수" Then

                                            ' A value below 1 falls back to the selected group
                                            ' value arr구분(cb구분.SelectedIndex).
                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) < 1 Then
                                                DV(DVIDX)(FFF) = arr구분(cb구분.SelectedIndex)
                                            Else
                                                DV(DVIDX)(FFF) = util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True)
                                            End If

                                        ElseIf FFF = "JDATE" Then

                                            ' The sense is inverted here: a cell of 0 sets is포인트
                                            ' True and anything else sets it False. KIND works the
                                            ' other way round, where nonzero sets isLOT True, and
                                            ' ENTNAME again treats 0 as is샵연동 True.
                                            ITEM.Decoding(util.NullToStr(DV(DVIDX)("STYLE")))
                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) = 0 Then
                                                ITEM.is포인트 = True
                                            Else
                                                ITEM.is포인트 = False
                                            End If
                                            DV(DVIDX)("STYLE") = ITEM.Encoding

                                        ElseIf FFF = "KIND" Then

                                            ITEM.Decoding(util.NullToStr(DV(DVIDX)("KIND")))
                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) = 0 Then
                                                ITEM.isLOT = False
                                            Else
                                                ITEM.isLOT = True
                                            End If
                                            DV(DVIDX)("KIND") = ITEM.Encoding

                                        ElseIf FFF = "ENTNAME" Then

                                            ITEM.Decoding(util.NullToStr(DV(DVIDX)("ENTNAME")))
                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) = 0 Then
                                                ITEM.is샵연동 = True
                                            Else
                                                ITEM.is샵연동 = False
                                            End If
                                            DV(DVIDX)("ENTNAME") = ITEM.Encoding

                                        ElseIf LL > 0 Then
                                            ' LL from slot 5 cuts the text with drLEFT; 0 keeps
                                            ' the full trimmed text.
                                            DV(DVIDX)(FFF) = util.drLEFT(.Cells(idxR, idxC).Text.TrimEnd, LL)
                                        Else
                                            DV(DVIDX)(FFF) = .Cells(idxR, idxC).Text.TrimEnd
                                        End If
                                    End If
                                Else

                                    ' Same numeric rule as the other paths, written into the new
                                    ' row DR.
                                    If spUTIL.spFIELD(idxC, 1).Trim <> "" Or FFF = "번호" Or FFF = "전화번호" Then

                                        DR(FFF) = util.drVAL(.Cells(idxR, idxC).Text, True)

                                    Else

                                        If Array.IndexOf(config.a확장단가JW, FFF) > -1 Then
                                            DR("부가정보(값당)") = MainUt.swap출고JS가(util.NullToStr(DR("부가정보(값당)")), FFF, .Cells(idxR, idxC).Text.TrimEnd)

                                        ElseIf FFF = "입수" Then

                                            ' 입수 and 수당 values below 1 take the selected group
                                            ' value instead of the cell value.
                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) < 1 Then
                                                DR(FFF) = arr구분(cb구분.SelectedIndex)
                                            Else
                                                DR(FFF) = util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True)
                                            End If
                                        ElseIf FFF = "수당" Then

                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) < 1 Then
                                                DR(FFF) = arr구분(cb구분.SelectedIndex)
                                            Else
                                                DR(FFF) = util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True)
                                            End If

                                        ElseIf FFF = "JDATE" Then

                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) = 0 Then
                                                ITEM.is포인트 = True
                                            Else
                                                ITEM.is포인트 = False
                                            End If
                                            DR("STYLE") = ITEM.Encoding

                                        ElseIf FFF = "KIND" Then

                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) = 0 Then
                                                ITEM.isLOT = False
                                            Else
                                                ITEM.isLOT = True

                                            End If
                                            DR("KIND") = ITEM.Encoding

                                        ElseIf FFF = "ENTNAME" Then

                                            If util.drVAL(.Cells(idxR, idxC).Text.TrimEnd, True) = 0 Then
                                                ITEM.is샵연동 = True
                                            Else
                                                ITEM.is샵연동 = False
                                            End If
                                            DR("ENTNAME") = ITEM.Encoding


                                        Else
                                            If LL > 0 Then
                                                DR(FFF) = util.drLEFT(.Cells(idxR, idxC).Text.TrimEnd, LL)
                                            Else
                                                DR(FFF) = .Cells(idxR, idxC).Text.TrimEnd
                                            End If
                                        End If
                                    End If
                                    ' Customer rows on this path get GORAE 6 unless the layout has
                                    ' an OBJECT_GUID column.
                                    If WORK = "거래처변환" Then
                                        If OBJECT_GUID체크 = False Then
                                            DR("GORAE") = 6
                                        End If
                                    End If

                                End If
                            End If
                        Next idxC


                        ' Overwrite rows were already changed in DT through DV and memo rows written
                        ' field by field; only plain add rows are appended to DT for the single bulk update.
                        If rd코드동일거래처덮어쓰기.Checked Then
                            Continue For
                        End If
                        If 메모선택 Then
                            Continue For
                        End If
                        DT.Rows.Add(DR)


                    End If
                End If


            Next idxR


        End With

        ' With nothing counted only a message is shown. Execution still reaches the close and the
        ' completion message at the end, which then reports 0.
        If cnt = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("업로드할 화면행이 존재하지않습니다.")
        Else

            If rd코드동일거래처덮어쓰기.Checked = True Or 메모선택 = False Then
                Try
                    ' Bulk commit through the command builder. On failure the connection is closed
                    ' and the sheet rows are kept, so the same selection can be tried again.
                    DA.Update(DT)
                Catch ex As Exception

                    MsgBox(ex.Message & vbCrLf & "아이템 변환에 실패하였습니다.")
                    Exit Sub
                End Try
            Else
                DA = New OleDbDataAdapter("SELECT * FROM " & TABNAME, CONN)

                CB = New OleDbCommandBuilder(DA)
                DT = New DataTable

                DA.Fill(DT)


                DV = New DataView(DT)
                DV.RowStateFilter = DataViewRowState.CurrentRows
                DV.Sort = "거래처관리번호"

            End If

            Dim RW As New ArrayList

            With Fp외부.Sheets(0)

                ' Rows are collected from the bottom up, so removing them in list order never
                ' shifts a row still waiting to be removed. Example: rows 2 and 5 give RW = {5,
                ' 2}, and deleting 5 first leaves row 2 in place. Rows deselected for unknown
                ' codes stay on the sheet.
                For idxR = .RowCount - 1 To 0 Step -1
                    If .IsSelected(idxR, 0) Then
                        If .Cells(idxR, spUTIL.pos(FIELDNAME, True, True)).Text.Trim <> "" Then

                            RW.Add(idxR)
                        End If
                    End If
                Next

                For idxC = 0 To RW.Count - 1

                    .RemoveRows(RW(idxC), 1)
                Next
                .ClearSelection()

            End With
        End If

        ' Follow-up for records written on the memo path: their memo-type values are copied into
        ' the yearly table TABID and, in item mode, into the branch table TABID2 for the chosen
        ' branch.
        If 메모선택 And SELBUN.Count > 0 Then

            Dim NAMECODE As Integer
            Dim TABID As String
            Dim FLD As String
            Dim TABID2 As String
            Dim FLD2 As String
            Dim SQL As String
            Dim idxK As Integer


            Dim DT1 As DataTable
            Dim DA1 As OleDbDataAdapter
            Dim CB1 As OleDbCommandBuilder
            Dim DV1 As DataView
            Dim DT2 As DataTable
            Dim DA2 As OleDbDataAdapter
            Dim CB2 As OleDbCommandBuilder
            Dim DV2 As DataView


            ' Reloads the main table, now holding the new values, sorted by code so each row can
            ' be matched against SELBUN.
            DA = New OleDbDataAdapter("SELECT * FROM " & TABNAME, CONN)
            CB = New OleDbCommandBuilder(DA)
            DT = New DataTable

            DA.Fill(DT)
            DV = New DataView(DT)
            DV.RowStateFilter = DataViewRowState.CurrentRows
            DV.Sort = "code"


            If WORK = "아이템변환" Then
                FLD = "항목"
                ' Table names are a prefix plus util.cYY of the x가상시계 year, so the rows go to that
                ' year's table. The item yearly table is keyed on 항목 and the customer one on 비고.
                TABID = "BU" & util.cYY(config.x가상시계.Year)
                FLD2 = "항목"
                TABID2 = "BC" & util.cYY(config.x가상시계.Year)
            Else
                FLD = "비고"
                TABID = "BC" & util.cYY(config.x가상시계.Year)

            End If

            DA1 = New OleDbDataAdapter("SELECT * FROM " & TABID, CONN)
            CB1 = New OleDbCommandBuilder(DA1)

            DT1 = New DataTable

            DA1.Fill(DT1)
            DV1 = New DataView(DT1)
            DV1.RowStateFilter = DataViewRowState.CurrentRows

            DV1.Sort = FLD


            If WORK = "아이템변환" Then
                ' With no branch chosen, DT2 is empty and DA2 stays unset. Combo index i maps to
                ' OUTARR2(i + 1). A failed branch query is only reported with its SQL, and the
                ' pass continues with an empty table.
                If cb지점.SelectedIndex = -1 Then
                    DT2 = New DataTable
                Else

                    SQL = "SELECT * FROM " & TABID2 & " WHERE 항목데이터 = " & config.OUTARR2(cb지점.SelectedIndex + 1)
                    DA2 = New OleDbDataAdapter(SQL, CONN)
                    CB2 = New OleDbCommandBuilder(DA2)

                    DT2 = New DataTable
                    Try
                        DA2.Fill(DT2)
                    Catch ex As Exception
                        MsgBox(ex.Message & vbCrLf & SQL)

                    End Try

                    DV2 = New DataView(DT2)
                    DV2.RowStateFilter = DataViewRowState.CurrentRows

                    DV2.Sort = FLD2
                End If
            End If


            ' Walks the whole main table and acts only on codes found in SELBUN. IndexOf is a
            ' linear scan, so the cost grows with table size times the number of converted rows.
            For idxC = 0 To DV.Count - 1


                NAMECODE = DV(idxC)("code")

                If SELBUN.IndexOf(NAMECODE) > -1 Then
                    DVIDX = DV1.Find(NAMECODE)

                    ' Missing yearly row: it is created with the code as key and every column
                    ' after the first set to 0, then found again so DVIDX points at it.
                    If DVIDX = -1 Then
                        DR1 = DT1.NewRow
                        DR1(FLD) = NAMECODE

                        For idxK = 1 To DT1.Columns.Count - 1
                            DR1(idxK) = 0
                        Next

                        DT1.Rows.Add(DR1)
                        DVIDX = DV1.Find(NAMECODE)
                    End If
                    With DV1(DVIDX)

                        ' Item mode copies 부가정보 and 유효날짜 only when 거래처관리번호, 부가정보 or OBJECT_GUID
                        ' was in the layout, and copies 추가항목3 only for that header. Customer mode
                        ' always copies 추가항목1 and 추가항목2.
                        If WORK = "아이템변환" Then
                            If 메모선택2 Then
                                .Item("부가정보") = DV(idxC)("부가정보")
                                .Item("유효날짜") = DV(idxC)("유효날짜")
                            End If
                            If cfgFPHANG3선택 Then
                                .Item("추가항목3") = DV(idxC)("추가항목3")
                            End If
                        Else

                            .Item("추가항목1") = DV(idxC)("추가항목1")
                            .Item("추가항목2") = DV(idxC)("추가항목2")

                        End If
                    End With

                    ' A branch row is written only when 거래처관리번호, 추가항목1 or 추가항목2 was in the layout.
                    ' A new one is keyed on the code, with 본사지점 1, the selected branch code, and
                    ' rate and tax fields set to 0.
                    If WORK = "아이템변환" AndAlso cb지점.SelectedIndex > -1 AndAlso (거래처관리번호선택 Or cfgFPHANG2선택 Or cfgFPHANG1선택) Then
                        DVIDX = DV2.Find(NAMECODE)
                        If DVIDX = -1 Then
                            DR1 = DT2.NewRow
                            DR1(FLD2) = NAMECODE

                            DR1("본사지점") = 1
                            DR1("지점코드") = config.OUTARR2(cb지점.SelectedIndex + 1)
                            DR1("거래처요율") = 0
                            DR1("단가정보") = 0
                            DR1("단가세금계산") = 0
                            DR1("과세") = 0
                            DR1("면세") = 0

                            DT2.Rows.Add(DR1)
                            DVIDX = DV2.Find(NAMECODE)
                        End If
                        If 거래처관리번호선택 Then
                            DV2(DVIDX)("거래처관리번호") = DV(idxC)("거래처관리번호")
                        End If
                        If cfgFPHANG1선택 Then
                            DV2(DVIDX)("추가항목1") = DV(idxC)("추가항목1")
                        End If
                        If cfgFPHANG2선택 Then
                            DV2(DVIDX)("추가항목2") = DV(idxC)("추가항목2")
                        End If
                    End If

                End If

            Next idxC


            ' Both tables are committed together, and the same condition as the branch block
            ' guards DA2, which is unset otherwise. On failure the connection is closed and the
            ' method returns without the completion message.
            Try
                DA1.Update(DT1)

                If WORK = "아이템변환" AndAlso cb지점.SelectedIndex > -1 AndAlso (거래처관리번호선택 Or cfgFPHANG2선택 Or cfgFPHANG1선택) Then
                    DA2.Update(DT2)
                End If


            Catch ex As Exception
                CONN.Close()
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try

        End If

        CONN.Close()
        ' cnt is the number of rows written, after rows with unknown overwrite codes were
        ' subtracted.
        MsgBox(cnt & "건 " & WORK & " 완료 !")
        Finally
            CONN.Close()
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Selects rows from the start-row combo's index (0 or 1) to the end, across all columns; it is
    ''' also called after every file load.
    ''' </summary>
    Private Sub bt전체선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체선택.Click
        With Fp외부.Sheets(0)

            .AddSelection(cb시작행.SelectedIndex, 0, .RowCount - cb시작행.SelectedIndex, .ColumnCount)
        End With
    End Sub

    ''' <summary>
    ''' With start row 2 chosen, sheet row 0 is deselected. Switching back to 1 does not reselect
    ''' it.
    ''' </summary>
    Private Sub cb시작행_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb시작행.SelectedIndexChanged
        If cb시작행.SelectedIndex = 1 Then
            With Fp외부.Sheets(0)
                .RemoveSelection(0, 0, 1, .ColumnCount)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs on every mouse-up over the sheet, so a click selection that takes in row 0 is undone
    ''' while start row 2 is chosen.
    ''' </summary>
    Private Sub fpS_ItemDoubleClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Fp외부.MouseUp
        cb시작행_SelectedIndexChanged(sender, e)
    End Sub

    Public Function F신규처리(ByVal conn As OleDb.OleDbConnection, ByVal cmd As OleDbCommand) As Integer
        Dim BUN As Integer
        Dim strno As Integer
        strno = arr구분(cb구분.SelectedIndex)
        If WORK = "아이템변환" Then
            cmd.CommandText = "INSERT INTO JEPUM2000 ( 번호, 수당, GORAE, WDATE ) VALUES (  " & strno & _
                ", " & 0 & _
                ", " & 0 & _
                ", '" & util.DTOC4(Now, False) & "' )"

            cmd.ExecuteNonQuery()
        Else
            Try
                cmd.CommandText = "INSERT INTO 거래처2000 ( 구분코드, WDATE ) " & _
                    "VALUES ( " & strno & ",'" & util.DTOC4(Now, False) & "' )"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                Throw
            End Try
        End If


        cmd.CommandText = "Select  @@Identity"

        BUN = cmd.ExecuteScalar
        F신규처리 = BUN
    End Function

    ''' <summary>
    ''' Opens the help page returned by UtilWebService.url_Help in a modeless QNAhelp window; bt도움말2
    ''' does the same with another page number.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim QNAhelp As New QNAhelp
        QNAhelp.url = UtilWebService.url_Help(2189)
        QNAhelp.Show()
    End Sub
    Private Sub bt도움말2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말2.Click
        Dim QNAhelp As New QNAhelp
        QNAhelp.url = UtilWebService.url_Help(2199)
        QNAhelp.Show()
    End Sub

    ''' <summary>
    ''' The designer enables this timer at 200 ms. The first tick turns it off and focuses the form,
    ''' so it fires only once after the form opens.
    ''' </summary>
    Private Sub tmFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        tmFocus.Enabled = False
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Shared by both radio buttons; the branch combo is enabled only while 지점 is checked.
    ''' </summary>
    Private Sub rd본사_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd본사.CheckedChanged, rd지점.CheckedChanged
        cb지점.Enabled = rd지점.Checked
    End Sub

End Class
