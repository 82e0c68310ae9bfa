Imports VelnoLia

''' <summary>
''' The long-term care history window (J_History) and the card screen's lookups (J_LandefenCard1906), on the test's
''' own tables.
''' </summary>
Public Class CardHistoryTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>All records of the business are listed, each with its transfer status in the 전송상태 column.</summary>
    <Fact>
    Public Sub 이력은_전송상태를_제열에_보인다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS tblLongtermCareHistory (autokey INTEGER PRIMARY KEY, ProXcode TEXT, history TEXT, KangComy TEXT, KangMemType TEXT, KangUnm TEXT, KangKjno TEXT, KangHp TEXT, KangRate TEXT, KangChk TEXT, KangUcode TEXT)")
        ProgramStart.Run(db, "INSERT INTO tblLongtermCareHistory (ProXcode, history, KangComy, KangMemType, KangUnm, KangKjno, KangHp, KangRate, KangChk, KangUcode) VALUES ('48072', '2024.05.15', '20240515', '1Y', '김하나', '400101-2', '010-1', '3', '', 'U1')")
        Dim f As New J_History
        Try
            ProgramStart.Invoke(f, "J_History_Load", Nothing, EventArgs.Empty)
            f.사업자번호Autokey = 48072
            ProgramStart.Invoke(f, "btn모든내역_LinkClicked", Nothing, Nothing)
            Dim s = f.fp_Sheet1
            Assert.Equal(1, s.RowCount)
            Assert.Equal("김하나", s.Cells(0, 2).Text)
            Assert.Equal("[U1", s.Cells(0, 7).Text)
            Assert.Equal("전송상태", s.Columns(8).Label)
            Assert.Equal("가능", s.Cells(0, 8).Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The card screen (J_LandefenCard1906) with the credit option checked. Its own start asks for menu rights that end
    ''' the program here, so it is taken without its start and given the controls these steps read.
    ''' </summary>
    Private Shared Function 카드화면() As J_LandefenCard1906
        Dim f = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(J_LandefenCard1906)), J_LandefenCard1906)
        GC.SuppressFinalize(f)
        f.rb여신 = New RadioButton With {.Checked = True}
        f.fp = New FarPoint.Win.Spread.FpSpread : f.fpS = New FarPoint.Win.Spread.SheetView : f.fp.Sheets.Add(f.fpS)
        Return f
    End Function

    ''' <summary>The credit search's totals come from the sales rows of the card in the period.</summary>
    <Fact>
    Public Sub 여신집계는_기간의_카드매출을_더한다()
        ProgramStart.Run(ProgramStart.Database, "CREATE TABLE IF NOT EXISTS 매출내역 (매출일자 TEXT, 사업자번호 TEXT, 사업자명칭 TEXT, 업종_대 TEXT, 업종_중 TEXT, 정산금액 DOUBLE, 종무금액 DOUBLE, 업종_소 TEXT, 매입사업자번호 TEXT, 매입사업자명 TEXT, 신청일자 TEXT, 종무일자 TEXT, CardEnd_Day TEXT, 정산금구분 TEXT, 종무여부 TEXT, 매출구분 TEXT, 금액구분 TEXT, 매출카드명 TEXT)")
        ProgramStart.Run(ProgramStart.Database, "INSERT INTO 매출내역 VALUES ('2024.05.15', '1', '가게', '', '', 5000, 5000, '', '', '', '2024.05.10', '2024.05.15', '', '', '48074', '', '0', '카드74')")
        Dim f = 카드화면()
        f.dt1 = New DateTimePicker With {.Value = New Date(2024, 5, 1)} : f.dt2 = New DateTimePicker With {.Value = New Date(2024, 5, 31)}
        f.cb일자기준 = New ComboBox : f.cb카드명 = New ComboBox With {.Text = "1 카드74"}
        f.lb총금액 = New Label : f.lb총_건수 = New Label : f.lb총매입금액 = New Label : f.lb총매입_건수 = New Label : f.lb총취소금액 = New Label
        f.lb총취소_건수 = New Label : f.lb총가수금 = New Label : f.lb총가수금_건수 = New Label : f.lb총건수 = New Label
        ProgramStart.SetField(f, "zry", 48074)
        ProgramStart.Invoke(f, "zwv")
        Assert.Equal("5,000", f.lb총금액.Text)
        Assert.Equal("1", f.lb총건수.Text)
    End Sub

    ''' <summary>The reset of a grid row finds the surveyor's saved row of that customer on that day and releases it.</summary>
    <Fact>
    Public Sub 조사자해제는_그날의_거래처행을_찾는다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS 외상처조회 (autokey INTEGER PRIMARY KEY, 번호 INTEGER, 거래처 TEXT, 유효일자 TEXT, 유효시간 TEXT, jcode INTEGER, Jname TEXT)")
        ProgramStart.Run(db, "INSERT INTO 외상처조회 (번호, 거래처, 유효일자, 유효시간, jcode, Jname) VALUES (48075, 'K75', '2024-05-15', '09:00', 7, '조사자')")
        Dim f = 카드화면()
        Dim names() As String = {"", "거래처", "유효일자", "조사자", "여신조사자번호", "거래상태사유", "지역매칭"}
        Dim u As New fp유틸(f.fp) With {.spFIELD = New String(names.Length - 1, 2) {}}
        For i As Integer = 0 To names.Length - 1
            u.spFIELD(i, 0) = names(i) : u.spFIELD(i, 1) = "" : u.spFIELD(i, 2) = ""
        Next
        u.fp정의(False, True)
        For Each v In {New Object() {"zrt", u}, New Object() {"MatchingCol", u}, New Object() {"MatchingItems", New String() {"0", "0"}}, New Object() {"zry", 48075}}
            ProgramStart.SetField(f, CStr(v(0)), v(1))
        Next
        f.fpS.RowCount = 1
        f.fpS.Cells(0, 1).Text = "K75" : f.fpS.Cells(0, 2).Text = "2024-05-15 (수)" : f.fpS.Cells(0, 3).Text = "7" : f.fpS.Cells(0, 4).Text = "3"
        ProgramStart.Invoke(f, "zxa", 0)
        Assert.Equal(0L, ProgramStart.Run(db, "SELECT jcode FROM 외상처조회 WHERE 번호 = 48075"))
        Assert.Equal("2.기업폐업", f.fpS.Cells(0, 5).Text)
    End Sub

End Class
