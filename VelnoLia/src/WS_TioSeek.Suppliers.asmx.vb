Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System
Imports System.Web
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    Private i As Integer
    Private lNo As String
    Private nLastMm As Integer
    Private nInWork As Integer
    Private strGumJun As String
    Private nRowMulSpl As Integer
    Private iGumNO As Integer
    Private nRowMulCust As Integer
    Private sJunNoDataTable As DataTable
    Private sJunNoColumn As DataColumn
    Private sJunNoRow As DataRow
    Private nRowCha As Integer
    Private TextMAWON As TextBox
    Private TextGYUNJUNG As TextBox
    Private TextGEORI As TextBox
    Private strStartDat As String
    Private strEndDat As String
    Private TextJEONGUAN As TextBox
    Private TextJEONGUAN2 As TextBox
    Private TextMULGWON As TextBox
    Private ArrayIdx As Integer
    Private MSS As Cfps
    Private oDr As Dr_Web

    Public Function F복수공급자컨트롤제어(ByVal oDr As Dr_Web) As Boolean
        Dim bCon As Boolean

        bCon = If(oDr.ChkPass("일003", 74, "") AndAlso oDr.x복수공급자고정 = 0, 1, 0)

        bCon = If(oDr.svRCOMP = 0, False, bCon)

        Return bCon
    End Function
    <WebMethod()> _
    Public Function sCUSTJAN_DATE(ByVal key As String) As String
        Dim userKey As String

        Dim a As String()
        a = drSPLIT(key, g, 20, 1000)

        userKey = a(0)

        lNo = a(1)
        ' The month from the key is stored here and passed on as nLastMm - 1 to CUSTJAN_DATE
        ' below.
        nLastMm = drVAL(a(2), True)
        nRowMulSpl = drVAL(a(3), True)
        nRowMulCust = drVAL(a(4), True)
        nInWork = drVAL(a(5), True)

        Dim ubound As String
        Dim ubound_a As Integer = drVAL(a(6), True)

        Dim dMawonCurr As Decimal
        Dim dAfterMawon As Decimal

        Dim connDB As String = ""
        Dim sData As String = ""
        Dim sSvrId As String = ""
        Dim sInit As String = ""
        Dim sSvrPw As String = ""
        Dim oEOrder As New WS_EOrder

        ' UserKeyConStr resolves the caller's user key to an OLE DB connection string, and the
        ' server id and password variables handed to it are then copied onto oDr.
        connDB = oEOrder.UserKeyConStr(userKey, sData, sSvrId, sSvrPw)

        oDr.ConnStr = connDB

        oDr.xID = sSvrId
        oDr.xPASSWORD = sSvrPw

        ' The seventh key part is a flag: when it equals 1 the server password is cleared, so
        ' the connection proceeds without one.
        If ubound_a = 1 Then oDr.xPASSWORD = ""

        oDr.ini = New Dr_ini_Web

        '월마감데이터 읽기 1

        oDr.Conn = New OleDbConnection(oDr.ConnStr)
        oDr.ParamConn = oDr.Conn
        ' The connection is opened before GEJONG_READ and the common initialization, because
        ' both are given the open connection through oDr.
        oDr.Conn.Open()

        oDr.GEJONG_READ(oDr.Conn)

        sInit = oDr.ini.F공통처리초기화읽기(oDr)
        ' A non-empty string from the initialization read is an error message and is sent back
        ' in place of the balance.
        If sInit <> "" Then
            oDr.Conn.Close()
            Return sInit
        End If

        oDr.LoadCfg(False)

        Try

            ' The supplier branch is tried first, so if both row numbers are positive and
            ' nInWork is in this list, the customer row is never read. For example, nInWork =
            ' 13 with nRowMulSpl = 5 takes this branch when GuraeReadFast returns 0 for row 5.
            If nRowMulSpl > 0 AndAlso
                        DBUtil.GuraeReadFast(oDr.Conn, "GB", nRowMulSpl, False, False) = 0 AndAlso
                        (ASCAN(New Integer() {1, 2, 3, 4, 13, 14, 16, 17, 18, 19, 20, 21}, nInWork) > -1) _
                        Then
                dAfterMawon = MainUt.CUSTJAN_DATE(oDr, lNo, nLastMm - 1, nRowMulSpl, 0, 0, False)
                dMawonCurr = 0

            Else
                ' Reached only when the supplier branch fails. Work kinds 22 and 23 qualify
                ' directly, while 26 qualifies only when svFJIJAN is 2. For example, nInWork =
                ' 26 with svFJIJAN = 1 falls through to the zero branch.
                If nRowMulCust > 0 AndAlso
                        DBUtil.GuraeReadFast(oDr.Conn, "GB", nRowMulCust, False, False) = 0 AndAlso
                    (ASCAN(New Integer() {22, 23}, nInWork) > -1 Or (nInWork = 26 And oDr.svFJIJAN = 2)) _
                    Then
                    dAfterMawon = 0
                    dMawonCurr = MainUt.CUSTJAN_DATE(oDr, lNo, nLastMm - 1, nRowMulCust, 0, 0, False) 'CUSTJAN 월의 조회시 1개월전 iL91을 읽는 관계로 -1

                Else
                    ' With no qualifying row or work kind, the balance is zero rather than an
                    ' error.
                    dAfterMawon = 0
                    dMawonCurr = 0
                End If

            End If

        Catch exp As Exception
            ' Any exception's message is returned as the whole result, so the caller receives
            ' text instead of a formatted amount.
            ubound = exp.Message
            oDr.Conn.Close()
            Return ubound

        End Try
        ' At most one of the two amounts is non-zero, so the sum is simply the balance from
        ' whichever branch ran. oDr.TRA turns it into the returned string, using xxPICGUM and
        ' 7.
        Dim sResult As String = oDr.TRA(dAfterMawon + dMawonCurr, oDr.xxPICGUM, 7)
        oDr.Conn.Close()
        Return sResult

    End Function


    <WebMethod()> _
    Public Function dtGetJunNo(ByVal key As String) As DataTable

        Dim RowCnt As Integer

        Dim a As String()
        ' This key uses a different layout from sCUSTJAN_DATE: a(3) is the work kind and a(4)
        ' the password flag. nRowMulSpl and nRowMulCust are not read from it, so they keep
        ' whatever values the instance fields already hold.
        a = drSPLIT(key, g, 20, 1000)

        Dim userKey As String

        userKey = a(0)
        lNo = a(1)
        nLastMm = drVAL(a(2), True)
        nInWork = drVAL(a(3), True)
        Dim ubound_a As Integer = drVAL(a(4), True)

        Dim strKind As String
        Dim bRtn As String
        Dim il91 As WS_IL91

        Dim nRowMulSplCon As Integer

        Dim dt As DataTable

        ' The kind is "il91" plus the first two characters of the slip number, so lNo "AB123"
        ' gives "il91AB". Work kinds 88 and 89 replace it with "il96k", which also skips slip
        ' protection and the permission check.
        strKind = "il91" & drLEFT(lNo, 2)
        If nInWork = 88 Or nInWork = 89 Then strKind = "il96k"

        ' Every failed check returns this three-column table with a single row holding today's
        ' date, a message and a detail, so callers can tell failures from success by its
        ' contents.
        sJunNoDataTable = New DataTable
        sJunNoDataTable.TableName = "ErrorTable"

        sJunNoColumn = New DataColumn
        sJunNoColumn.DataType = System.Type.GetType("System.String")
        sJunNoColumn.ColumnName = "실행일자"
        sJunNoDataTable.Columns.Add(sJunNoColumn)

        sJunNoColumn = New DataColumn
        sJunNoColumn.DataType = System.Type.GetType("System.String")
        sJunNoColumn.ColumnName = "결과메세지"
        sJunNoDataTable.Columns.Add(sJunNoColumn)

        sJunNoColumn = New DataColumn
        sJunNoColumn.DataType = System.Type.GetType("System.String")
        sJunNoColumn.ColumnName = "품명"
        sJunNoDataTable.Columns.Add(sJunNoColumn)

        Dim connDB As String = ""
        Dim sData As String = ""
        Dim sSvrId As String = ""
        Dim sSvrPw As String = ""
        Dim oEOrder As New WS_EOrder

        ' Same lookup as UserKeyConStr, but it also passes a label, presumably for logging,
        ' though that is not visible here.
        connDB = oEOrder.UserKeyConStr_With_Log(userKey, sData, sSvrId, sSvrPw, "쇼핑몰 DB오더 사용")

        oDr.ConnStr = connDB

        oDr.xID = sSvrId
        oDr.xPASSWORD = sSvrPw

        If ubound_a = 1 Then oDr.xPASSWORD = ""

        oDr.ini = New Dr_ini_Web

        oDr.Conn = New OleDbConnection(oDr.ConnStr)
        oDr.ParamConn = oDr.Conn
        oDr.Conn.Open()

        oDr.GEJONG_READ(oDr.Conn)

        bRtn = oDr.ini.F공통처리초기화읽기(oDr)
        ' An initialization failure is reported as one error row carrying the returned
        ' message.
        If bRtn <> "" Then
            oDr.Conn.Close()
            sJunNoRow = sJunNoDataTable.NewRow
            sJunNoRow.Item("실행일자") = DTOC4(Today, False)
            sJunNoRow.Item("결과메세지") = bRtn
            sJunNoRow.Item("품명") = ""
            sJunNoDataTable.Rows.Add(sJunNoRow)
            Return sJunNoDataTable
        End If

        oDr.LoadCfg(False)
        il91 = New WS_IL91
        il91.oDr = oDr

        If strKind <> "il96k" Then
            bRtn = il91.F전표보호(lNo, nLastMm, False)

            ' Only a result starting with "ERR7-" counts as a protection failure, and its full
            ' text goes into the detail column.
            If drLEFT(bRtn, 5) = "ERR7-" Then
                oDr.Conn.Close()
                sJunNoRow = sJunNoDataTable.NewRow
                sJunNoRow.Item("실행일자") = DTOC4(Today, False)
                sJunNoRow.Item("결과메세지") = "전표보호 에러[ERR7]"
                sJunNoRow.Item("품명") = bRtn
                sJunNoDataTable.Rows.Add(sJunNoRow)
                Return sJunNoDataTable
            End If
        End If

        bRtn = aszz(strKind)
        ' Only a result starting with "ERR1-" stops processing; any other return from aszz
        ' continues.
        If drLEFT(bRtn, 5) = "ERR1-" Then
            oDr.Conn.Close()
            sJunNoRow = sJunNoDataTable.NewRow
            sJunNoRow.Item("실행일자") = DTOC4(Today, False)
            sJunNoRow.Item("결과메세지") = "거래처구례정보로딩 실패에러[ERR1-1]"
            sJunNoRow.Item("품명") = "에러코드"
            sJunNoDataTable.Rows.Add(sJunNoRow)
            Return sJunNoDataTable
        End If

        ' ArrayIdx is the position of nInWork in aInWorkKind. The permission check below uses
        ' it plus one, so position 0 is checked as permission 1.
        ArrayIdx = ASCAN(ILUTIL.aInWorkKind, nInWork)


        If nInWork = 88 OrElse nInWork = 89 Then
            ' strGumJun is set only for work kinds 88 and 89; for the others it keeps its
            ' earlier value when written to the sheet.
            strGumJun = ILUTIL.aInWork(ArrayIdx)
        Else
            If oDr.ChkPass("일001", ArrayIdx + 1, "") = False Then
                ' On a permission failure the connection is closed before the error row is
                ' returned.
                oDr.Conn.Close()
                sJunNoRow = sJunNoDataTable.NewRow
                sJunNoRow.Item("실행일자") = DTOC4(Today, False)
                sJunNoRow.Item("결과메세지") = "사용권한 에러입니다.[500]"
                sJunNoRow.Item("품명") = "에러코드"
                sJunNoDataTable.Rows.Add(sJunNoRow)
                Return sJunNoDataTable
            End If
        End If

        ' nRowMulSplCon is a fresh local, so aszy receives 0 here. A result starting with
        ' "ERR3-" is returned as the message.
        bRtn = aszy("", nRowMulSplCon, -1, strKind)

        If drLEFT(bRtn, 5) = "ERR3-" Then
            oDr.Conn.Close()
            sJunNoRow = sJunNoDataTable.NewRow
            sJunNoRow.Item("실행일자") = DTOC4(Today, False)
            sJunNoRow.Item("결과메세지") = bRtn
            sJunNoRow.Item("품명") = ""
            sJunNoDataTable.Rows.Add(sJunNoRow)
            Return sJunNoDataTable
        End If


        ' Each entry appends a row to MSS, leaves column 0 blank, puts the label in column 1
        ' and the value in column 2.
        With MSS
            .RowCount = .RowCount + 1
            RowCnt = .RowCount - 1

            .Cells(.RowCount - 1, 0).Text = ""
            .Cells(.RowCount - 1, 1).Text = "매수표시"
            .Cells(.RowCount - 1, 2).Text = ArrayIdx

            .RowCount = .RowCount + 1
            RowCnt = .RowCount - 1

            .Cells(.RowCount - 1, 0).Text = ""
            .Cells(.RowCount - 1, 1).Text = "수량"
            .Cells(.RowCount - 1, 2).Text = nInWork

            ' This third new row is left empty here and is filled by the first entry of the
            ' next block.
            .RowCount = .RowCount + 1
            RowCnt = .RowCount - 1

        End With

        With MSS

            ' These writes reuse the last row added above instead of appending a new one.
            .Cells(.RowCount - 1, 0).Text = ""
            .Cells(.RowCount - 1, 1).Text = "출고처리가능여부"
            .Cells(.RowCount - 1, 2).Text = strGumJun

            ' The optional rows below are added only when their number is positive or their
            ' text is non-blank after trimming, so the sheet's length varies from call to
            ' call.
            If nRowMulSpl > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "복수공급자행번호"
                .Cells(.RowCount - 1, 2).Text = nRowMulSpl
            End If

            If nRowMulCust > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "복수거래처선택행번호"
                .Cells(.RowCount - 1, 2).Text = nRowMulCust
            End If

            If iGumNO > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "전표구분"
                .Cells(.RowCount - 1, 2).Text = iGumNO
            End If


            If TextMAWON.Text.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "출고처"
                .Cells(.RowCount - 1, 2).Text = TextMAWON.Text
            End If

            If TextGYUNJUNG.Text.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "책임자"
                .Cells(.RowCount - 1, 2).Text = TextGYUNJUNG.Text
            End If

            If TextGEORI.Text.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "거래"
                .Cells(.RowCount - 1, 2).Text = TextGEORI.Text
            End If

            If strStartDat.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "시작년"
                ' The start and end date strings contribute only their four-digit year through
                ' YEAR4.
                .Cells(.RowCount - 1, 2).Text = YEAR4(strStartDat)
            End If

            If strEndDat.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "마지막년"
                .Cells(.RowCount - 1, 2).Text = YEAR4(strEndDat)
            End If

            If TextJEONGUAN.Text.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "정관"
                .Cells(.RowCount - 1, 2).Text = TextJEONGUAN.Text
            End If

            If TextJEONGUAN2.Text.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "정관2"
                .Cells(.RowCount - 1, 2).Text = TextJEONGUAN2.Text
            End If

            If TextMULGWON.Text.Trim.Length > 0 Then
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).Text = ""
                .Cells(.RowCount - 1, 1).Text = "물권"
                .Cells(.RowCount - 1, 2).Text = TextMULGWON.Text
            End If


            ' The difference-row entry is always appended, even when nRowCha is 0.
            .RowCount = .RowCount + 1

            .Cells(.RowCount - 1, 0).Text = ""
            .Cells(.RowCount - 1, 1).Text = "보통차액행번호"
            .Cells(.RowCount - 1, 2).Text = nRowCha

            ' The result gets the same table name as the error table, so success and failure
            ' come back with the same name.
            dt = New DataTable

            dt.TableName = "ErrorTable"

            ' Every column is copied by name as a string type, whatever type the sheet column
            ' had. The shared field i serves as the loop counter.
            For i = 0 To .Table.Columns.Count - 1

                sJunNoColumn = New DataColumn
                sJunNoColumn.DataType = System.Type.GetType("System.String")
                sJunNoColumn.ColumnName = .Table.Columns(i).ColumnName
                dt.Columns.Add(sJunNoColumn)

            Next

            For i = 0 To .Table.Rows.Count - 1
                Dim emprow As DataRow = .Table.Rows(i)
                sJunNoRow = dt.NewRow()

                For k As Integer = 0 To .Table.Columns.Count - 1
                    ' Each cell passes through NullToStr and is trimmed, so a cell holding "
                    ' 12 " is returned as "12".
                    sJunNoRow(k) = NullToStr(emprow(k)).Trim
                Next
                dt.Rows.Add(sJunNoRow)
            Next

            oDr.Conn.Close()
            Return dt
        End With

    End Function


End Class
