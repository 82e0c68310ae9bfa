Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Period start as a string built from dt1 by DTOC; passed to DemoCheck and, via YEAR4, used in
    ''' the print subtitle.
    ''' </summary>
    Dim v시작 As String
    Dim v마감 As String
    ''' <summary>
    ''' DemoCheck sets v자리 and v자릿수 to the years of the two dates; F거래처 reads the year table of
    ''' each year between them.
    ''' </summary>
    Dim v자리 As Integer
    Dim v자릿수 As Integer
    ''' <summary>
    ''' Row filter for the ledger query; it is rebuilt on every print click, so a filter from an
    ''' earlier customer never carries over.
    ''' </summary>
    Dim vSql As String
    ''' <summary>
    ''' Two-dimensional field table: row 0 column 0 serves both as the config key and as the
    ''' fallback layout string, and rows from 1 on describe fields whose columns 1, 2 and 4 are
    ''' copied into spFIELD.
    ''' </summary>
    Dim arrFIELD As System.Array
    ''' <summary>
    ''' Replaced by a new print form on every click; each one is registered in al독립폼.
    ''' </summary>
    Dim F As frmPRINT


    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click

        Dim this_Start As Integer
        Dim this_End As Integer
        Dim this_Count As Integer
        Dim this_Data As String

        v시작 = DTOC(dt1.Value, False, 0)
        v마감 = DTOC(dt2.Value, False, 0)
        ' A False result exits before any print form is created or the cursor changes.
        If DemoCheck(v시작, v마감, v자리, v자릿수, True) = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' Registered as an object pair with an empty string, and given this form's caption as its
        ' default text and title.
        F = New frmPRINT : al독립폼.Add(New Object() {F, ""}) : F.Text = Me.Text : F.Title = F.Text

        ' The invoice list builds its own fixed column set further down, so it skips the
        ' configurable layout.
        If Not rd인보이스.Checked Then
            arrFIELD = F047_부가세원장()
            this_Data = cfgRead(xCFG, arrFIELD(0, 0), "")
            ' If the stored layout does not start with a nonzero two-character count, arrFIELD(0,
            ' 0) itself is used as the layout.
            If Val(SUBS(this_Data, 1, 2)) = 0 Then this_Data = arrFIELD(0, 0)

            ' These defaults hold unless a branch below overrides them; both 동시출력 layouts and the
            ' 전표입력분 and 강제발행분 layouts do.
            F.c환경폭디폴트 = xCFG_SP_00
            F.c환경폰트디폴트 = xCFG_SP_01
            If cfgRead(xCFG_SP_02, "", "") <> "" Then
                F.Text = TRIM(cfgRead(xCFG_SP_02, "", ""))
            Else
                F.Text = STRT(Me.Text, xCFG_SP_02_L, "")
            End If
            F.Title = F.Text
            this_End = Val(SUBS(this_Data, 1, 2))    ' 필드 남은 수
            ' CHK_FORM checks the count against the last row index of arrFIELD; on False the click
            ' ends with the form already registered.
            If CHK_FORM(this_End, arrFIELD.GetUpperBound(0), this_Data, "") = False Then Me.Cursor = Cursors.Default : Exit Sub

            ' One row per chosen field, with five slots indexed 0 to 4.
            ReDim F.spFIELD(this_End - 1, 4)
            ' F.spFIELD(각줄, -1) = "" : 데이타, :정렬, :SPREAD OR RPT 상속변수, :2차 분류,숨기기,빈줄,빈줄
            For this_Count = 1 To this_End
                ' Entry n is read two characters wide at offset 4n-1, so entries sit four
                ' characters apart at 3, 7, 11 and so on; the count occupies the first two.
                this_Start = Val(SUBS(this_Data, 4 * this_Count - 1, 2))
                F.spFIELD(this_Count - 1, 0) = arrFIELD(this_Start, 1)
                F.spFIELD(this_Count - 1, 1) = arrFIELD(this_Start, 2)
                F.spFIELD(this_Count - 1, 2) = arrFIELD(this_Start, 4)
                ' Slot 3 takes the same arrFIELD column as slot 1.
                F.spFIELD(this_Count - 1, 3) = arrFIELD(this_Start, 2)
                ' Zero-based position in the field list, because row 0 of arrFIELD is the header;
                ' for example, arrFIELD row 5 stores 4.
                F.spFIELD(this_Count - 1, 4) = this_Start - 1

            Next

            ' Called after spFIELD is filled and before fp정의 builds the grid.
            F.F항목변경값불러오기(xCFG_SP_03, 0)

            ' 37 rows: row k holds the config value xCFG_SP_(k+4), from xCFG_SP_04 to xCFG_SP_40,
            ' and column 1 always starts empty.
            F.spEXTEND = New String(36, 1) {}
            F.spEXTEND(0, 0) = xCFG_SP_04 : F.spEXTEND(0, 1) = ""
            F.spEXTEND(1, 0) = xCFG_SP_05 : F.spEXTEND(1, 1) = ""
            F.spEXTEND(2, 0) = xCFG_SP_06 : F.spEXTEND(2, 1) = ""
            F.spEXTEND(3, 0) = xCFG_SP_07 : F.spEXTEND(3, 1) = ""
            F.spEXTEND(4, 0) = xCFG_SP_08 : F.spEXTEND(4, 1) = ""
            F.spEXTEND(5, 0) = xCFG_SP_09 : F.spEXTEND(5, 1) = ""
            F.spEXTEND(6, 0) = xCFG_SP_10 : F.spEXTEND(6, 1) = ""
            F.spEXTEND(7, 0) = xCFG_SP_11 : F.spEXTEND(7, 1) = ""
            F.spEXTEND(8, 0) = xCFG_SP_12 : F.spEXTEND(8, 1) = ""
            F.spEXTEND(9, 0) = xCFG_SP_13 : F.spEXTEND(9, 1) = ""
            F.spEXTEND(10, 0) = xCFG_SP_14 : F.spEXTEND(10, 1) = ""
            F.spEXTEND(11, 0) = xCFG_SP_15 : F.spEXTEND(11, 1) = ""
            F.spEXTEND(12, 0) = xCFG_SP_16 : F.spEXTEND(12, 1) = ""       '전표번호
            F.spEXTEND(13, 0) = xCFG_SP_17 : F.spEXTEND(13, 1) = ""
            F.spEXTEND(14, 0) = xCFG_SP_18 : F.spEXTEND(14, 1) = ""
            F.spEXTEND(15, 0) = xCFG_SP_19 : F.spEXTEND(15, 1) = ""
            F.spEXTEND(16, 0) = xCFG_SP_20 : F.spEXTEND(16, 1) = ""
            F.spEXTEND(17, 0) = xCFG_SP_21 : F.spEXTEND(17, 1) = ""
            F.spEXTEND(18, 0) = xCFG_SP_22 : F.spEXTEND(18, 1) = ""

            F.spEXTEND(19, 0) = xCFG_SP_23 : F.spEXTEND(19, 1) = ""
            F.spEXTEND(20, 0) = xCFG_SP_24 : F.spEXTEND(20, 1) = ""
            F.spEXTEND(21, 0) = xCFG_SP_25 : F.spEXTEND(21, 1) = ""

            F.spEXTEND(22, 0) = xCFG_SP_26 : F.spEXTEND(22, 1) = ""    '사업자번호
            F.spEXTEND(23, 0) = xCFG_SP_27 : F.spEXTEND(23, 1) = ""
            F.spEXTEND(24, 0) = xCFG_SP_28 : F.spEXTEND(24, 1) = ""
            F.spEXTEND(25, 0) = xCFG_SP_29 : F.spEXTEND(25, 1) = ""
            F.spEXTEND(26, 0) = xCFG_SP_30 : F.spEXTEND(26, 1) = ""
            F.spEXTEND(27, 0) = xCFG_SP_31 : F.spEXTEND(27, 1) = ""
            F.spEXTEND(28, 0) = xCFG_SP_32 : F.spEXTEND(28, 1) = ""    '수신참조
            F.spEXTEND(29, 0) = xCFG_SP_33 : F.spEXTEND(29, 1) = ""     '통장사본2부 외 한줄

            F.spEXTEND(30, 0) = xCFG_SP_34 : F.spEXTEND(30, 1) = ""     '비고1
            F.spEXTEND(31, 0) = xCFG_SP_35 : F.spEXTEND(31, 1) = ""     '비고2
            F.spEXTEND(32, 0) = xCFG_SP_36 : F.spEXTEND(32, 1) = ""     '비고3
            F.spEXTEND(33, 0) = xCFG_SP_37 : F.spEXTEND(33, 1) = ""     '비고4
            F.spEXTEND(34, 0) = xCFG_SP_38 : F.spEXTEND(34, 1) = ""     '비고5
            F.spEXTEND(35, 0) = xCFG_SP_39 : F.spEXTEND(35, 1) = ""     '비고6
            F.spEXTEND(36, 0) = xCFG_SP_40 : F.spEXTEND(36, 1) = ""   '내부코드,등록번호


            ' This builds the grid from spFIELD and spEXTEND; the F.pos column lookups in the next
            ' two branches depend on columns it creates.
            F.fp정의(False, True)
        End If

        ' The customer filter matches either side of the ledger entry, debit or credit.
        If rd거래처별.Checked Then vSql = "WHERE ( LEDGER.CODE_DEBIT=" & mCust & " OR LEDGER.CODE_CREDIT=" & mCust & ")" Else vSql = ""

        If rd전표입력분.Checked Then
            ' An empty mCustName prints as 전체, meaning all customers.
            F.SubTitle = New String() {YEAR4(v시작) & "~" & YEAR4(v마감), StrIF(mCustName = "", "전체", mCustName)}
            ' The combined detail view hides the amount and tax columns and swaps in its own width
            ' and font defaults.
            If rd동시출력.Checked Then
                F.fpS.Columns(F.pos("매출", True)).Visible = False
                F.fpS.Columns(F.pos("매입", True)).Visible = False
                F.fpS.Columns(F.pos("순매출", True)).Visible = False
                F.fpS.Columns(F.pos("세금", True)).Visible = False
                F.fpS.Columns(F.pos("규격:W", True)).Visible = False
                F.fpS.Columns(F.pos("규격:L", True)).Visible = False
                F.fpS.Columns(F.pos("수신", True)).Visible = False
                F.fpS.Columns(F.pos("참조", True)).Visible = False
                F.fpS.Columns(F.pos("품명", True)).Visible = False
                F.Text = "건별 세부 내역"
                F.Title = F.Text
                ' A list of 10 width entries; * entries appear alongside numeric widths.
                F.c환경폭디폴트 = "1,300,700,*,1500,*,*,*,*,*"
                F.c환경폰트디폴트 = "굴림체,10,1"
            Else
                ' The single-type view instead hides the deposit, withdrawal and item columns.
                F.fpS.Columns(F.pos("입금", True)).Visible = False
                F.fpS.Columns(F.pos("출금", True)).Visible = False
                F.fpS.Columns(F.pos("예수금", True)).Visible = False
                F.fpS.Columns(F.pos("잔금", True)).Visible = False
                F.fpS.Columns(F.pos("품목수", True)).Visible = False
                F.fpS.Columns(F.pos("품목1", True)).Visible = False
                F.fpS.Columns(F.pos("품목2", True)).Visible = False
                F.fpS.Columns(F.pos("규격:W", True)).Visible = False
                F.fpS.Columns(F.pos("규격:L", True)).Visible = False
                F.fpS.Columns(F.pos("수신", True)).Visible = False
                ' Sales and purchase differ only in the title; the hidden columns and widths are
                ' the same.
                If rd매출.Checked Then
                    F.Text = " 매 출 관 리"
                Else
                    F.Text = " 매 입 관 리"
                End If
                F.Title = F.Text
                F.c환경폭디폴트 = "40,80,100,180,80,300,90,1500,250,220,250,260"
                F.c환경폰트디폴트 = "굴림체,10,1"
            End If

            ' The form is passed on with its columns, title and defaults already set.
            F거래처(F)

        ElseIf rd강제발행분.Checked Then

            F.SubTitle = New String() {YEAR4(v시작) & "~" & YEAR4(v마감), StrIF(mCustName = "", "전체", mCustName)}

            ' Compared with the entered-slip case, this hides fewer columns, also hides 입금, and
            ' uses font size 9.
            If rd동시출력.Checked Then
                F.fpS.Columns(F.pos("매출", True)).Visible = False
                F.fpS.Columns(F.pos("매입", True)).Visible = False
                F.fpS.Columns(F.pos("순매출", True)).Visible = False
                F.fpS.Columns(F.pos("세금", True)).Visible = False

                F.fpS.Columns(F.pos("입금", True)).Visible = False
                F.Text = "건별 세부 내역"
                F.Title = F.Text
                F.c환경폭디폴트 = "1,300,700,1500,*,*,*,*,*,*,*"
                F.c환경폰트디폴트 = "굴림체,9,1"
            Else
                F.fpS.Columns(F.pos("입금", True)).Visible = False
                F.fpS.Columns(F.pos("출금", True)).Visible = False
                F.fpS.Columns(F.pos("예수금", True)).Visible = False
                F.fpS.Columns(F.pos("잔금", True)).Visible = False
                F.fpS.Columns(F.pos("품목수", True)).Visible = False
                ' 등록번호 is hidden here but not in the entered-slip view.
                F.fpS.Columns(F.pos("등록번호", True)).Visible = False
                If rd매출.Checked Then
                    F.Text = "매출명세서"
                Else
                    F.Text = "매입명세서"
                End If
                F.Title = F.Text
                F.c환경폭디폴트 = "*,200,100,200,100,*,*,*,*,*,*"
                F.c환경폰트디폴트 = "굴림체,10,1"
            End If

            ' Reached only when rd강제발행분 is checked and rd전표입력분 is not.
            F강제발행(F)
        Else
            ' The invoice list shows only the period; mCustName is left out of the subtitle.
            F.SubTitle = New String() {YEAR4(v시작) & "~" & YEAR4(v마감)}

            ' A fixed set of 11 fields with three slots, replacing the configurable layout.
            ReDim F.spFIELD(10, 2)
            F.spFIELD(0, 0) = "거래Type" : F.spFIELD(0, 1) = "" : F.spFIELD(0, 2) = ""
            F.spFIELD(1, 0) = "년월" : F.spFIELD(1, 1) = "" : F.spFIELD(1, 2) = ""
            F.spFIELD(2, 0) = "날짜" : F.spFIELD(2, 1) = "" : F.spFIELD(2, 2) = ""
            F.spFIELD(3, 0) = "거래처" : F.spFIELD(3, 1) = "" : F.spFIELD(3, 2) = ""

            ' Slot 1 holds a constant such as xxPICGUM or xxPICEA for four fields, and slot 2
            ' holds a second label.
            F.spFIELD(4, 0) = "사업장" : F.spFIELD(4, 1) = xxPICGUM : F.spFIELD(4, 2) = "명칭"
            F.spFIELD(5, 0) = "등록번호" : F.spFIELD(5, 1) = xxPICGUM : F.spFIELD(5, 2) = "사업자번호"
            F.spFIELD(6, 0) = "대표자" : F.spFIELD(6, 1) = xxPICGUM : F.spFIELD(6, 2) = "책임자"
            F.spFIELD(7, 0) = "전화" : F.spFIELD(7, 1) = xxPICEA : F.spFIELD(7, 2) = ""
            F.spFIELD(8, 0) = "E-Mail" : F.spFIELD(8, 1) = "" : F.spFIELD(8, 2) = ""
            F.spFIELD(9, 0) = "사업장주소" : F.spFIELD(9, 1) = "" : F.spFIELD(9, 2) = ""
            F.spFIELD(10, 0) = "거래처주소" : F.spFIELD(10, 1) = "" : F.spFIELD(10, 2) = ""

            ' A single extra row, with a line break appended to its label.
            F.spEXTEND = New String(0, 1) {}
            F.spEXTEND(0, 0) = "내부코드" & vbCrLf : F.spEXTEND(0, 1) = ""


            F.Text = "계산서발행명세" : F.Title = F.Text
            ' 11 width entries, one for each of the 11 spFIELD rows.
            F.c환경폭디폴트 = "500,500,500,500,1500,*,1000,1500,*,*,*"
            F.c환경폰트디폴트 = "굴림체,10,1"
            ' The grid is built only once all invoice fields, extras and defaults are in place.
            F.fp정의(False, True)


            FORM인보이스(F)

        End If
    End Sub


End Class
