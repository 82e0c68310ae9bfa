' Two web methods that each build a DataTable for a remote caller from a per-user database. Both
' turn the user key into a connection string and load it into the shared mDrWeb object. They then
' open the connection and run the common init read; if that read returns a message, they send back
' a single row holding it. Otherwise they load the config and fill the table. dtMagam formats a
' closing summary from the totals that clsDbDrMagam computes, as text lines padded to a width the
' caller gives, one line per row of a single column; dtInfoBonJi returns a three-column list of
' fixed rows, branch rows and member rows.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Partial Public Class WS_EOrder
    Inherits System.Web.Services.WebService

    <WebMethod()> _
    Public Function dtMagam(ByVal key As String) As DataTable
        Dim cUserKey As String
        Dim nWidth As Integer
        Dim ETCFn As clsDbDrMagam
        Dim dtResult As DataTable
        Dim dcMagam As DataColumn
        Dim aParam As String()
        Dim i As Integer
        Dim dr As DataRow
        Dim skData As String '<== 웹에서는 사업자번호를 key로 보유 단말기에서는 COM넘버(Crypt)

        ' The key carries three fields split by util.drSPLIT: the user key, the print width and
        ' the date data. aParam(1) goes through util.drVAL before CInt. aParam(2) is only trimmed
        ' and tested later, so an empty third field selects today's date.
        aParam = util.drSPLIT(key, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639730), 20, 1000)
        cUserKey = aParam(0)
        nWidth = CInt(util.drVAL(aParam(1), True))
        skData = aParam(2)

        Dim ConnStr As String = ""
        Dim DbName As String = ""
        Dim ID As String = ""
        Dim PASSWORD As String = ""
        Dim cErrMsg As String = ""

        dtResult = New DataTable
        dtResult.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639736)

        dtResult = New DataTable
        dtResult.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639750)
        ' The result has one column only; every report line, and also the init error message, is
        ' stored in it as a separate row.
        dcMagam = New DataColumn

        dcMagam.DataType = Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639764))
        dcMagam.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639794)
        dtResult.Columns.Add(dcMagam)

        ' The connection string comes from the user key, and ID and PASSWORD are copied to mDrWeb
        ' right after this call. mDrWeb is shared by both web methods, so each call overwrites its
        ' connection, credentials, ini and config before using them.
        ConnStr = UserKeyConStr(cUserKey, DbName, ID, PASSWORD)

        mDrWeb.ConnStr = ConnStr
        mDrWeb.xID = ID
        mDrWeb.xPASSWORD = PASSWORD

        mDrWeb.ini = New Dr_ini_Web
        mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)

        mDrWeb.Conn.Open()

        ' A non-empty message from the init read ends the call with a one-row table holding that
        ' text, so the caller receives the error as data rather than as a fault.
        cErrMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)
        If cErrMsg <> "" Then
            Dim drH As DataRow = dtResult.NewRow
            drH(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639806)) = cErrMsg
            dtResult.Rows.Add(drH)
            mDrWeb.Conn.Close()
            Return dtResult
        End If

        mDrWeb.LoadCfg(False)

        ' cData gathers the report lines in print order; nothing is written to dtResult until the
        ' loop at the end copies them over.
        Dim cData As ArrayList = New ArrayList
        cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639818), nWidth, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639836)))
        cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639842), nWidth, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639868)))

        '// 전표테이블 설정
        ETCFn = New clsDbDrMagam
        With ETCFn
            .oDr = mDrWeb '<== 필수적으로 원장정보 전달
            ' mSa takes the fixed employee number, which also decides below whether an employee
            ' line is printed.
            .mSa = mDrWeb.x사원고정
            ' A non-blank third key field becomes the report date, and its year is shown in the
            ' header. A blank one falls back to today in util.DTOC form, and the header then shows
            ' the current date and time.
            If skData.Trim <> "" Then
                .mDate = skData
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639874) & util.YEAR4(skData) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639880), nWidth, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639886)))
            Else
                '// 오늘 날짜를 취득
                .mDate = util.DTOC(Today, False, 0)
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639892) & System.DateTime.Now.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639898), nWidth, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639904)))
            End If
            ' The slip table name is a fixed prefix followed by util.drLEFT(.mDate, 2), so it
            ' follows whichever date was chosen above.
            .전표테이블 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639910) & util.drLEFT(.mDate, 2)
            cData.Add("")

            ' With a fixed employee number above zero, the line shows the value DBUtil.SaReadFast
            ' reads for it, padded by util.prtRSPACE to nWidth; zero or less prints a fixed line
            ' instead.
            If mDrWeb.x사원고정 > 0 Then
                cData.Add(util.prtRSPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639918) & DBUtil.SaReadFast(mDrWeb.Conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639928), mDrWeb.x사원고정, True), nWidth))
            Else
                cData.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639940))
            End If
            cData.Add(util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639978), nWidth))

            Dim result As Boolean

            ' If GetMagamDatas throws, its message becomes a line and result keeps its default
            ' False. The Else branch below then adds .cErrMsg as a second error line.
            Try
                result = .GetMagamDatas(Today)
            Catch ex As Exception
                cData.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3639984) & ex.Message)
            End Try

            ' Count and sheet lines use this fixed 22-column label, while amount lines size the
            ' label to prtLEN of the current title. In both cases util.prtRSPACE pads the value
            ' into what is left. With nWidth 42 a count value gets 42 - 22 = 20 columns, and with
            ' a title whose prtLEN is 16 an amount gets 26.
            Dim nTitleLen As Integer = 22
            Dim title As String = ""

            ' When the totals were read, each group of amount lines shares one label width, taken
            ' from the title set just before that group.
            If result = True Then
                title = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640000)
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640016), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640032)) _
                                            & util.prtRSPACE(NumStr(.순판매액) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640038), nWidth - util.prtLEN(title)))
                title = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640044)
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640066), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640088)) _
                                            & util.prtRSPACE(NumStr(.총판매금액) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640094), nWidth - util.prtLEN(title)))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640100), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640122)) _
                                            & util.prtRSPACE(NumStr(.반품금액) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640128), nWidth - util.prtLEN(title)))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640134), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640158)) _
                                            & util.prtRSPACE(NumStr(.매출할인금액) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640164), nWidth - util.prtLEN(title)))
                cData.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640170))

                ' Count lines use the fixed label width, and their numbers carry no suffix string.
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640182), nTitleLen, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640198)) _
                                            & util.prtRSPACE(NumStr(.PanmeEA), nWidth - nTitleLen))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640204), nTitleLen, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640226)) _
                                            & util.prtRSPACE(NumStr(.TotPanmeEA), nWidth - nTitleLen))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640232), nTitleLen, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640254)) _
                                        & util.prtRSPACE(NumStr(.BanpumEA), nWidth - nTitleLen))
                cData.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640260))
                ' This title sets the label width for the four payment amount lines that follow.
                title = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640272)

                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640290), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640308)) _
                                            & util.prtRSPACE(NumStr(.GumTotSugum) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640314), nWidth - util.prtLEN(title)))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640320), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640344)) _
                                            & util.prtRSPACE(NumStr(.GumCashGum) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640350), nWidth - util.prtLEN(title)))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640356), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640380)) _
                                            & util.prtRSPACE(NumStr(.GumCardGum) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640386), nWidth - util.prtLEN(title)))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640392), util.prtLEN(title), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640416)) _
                                            & util.prtRSPACE(NumStr(.GumBankGum) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640422), nWidth - util.prtLEN(title)))
                cData.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640428))
                ' Sheet and count lines go back to the fixed label width, each with a suffix
                ' string after the number.
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640440), nTitleLen, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640470)) _
                                            & util.prtRSPACE(NumStr(.NoOfSheet) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640476), nWidth - nTitleLen))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640482), nTitleLen, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640516)) _
                                            & util.prtRSPACE(NumStr(.NoOfCashCount) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640522), nWidth - nTitleLen))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640528), nTitleLen, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640562)) _
                                            & util.prtRSPACE(NumStr(.NoOfCardSheet) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640568), nWidth - nTitleLen))
                cData.Add(util.prtASPACE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640574), nTitleLen, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640608)) _
                                            & util.prtRSPACE(NumStr(.NoOfBankCount) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640614), nWidth - nTitleLen))
            Else
                ' When the totals could not be read, the header lines stay and only the error text
                ' from ETCFn follows them.
                cData.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640620) & .cErrMsg)
            End If

            ' Each cData entry, including the empty strings, becomes one row of the single column,
            ' in the same order.
            For i = 0 To (cData.Count - 1)
                dr = dtResult.NewRow
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640656)) = cData.Item(i)
                dtResult.Rows.Add(dr)
            Next

        End With

        mDrWeb.Conn.Close()
        Return dtResult

    End Function

    ' 본지사 정보 조회
    <WebMethod()> _
    Public Function dtInfoBonJi(ByVal cUserKey As String) As DataTable

        Dim nIndex As Integer

        Dim dtResult As DataTable
        Dim dr As DataRow

        ' The setup below, including the table and its three columns, runs only when this check
        ' returns False.
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19648) Then
            Dim ConnStr As String = ""
            Dim DbName As String = ""
            Dim ID As String = ""
            Dim PASSWORD As String = ""

            Dim cErrMsg As String = ""

            Dim dcResult As DataColumn

            dtResult = New DataTable
            dtResult.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640668)

            dtResult = New DataTable
            dtResult.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640682)

            ' Across the rows written here, the first two columns receive strings or the init
            ' message, and the third a numeric code (0, -1, -2 or an OUTARR2 value).
            dcResult = New DataColumn
            dcResult.DataType = Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640696))
            dcResult.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640726)
            dtResult.Columns.Add(dcResult)

            dcResult = New DataColumn
            dcResult.DataType = Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640738))
            dcResult.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640768)
            dtResult.Columns.Add(dcResult)

            dcResult = New DataColumn
            dcResult.DataType = Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640780))
            dcResult.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640810)
            dtResult.Columns.Add(dcResult)

            ' Same connection setup as in dtMagam, written into the shared mDrWeb.
            ConnStr = UserKeyConStr(cUserKey, DbName, ID, PASSWORD)

            mDrWeb.ConnStr = ConnStr
            mDrWeb.xID = ID
            mDrWeb.xPASSWORD = PASSWORD

            mDrWeb.ini = New Dr_ini_Web
            mDrWeb.Conn = New OleDb.OleDbConnection(mDrWeb.ConnStr)

            mDrWeb.Conn.Open()
            cErrMsg = mDrWeb.ini.F공통처리초기화읽기(mDrWeb)

            ' On an init error the message fills both text columns, the code column gets 0, and
            ' the call returns that single row.
            If cErrMsg <> "" Then
                Dim drH As DataRow = dtResult.NewRow
                drH(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640822)) = cErrMsg
                drH(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640834)) = cErrMsg
                drH(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640846)) = 0
                dtResult.Rows.Add(drH)
                mDrWeb.Conn.Close()
                Return dtResult
            End If

            mDrWeb.LoadCfg(False)

            ' On this path the first row is a fixed entry with code 0, ahead of any branch or
            ' member row.
            dr = dtResult.NewRow
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640858)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640870)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640882)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640894)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640902)) = 0

            dtResult.Rows.Add(dr)
        End If

        Dim cQuery As String

        ' Branch rows are skipped when svFJIJOM is 0 or 2, when OUTARR2 is empty or when x지점고정 is
        ' -1. Otherwise two fixed rows with codes -1 and -2 come first.
        If (mDrWeb.svFJIJOM = 0 Or mDrWeb.svFJIJOM = 2 Or mDrWeb.OUTARR2.Length = 0 Or mDrWeb.x지점고정 = -1) Then

        Else
            dr = dtResult.NewRow
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640914)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640926)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640938)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640950)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640958)) = -1
            dtResult.Rows.Add(dr)

            dr = dtResult.NewRow
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640970)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640982)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3640994)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641006)
            dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641018)) = -2
            dtResult.Rows.Add(dr)

            ' The loop starts at index 1, so OUTARR2(0) is never queried. With four entries,
            ' indexes 1 to 3 are looked up and at most three rows are added. An entry whose query
            ' returns no row is left out.
            For nIndex = 1 To mDrWeb.OUTARR2.Length - 1
                cQuery = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641030) & CStr(mDrWeb.OUTARR2(nIndex))
                Dim da As OleDb.OleDbDataAdapter
                ' The adapter uses the connection that is already open, and Fill leaves an open
                ' connection open, so it stays usable for the next query and for the member query
                ' below.
                da = New OleDb.OleDbDataAdapter(cQuery, mDrWeb.Conn)
                Dim dt As DataTable
                dt = New DataTable
                da.Fill(dt)

                If dt.Rows.Count > 0 Then
                    dr = dtResult.NewRow
                    dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641102)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641114)
                    ' The second column takes a field of the first returned row only; the code
                    ' column keeps the OUTARR2 entry itself.
                    dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641126)) = dt.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641138))
                    dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641150)) = mDrWeb.OUTARR2(nIndex)
                    dtResult.Rows.Add(dr)
                End If

            Next
        End If

        ' Member rows follow the branch rows; each gets a fixed first column and two values from
        ' its member record.
        cQuery = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641162)

        Dim daMember As OleDb.OleDbDataAdapter
        daMember = New OleDb.OleDbDataAdapter(cQuery, mDrWeb.Conn)
        Dim dtMember As DataTable
        dtMember = New DataTable
        daMember.Fill(dtMember)
        ' Rows are read through DefaultView, so they are added in this sort order rather than in
        ' the order the query returned them.
        dtMember.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641350)

        For nIndex = 0 To dtMember.DefaultView.Count - 1
            With dtMember.DefaultView.Item(nIndex)
                dr = dtResult.NewRow
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641362)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641374)
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641384)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641396))
                dr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641408)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3641420))
                dtResult.Rows.Add(dr)
            End With

        Next

        mDrWeb.Conn.Close()

        Return dtResult

    End Function

End Class
