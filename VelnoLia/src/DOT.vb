Public Class DOT

    ''' <summary>
    ''' Runs the designer's InitializeComponent so that both buttons exist before the Load and Click
    ''' handlers use them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

    End Sub

    Public is테스트 As Boolean = False          ' 2003-01-08 미리보기 테스트용 출력
    ''' <summary>
    ''' The caller sets this before printing. It is copied unchanged into the 광고문구 column of every
    ''' 판매테이블 row, so one text applies to every statement in a run.
    ''' </summary>
    Public c광고문구 As String
    Public nOutMargV As Double = 0, nOutMargH As Double = 0, nOutMargB As Double = 0

    Public nCharH As Decimal, nCharV As Decimal

    Public 라인48 As Boolean = False
    ''' <summary>
    ''' Only a cfgFCOLOR of zero resets the background to the system control colour. Any other value
    ''' keeps the colour the form already has at load.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        End If

    End Sub

    ''' <summary>
    ''' The caller must assign this sheet before the print button is clicked. Its RowCount decides
    ''' how many 판매테이블 rows are written and, times fifteen, how many 판매상품 rows.
    ''' </summary>
    Public FpS As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Writes the sheet into the Access file through one ODBC connection in two Try blocks. Only
    ''' when both finish does it close the connection, fetch the utility and start it. Any exception,
    ''' other than a failed DROP of a table it is about to create, shows its message and exits the
    ''' sub, so the utility is not started.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim i상품 As Integer, r As Integer

        ' The Access ODBC driver opens the database file named by DBQ, which is taken from XDIR.
        strConnString = "Driver={Microsoft Access Driver (*.mdb)};DBQ=" & XDIR & ";" _
            & "Uid=Admin;Pwd=" & XDIR & ";"

        Try
            cn = New System.Data.Odbc.OdbcConnection(strConnString)
            cn.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' One command object serves every statement in this handler. Its text is replaced before
        ' each use.
        myCommand = cn.CreateCommand()
        Try
            ' dtsInfo is dropped first, so the CREATE TABLE that follows does not meet a table of
            ' the same name.
            Try
                myCommand.CommandText = "DROP TABLE dtsInfo"
                myCommand.ExecuteNonQuery()
            Catch
            End Try
            myCommand.CommandText = "CREATE TABLE dtsInfo (판매일자 varchar(20) , 판매번호 int, 회사번호 varchar(20) ," _
            & "회사명 varchar(20) , 대표자 varchar(20), 주소 varchar(50), 업태 varchar(20),종목 varchar(20)," _
            & "거래처번호 varchar(20), 거래처명 varchar(20), m대표자 varchar(20), m주소 varchar(50)," _
            & "m업태 varchar(30),m종목 varchar(30), 광고문구 varchar(50), 미납금 double, 입금액 double," _
            & "전회잔액 double, 금회판매액 double, 총잔액 double, 출하단가 double, 소비자가 double," _
            & "수량 long, 금액 double)"
            myCommand.ExecuteNonQuery()

            '###### 판매테이블 ######
            Try
                myCommand.CommandText = "DROP TABLE 판매테이블"
                myCommand.ExecuteNonQuery()
            Catch
            End Try
            myCommand.CommandText = "CREATE TABLE 판매테이블 (판매일자 varchar(20) , 판매번호 int, 회사번호 varchar(20) ," _
            & "회사명 varchar(20) , 대표자 varchar(20), 주소 varchar(50), 업태 varchar(20),종목 varchar(20)," _
            & "거래처번호 varchar(20), 거래처명 varchar(20), 거래처전번 varchar(20), m대표자 varchar(20), m주소 varchar(50)," _
            & "m업태 varchar(30),m종목 varchar(30), 광고문구 varchar(50), 출하단가 double, 소비자가 double," _
            & "수량 long, 금액 double, 미납금 double, 입금액 double," _
            & "전회잔액 double, 금회판매액 double, 총잔액 double)"
            myCommand.ExecuteNonQuery()
            ' Reads one sheet row's header values into the class fields by column position, then
            ' inserts them as one 판매테이블 row. An empty sheet runs no iteration.
            For r = 0 To FpS.RowCount - 1
                p판매번호 = FpS.Cells(r, f.pos(e_판매번호, True, True)).Text
                p거래처번호 = FpS.Cells(r, f.pos(e_거래처번호, True, True)).Text
                p거래처명 = FpS.Cells(r, f.pos(e_거래처명, True, True)).Text
                p거래처전번 = FpS.Cells(r, f.pos(e_거래처전번, True, True)).Text
                m대표자 = FpS.Cells(r, f.pos(e_메입대표, True, True)).Text
                m주소 = FpS.Cells(r, f.pos(e_메입주소, True, True)).Text
                m업태 = FpS.Cells(r, f.pos(e_메입업태, True, True)).Text
                m종목 = FpS.Cells(r, f.pos(e_메입종목, True, True)).Text
                p광고문구 = c광고문구
                ' Numeric cells pass through drVAL with True before being stored in Decimal
                ' fields. Text cells are taken as the cell's displayed Text.
                dd출하단가 = drVAL(FpS.Cells(r, f.pos(e_출하단가, True, True)).Text, True)
                dd소비자가 = drVAL(FpS.Cells(r, f.pos(e_소비자가, True, True)).Text, True)
                ns수량 = drVAL(FpS.Cells(r, f.pos(e_수량, True, True)).Text, True)
                nd금액 = drVAL(FpS.Cells(r, f.pos(e_공급가액, True, True)).Text, True)
                d미납금 = drVAL(FpS.Cells(r, f.pos(e_미납금, True, True)).Text, True)
                d입금액 = drVAL(FpS.Cells(r, f.pos(e_입금액, True, True)).Text, True)
                d전회잔액 = drVAL(FpS.Cells(r, f.pos(e_전회잔액, True, True)).Text, True)
                d판매금액 = drVAL(FpS.Cells(r, f.pos(e_판매금액, True, True)).Text, True)
                d총잔액 = drVAL(FpS.Cells(r, f.pos(e_총잔액, True, True)).Text, True)

                ' ODBC binds the 25 ? markers by position, in the order of the AddParam calls
                ' below. A column added to this list needs its AddParam at the same position.
                myCommand.CommandText = "INSERT INTO 판매테이블 (판매일자,판매번호,회사번호,회사명,대표자,주소," _
                & "업태,종목,거래처번호,거래처명,거래처전번,[m대표자],[m주소],[m업태],[m종목],광고문구," _
                & "출하단가,소비자가,수량,금액,미납금,입금액,전회잔액,금회판매액,총잔액) " _
                & "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                ' 판매일자 receives the row index as text: "0" for the first sheet row, "1" for the
                ' second. 판매상품 uses the same value for its lines.
                AddParam(CStr(r))
                AddParam(p판매번호)
                ' The company fields come from sv-prefixed values kept outside this class, so they
                ' are identical on every row.
                AddParam(svCOMPNO)
                AddParam(svCOMPANY)
                AddParam(svCOMPMAN)
                AddParam(svCOMPJUSO)
                AddParam(svCOMPUP)
                AddParam(svCOMPJONG)
                AddParam(p거래처번호)
                AddParam(p거래처명)
                AddParam(p거래처전번)
                AddParam(m대표자)
                AddParam(m주소)
                AddParam(m업태)
                AddParam(m종목)
                AddParam(p광고문구)
                AddParam(dd출하단가)
                AddParam(dd소비자가)
                AddParam(ns수량)
                AddParam(nd금액)
                AddParam(d미납금)
                AddParam(d입금액)
                AddParam(d전회잔액)
                AddParam(d판매금액)
                AddParam(d총잔액)
                myCommand.ExecuteNonQuery()
                ' AddWithValue appends to the collection. Without this clear, the second row's
                ' command would carry 50 parameters for 25 markers.
                myCommand.Parameters.Clear()
            Next
        Catch ex As Exception
            cn.Close()
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Try
            Try
                myCommand.CommandText = "DROP TABLE 판매상품"
                myCommand.ExecuteNonQuery()
            Catch
            End Try
            myCommand.CommandText = "CREATE TABLE 판매상품 (판매일자 varchar(20) , 판매번호 int," _
            & "거래처번호 varchar(20), 품목번호 varchar(20) ," _
            & "품목명 varchar(20), 규격 varchar(20), 수량 long, 공급단가 double, 공급가액 double, 세액 double)"
            myCommand.ExecuteNonQuery()
            myCommand.CommandText = "DELETE FROM 판매상품"
            myCommand.ExecuteNonQuery()
            ' Every sheet row yields exactly fifteen 판매상품 rows, one per slot from 1 to 15, whether
            ' or not the slot is filled; three sheet rows give 45 inserts. A slot's column is
            ' looked up by appending PSTR(i상품) to the base name.
            For r = 0 To FpS.RowCount - 1
                For i상품 = 1 To 15
                    p품목명 = FpS.Cells(r, f.pos(e_품목명 & PSTR(i상품), True, True)).Text
                    ni수량 = drVAL(FpS.Cells(r, f.pos(e_수량 & PSTR(i상품), True, True)).Text, True)
                    ni단가 = drVAL(FpS.Cells(r, f.pos(e_단가 & PSTR(i상품), True, True)).Text, True)
                    ni공급가액 = drVAL(FpS.Cells(r, f.pos(e_공급가액 & PSTR(i상품), True, True)).Text, True)
                    ni세액 = drVAL(FpS.Cells(r, f.pos(e_세액 & PSTR(i상품), True, True)).Text, True)

                    ' Only six columns are filled. 판매번호, 거래처번호, 품목번호 and 규격 stay empty, so an item
                    ' line matches its header only through the shared 판매일자 value CStr(r).
                    myCommand.CommandText = "INSERT INTO 판매상품 (판매일자,품목명,수량,공급단가,공급가액,세액) " _
                    & "VALUES (?,?,?,?,?,?)"
                    AddParam(CStr(r))
                    AddParam(p품목명)
                    AddParam(ni수량)
                    AddParam(ni단가)
                    AddParam(ni공급가액)
                    AddParam(ni세액)
                    myCommand.ExecuteNonQuery()
                    myCommand.Parameters.Clear()
                Next
            Next
        Catch ex As Exception
            cn.Close()
            MsgBox(ex.Message)
            Exit Sub
        End Try
        cn.Close()
        ' Reached only when both Try blocks finish without an exception. The utility is then
        ' started by file name alone with no arguments.
        F윈용유틸다운로드()
        System.Diagnostics.Process.Start("윈용유틸.exe", "")

    End Sub

    ''' <summary>
    ''' A Nothing value is bound as an empty string. Every parameter is named "?" because the ODBC
    ''' provider matches parameters by position.
    ''' </summary>
    Private Sub AddParam(ByVal value As Object)
        If value Is Nothing Then value = ""
        myCommand.Parameters.AddWithValue("?", value)
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Public Fp거래_상호 As FarPoint.Win.Spread.FpSpread
    Public Fp거래_품목 As FarPoint.Win.Spread.FpSpread

    Public al거래_상호 As System.Collections.ArrayList
    Public al거래_품목 As System.Collections.ArrayList

    ''' <summary>
    ''' Every column lookup in the print handler goes through this object, so the caller must assign
    ''' it before printing.
    ''' </summary>
    Public f As fp유틸

    Private L As Decimal
    Private P As Decimal
    Private selFont As System.Drawing.Font = New Drawing.Font(hYES, 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
    Private myBrush As New SolidBrush(System.Drawing.Color.Black)

    Private Pt(2) As Integer, Xt(2) As Integer

    Private sx0 As Integer
    Private sx1 As Integer
    Private sx2 As Integer
    Private sx3 As Integer
    Private sx4 As Integer
    Private sx5 As Integer
    Private sx6 As Integer
    Private sx7 As Integer
    Private sx8 As Integer

    ''' <summary>
    ''' The print handler and AddParam share these through the class. AddParam adds to whatever
    ''' command myCommand holds at that moment.
    ''' </summary>
    Private cn As System.Data.Odbc.OdbcConnection
    Private strConnString As String
    Private myCommand As System.Data.Odbc.OdbcCommand
    Private myReader As System.Data.Odbc.OdbcDataReader

    ''' <summary>
    ''' These hold one sheet row at a time. Each loop iteration overwrites them, so after the loop
    ''' they keep the last row's values.
    ''' </summary>
    Private p판매일자 As String
    Private p판매번호 As String
    Private p회사번호 As String
    Private p회사명 As String
    Private p대표자 As String
    Private p주소 As String
    Private p업태 As String
    Private p종목 As String
    Private p거래처번호 As String
    Private p거래처명 As String
    Private p거래처전번 As String
    Private m대표자 As String
    Private m주소 As String
    Private m업태 As String
    Private m종목 As String
    Private p광고문구 As String
    Private p품목명 As String

    Private d미납금 As Decimal
    Private d입금액 As Decimal
    Private d전회잔액 As Decimal
    Private d판매금액 As Decimal
    Private d총잔액 As Decimal

    Private dd출하단가 As Decimal
    Private dd소비자가 As Decimal
    Private ns수량 As Decimal
    Private nd금액 As Decimal

    ''' <summary>
    ''' These hold one item slot at a time and are overwritten for each of the fifteen slots of each
    ''' row.
    ''' </summary>
    Private ni수량 As Decimal
    Private ni단가 As Decimal
    Private ni공급가액 As Decimal
    Private ni세액 As Decimal

End Class
