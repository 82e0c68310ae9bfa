Imports System.Data.OleDb
Imports TorbeRo

Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads row nRow of the grid and derives the supply value and VAT from its total. It fills
    ''' one command's parameters with those values, buyer fields read for the row's client and
    ''' supplier fields, then runs two commands on conn. Returns True after writing the second
    ''' command's scalar result into the row, or False if either command throws. Exceptions
    ''' raised while reading cells or setting parameters, before the Try, are not caught here
    ''' and reach the caller.
    ''' </summary>
    Private Function plb(ByVal conn As OleDbConnection, ByVal nRow As Integer) As Boolean
        Dim cms As OleDbCommand = conn.CreateCommand()
        ' OLE DB binds parameters by position, not by name, so the order of these Add calls
        ' must match the placeholder order in both command texts. The names matter only for
        ' the Parameters(name) lookups further down, and a lookup with a name that was never
        ' added throws.
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281396), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281412), OleDbType.Integer)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281424), OleDbType.VarChar, 10)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281440), OleDbType.Integer)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281454), OleDbType.Integer)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281464), OleDbType.Decimal)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281480), OleDbType.Decimal)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281498), OleDbType.VarChar, 5)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281512), OleDbType.VarChar, 5)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281526), OleDbType.VarChar, 13)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281538), OleDbType.Integer)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281556), OleDbType.VarChar, 70)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281570), OleDbType.VarChar, 20)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281592), OleDbType.VarChar, 40)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281610), OleDbType.VarChar, 40)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281632), OleDbType.VarChar, 150)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281654), OleDbType.VarChar, 40)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281674), OleDbType.Integer)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281688), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281706), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281730), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281754), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281786), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281810), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281842), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281872), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281902), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281934), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281958), OleDbType.VarChar, 255)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1281990), OleDbType.VarChar, 255)
        ' Adds four repeated groups of eight parameters, one per line item, each name suffixed
        ' with util.PSTR(k1). That makes 32 parameters, and they sit between the header
        ' parameters above and the trailing ones below.
        For k1 As Integer = 1 To 4
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282020) & util.PSTR(k1), OleDbType.VarChar, 10)
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282034) & util.PSTR(k1), OleDbType.VarChar, 50)
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282048) & util.PSTR(k1), OleDbType.VarChar, 30)
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282060) & util.PSTR(k1), OleDbType.Decimal)
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282070) & util.PSTR(k1), OleDbType.Decimal)
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282086) & util.PSTR(k1), OleDbType.Decimal)
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282098) & util.PSTR(k1), OleDbType.Decimal)
            cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282110) & util.PSTR(k1), OleDbType.VarChar, 4)
        Next
        ' These four are added with no size, unlike the other VarChar parameters.
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282124), OleDbType.VarChar)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282142), OleDbType.VarChar)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282158), OleDbType.VarChar)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282168), OleDbType.VarChar)
        cms.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282182), OleDbType.VarChar, 255)

        ' Only the first sheet is read and written, so rows on any other sheet of Fp외부 are
        ' never seen.
        Dim shX As FarPoint.Win.Spread.SheetView = Fp외부.Sheets(0)

        Dim s계산서번호 As String = shX.Cells(nRow, fp외부유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282204), True, True)).Text.Trim()
        ' The cell text goes through util.SUBS with 3 and 10000000, then is trimmed. This
        ' value is the only input to the three util.YEAR4 calls below.
        Dim s작성일자 As String = util.SUBS(shX.Cells(nRow, fp외부유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282216), True, True)).Text, 3, 10000000).Trim()
        ' CInt throws if the value from util.drVAL cannot be converted, and that happens
        ' outside the Try.
        Dim n출력순서 As Integer = CInt(util.drVAL(shX.Cells(nRow, fp외부유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282224), True, True)).Text, True))
        ' Uses the cell's Value, not its Text. An empty cell gives CInt(Nothing) = 0, while a
        ' non-numeric value throws before anything is sent.
        Dim n거래처 As Integer = CInt(shX.Cells(nRow, fp외부유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282236), True, True)).Value)
        ' The grid column is the VAT-inclusive total, and dividing by 1.1 backs out the supply
        ' value, rounded by util.ROUND to 0 decimals. Example: a total of 1,000 gives 909.09…,
        ' so supply is 909.
        Dim n공급가액 As Decimal = util.ROUND(CDec(util.drVAL(shX.Cells(nRow, fp외부유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282254), True, True)).Text, True) / 1.1), 0)
        ' VAT is the total minus the rounded supply, not supply × 0.1, so supply plus VAT
        ' always rebuilds the grid total. Example: 1,000 − 909 = 91, where 909 × 0.1 would
        ' give 90.9.
        Dim n부가세 As Decimal = CDec(util.drVAL(shX.Cells(nRow, fp외부유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282262), True, True)).Text, True) - CDbl(n공급가액))
        ' The company number is used only as input to the VatUtil.sv공급자대체 calls below.
        Dim s회사번호 As String = config.svCOMPNO

        ' The same YEAR4-converted date fills this parameter, the one two lines down and the
        ' first item line's date.
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282270)).Value = util.YEAR4(s작성일자)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282286)).Value = n출력순서
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282298)).Value = util.YEAR4(s작성일자)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282314)).Value = n거래처
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282328)).Value = 1
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282338)).Value = n공급가액
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282354)).Value = n부가세
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282372)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282386)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282400)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282412)).Value = 0
        ' Each buyer field is a separate DBUtil.GuraeReadFast call for client n거래처 on the same
        ' conn. The command is not running yet, so these calls share the connection with
        ' nothing else at this point.
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282430)).Value = DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282444), n거래처, False, False)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282456)).Value = DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282478), n거래처, False, False)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282490)).Value = DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282508), n거래처, False, False)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282516)).Value = DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282538), n거래처, False, False)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282550)).Value = DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282572), n거래처, False, False)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282584)).Value = DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282604), n거래처, False, False)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282614)).Value = 1
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282628)).Value = ""
        ' These two values are converted with CStr and passed through util.prtSUBS with limits
        ' of 20 and 40, so long client data is cut before binding.
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282646)).Value = util.prtSUBS(CStr(DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282670), n거래처, False, False)), 1, 20)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282682)).Value = util.prtSUBS(CStr(DBUtil.GuraeReadFast(conn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282706), n거래처, False, False)), 1, 40)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282720)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282752)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282776)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282808)).Value = ""
        ' Supplier fields come from the company number, not from the grid row. This call and
        ' the next pass False, while the call at the end passes True.
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282838)).Value = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282868), "", s회사번호, False, 0)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282878)).Value = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282910), "", s회사번호, False, 0)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282920)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282944)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1282976)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283006) & util.PSTR(1)).Value = util.YEAR4(s작성일자)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283020) & util.PSTR(1)).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283034)
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283070) & util.PSTR(1)).Value = ""
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283082) & util.PSTR(1)).Value = 0
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283092) & util.PSTR(1)).Value = 0
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283108) & util.PSTR(1)).Value = n공급가액
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283120) & util.PSTR(1)).Value = n부가세
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283132) & util.PSTR(1)).Value = ""
        For k2 As Integer = 2 To 4
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283146) & util.PSTR(k2)).Value = ""
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283160) & util.PSTR(k2)).Value = ""
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283174) & util.PSTR(k2)).Value = ""
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283186) & util.PSTR(k2)).Value = 0
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283196) & util.PSTR(k2)).Value = 0
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283212) & util.PSTR(k2)).Value = 0
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283224) & util.PSTR(k2)).Value = 0
            cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283236) & util.PSTR(k2)).Value = ""
        Next
        ' Header total rebuilt from the two derived amounts. Because of how n부가세 is computed,
        ' this equals the grid total, for example 909 + 91 = 1,000.
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283250)).Value = n공급가액 + n부가세
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283268)).Value = 0
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283284)).Value = 0
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283294)).Value = 0
        ' Same supplier helper as above, but with True as its fourth argument.
        cms.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283308)).Value = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283330), "", s회사번호, True, 0)

        ' Only the two command executions are guarded. A failure in either one returns False
        ' and leaves the grid cell unchanged.
        Try
            ' The first command runs with ExecuteNonQuery using the parameters set above.
            ' Nothing here rolls back its work if the second command then fails.
            cms.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1283342)
            cms.ExecuteNonQuery()

            ' The second command reuses cms, so it sees the same parameter values in the same
            ' positional order as the first.
            cms.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1284636)
            ' ExecuteScalar returns the first column of the first row. No row gives Nothing,
            ' which CStr turns into an empty string, while a DBNull result makes CStr throw,
            ' and that is caught below.
            shX.Cells(nRow, fp외부유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1284674), True, True)).Text = CStr(cms.ExecuteScalar())
        Catch ex As Exception
            ' The error text is built from ex.Message and then the function returns False, so
            ' the caller gets only the Boolean.
            Dim s오류 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1284698) & ex.Message
            Return False
        Finally
            cms.Dispose()
        End Try

        shX = Nothing
        ' Reached only when both commands succeeded and the result has been written into row
        ' nRow.
        Return True
    End Function
End Class
