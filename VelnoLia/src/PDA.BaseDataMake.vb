' Builds the base data for the handheld device: it fills six in-memory tables from config
' settings, form controls and database queries, writes them as two XML files with inline schemas,
' and copies both files to the device through airj. F기초자료만들기 is the only method here, and the
' base-data button in PDA.BaseDataDownload starts it on a new thread once that handler has copied
' its own two files. The tables live in form fields (airo, airu, airr, airl, airq, airt, plus airp
' and airs for raw query results), so they outlast the call and code outside this method can reach
' them. One connection, MDB, serves every query and the closing work-log entry. It is opened
' before the first query and closed in the outer Finally. Each stage is recorded by setting aisa
' and aisb.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports VatCommLib
Imports System.Runtime.InteropServices.Marshal
Imports System.Xml

Partial Public Class PDA
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs the export in a fixed order: settings rows, employees, items with stock, customers, the
    ''' optional price and history helpers, and then XML writing and copying. Once MDB is open, only
    ''' two blocks catch exceptions: the item query block and the export block. A failure anywhere
    ''' else leaves the method through the outer Finally, which closes MDB, and no message is shown
    ''' from this method.
    ''' </summary>
    Public Sub F기초자료만들기()
        ' When this runtime check returns True, the method returns before it builds any table or
        ' opens the connection, so the fields from an earlier run stay unchanged.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(15664) Then Exit Sub

        ' PBar1.Maximum is set to 3, one step for each data stage. aisa is a separate step counter
        ' that restarts at 0 and reaches 3 when the customer stage begins. aisb holds the label of
        ' the current stage.
        With PBar1
            .Maximum = 3
            aisa = 0
        End With

        aisa = aisa + 1
        aisb = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970096)
        ' TOPWINDOW is the folder path on the device, made from airy plus a fixed looked-up piece.
        ' Both output files are copied under it at the end.
        Dim TOPWINDOW As String = airy & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970120)
        Dim MDB As New OleDbConnection(config.ConnStr)
        Dim dataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim PK As String, WPK As String
        Dim LST As Integer, ku As Integer, j As Integer, i As Integer, WKY As String
        Dim DTE As DataColumn, DSE As DataSet, DS1 As DataSet
        Dim DRE As DataRow, K As Integer, p As Integer, bkey(0) As DataColumn
        Dim DV2 As DataView, QR1 As String, DR5 As DataRow, WS단가선택 As String, DT1 As DataTable
        Dim 지점코드 As Integer, 현재고 As Integer
        Dim LONGARR() As Integer
        Dim 전송내역 As String

        Dim LINECNT As Integer

        ' airo only gets its three columns here. No rows are added to it in this method, but it
        ' still goes into the first export file and into the total row count.
        airo = New DataTable
        airo.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970138)
        DTE = New DataColumn
        ' Every column type comes from System.Type.GetType on a looked-up type name, so that text
        ' must be a type name the runtime can resolve.
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970152))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970180)
        airo.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970200))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970230)
        airo.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970242))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970274)
        airo.Columns.Add(DTE)

        ' airu is built the same way as airo, with eleven columns, and this method adds no rows to
        ' it either. It goes into the first export file next to the item and customer tables.
        airu = New DataTable
        airu.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970288)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970306))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970336)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970350))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970378)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970388))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970416)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970428))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970456)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970468))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970496)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970512))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970540)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970560))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970592)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970600))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970632)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970646))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970678)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970688))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970720)
        airu.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970730))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970760)
        airu.Columns.Add(DTE)

        '=======================================================================
        ' CFG는 RIB 단일화
        '=======================================================================
        airr = New DataTable
        ' airr is a three-column table of named settings. Each row below sets two of its columns:
        ' a looked-up name and a value from config or the form. The table is written to the second
        ' export file together with airl.
        airr.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970772)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970788))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970818)
        airr.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970838))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970868)
        airr.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970888))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970918)
        airr.Columns.Add(DTE)
        ' Company values from config come first, one row per value, and each row is added in the
        ' same statement that fills it.
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970936)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970956)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970978)) = config.svCOMPANY : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970998)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971018)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971038)) = config.svCOMPNO : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971058)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971078)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971100)) = config.svCOMPTEL : airr.Rows.Add(DR5)

        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971120)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971140)
        ' These four rows all take their value from VatUtil.sv공급자대체, called with the same trailing
        ' arguments ("", "", False, 0). Only the looked-up first argument differs from row to row.
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971162)) = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971182), "", "", False, 0) : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971190)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971210)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971230)) = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971250), "", "", False, 0) : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971262)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971282)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971304)) = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971324), "", "", False, 0) : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971332)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971352)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971376)) = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971396), "", "", False, 0) : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971404)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971424)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971446)) = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971466), "", "", False, 0) : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971474)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971494)
        ' config.xxJIEA is stored as a setting here. The same value also sets how many per-branch
        ' rows the loop further down adds.
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971510)) = config.xxJIEA : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971530)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971550)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971570)) = config.svFJIJOM : airr.Rows.Add(DR5)

        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971590)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971610)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971628)) = config.svFBUGA : airr.Rows.Add(DR5)

        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971648)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971668)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971690)) = config.svFBANOL3 : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971710)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971730)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971750)) = config.svFBANOL : airr.Rows.Add(DR5)

        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971770)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971790)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971810)) = config.cfgFWORK : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971830)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971850)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971878)) = config.cfgFJUNINP17 : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971898)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971918)
        ' This stores cb단가처리법.SelectedIndex as it is, 0-based, while the rest of the method
        ' compares SelectedIndex + 1. For example, the fourth price method is stored as 3.
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971936)) = cb단가처리법.SelectedIndex : airr.Rows.Add(DR5)

        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971956)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971976)
        ' Checked.ToString() stores the text "True" or "False", not a Boolean value.
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2971996)) = ck윈도우모바일.Checked.ToString() : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972016)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972036)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972052)) = ck지점고정.Checked.ToString()
        ' And evaluates both sides. The selected branch index is stored only when the fixed-branch
        ' box is both enabled and checked; otherwise a fixed looked-up text is stored. The checked
        ' state alone has already gone into the other column either way, so a disabled but checked
        ' box stores "True" together with the fallback text.
        If ck지점고정.Enabled = True And ck지점고정.Checked = True Then
            DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972072)) = cb지점.SelectedIndex
        Else
            DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972090)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972108)
        End If : airr.Rows.Add(DR5)
        DR5 = airr.NewRow()
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972116)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972136)
        DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972152)) = ck사원고정.Checked.ToString()
        ' This follows the same rule as the branch row above, except that an enabled and checked
        ' fixed-employee box stores 0 rather than a selected index.
        If ck사원고정.Enabled = True And ck사원고정.Checked = True Then
            DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972172)) = 0
        Else
            DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972190)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972208)
        End If : airr.Rows.Add(DR5)
        ' Adds one row per branch, for p = 1 to xxJIEA. Each row holds a prefix joined to
        ' STRZERO(p, 3), config.OUTARR(p), and entry p - 1 of cb지점. cb지점 must hold at least xxJIEA
        ' items, or Items(p - 1) throws. With xxJIEA = 3 the loop reads OUTARR(1..3) and
        ' Items(0..2); with 0 it adds no rows.
        For p = 1 To config.xxJIEA
            DR5 = airr.NewRow()
            DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972216)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972236) & util.STRZERO(p, 3)
            DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972242)) = config.OUTARR(p)
            DR5(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972262)) = cb지점.Items(p - 1)
            airr.Rows.Add(DR5)
        Next p
        '=======================================================================

        airl = New DataTable
        airl.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972280)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972288))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972316)
        ' The first column of airl is Unique, and its primary key is then set to the column named
        ' by the lookup. A query row that repeats a unique value makes Rows.Add in the loop below
        ' throw ConstraintException, and nothing in that loop catches it.
        DTE.Unique = True
        airl.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972328))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972358)
        airl.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972370))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972400)
        airl.Columns.Add(DTE)
        ' bkey is a one-element array that is reused to set the keys of airl, airq and airt in
        ' turn.
        bkey(0) = airl.Columns(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972410))
        airl.PrimaryKey = bkey
        '
        QR1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972422)
        ' The employee range is built from the sort combo's index + 1 and the two range boxes,
        ' which go to MainUt.NTXSEL. Of the three results taken, only XARR(0) is read before these
        ' variables are set again, as WSTAT2 in the range query.
        LST = cb사원정렬.SelectedIndex + 1
        PK = tb사원시작범위.Text
        WPK = tb사원끝범위.Text
        Dim XARR() As String = MainUt.NTXSEL(QR1, LST, PK, WPK)
        Dim WSTAT As String, WSTAT1 As String, WSTAT2 As String
        WSTAT2 = XARR(0)
        WSTAT1 = XARR(1)
        WSTAT = XARR(2)
        Dim WS사원 As String

        ' Picks the employee query. With the fixed-employee box checked, drRIGHT(cb사원.Text, 5) is
        ' appended. With both range boxes empty, a fixed query text is used. Otherwise WSTAT2 is
        ' appended. The empty test needs both boxes blank, so filling only the start box already
        ' selects the range query.
        If ck사원고정.Checked = True Then
            WS사원 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972430) & util.drRIGHT(cb사원.Text, 5)
        Else
            If tb사원시작범위.Text = "" And tb사원끝범위.Text = "" Then
                WS사원 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972514)
            Else
                WS사원 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972574) & WSTAT2
            End If
        End If

        ' MDB is opened once at this point. From here on, the Finally at the end of the method
        ' closes it on every exit, including the early Exit Sub after an item-query error and a
        ' normal finish.
        MDB.Open()
        Try
        dataAdapter = New OleDb.OleDbDataAdapter(WS사원, MDB)
        DT1 = New DataTable
        ' Each result row copies three columns into airl. NullToStr turns a database null into
        ' text, and TrimEnd then drops trailing white space from the second and third values.
        dataAdapter.Fill(DT1)
        For j = 0 To DT1.Rows.Count - 1
            With DT1.Rows(j) : DRE = airl.NewRow()
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972648)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972660))
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972672)) = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972684))).TrimEnd
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972696)) = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972706))).TrimEnd
                airl.Rows.Add(DRE) : End With
        Next j

        '=======================================================================
        airq = New DataTable
        ' airq is the item table, with 18 columns. Its first column is Unique, and its primary key
        ' is set after the tenth column has been added. Rows are added only in the item loop
        ' below.
        airq.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972716)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972728))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972756)
        DTE.Unique = True
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972768))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972798)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972812))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972842)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972854))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972884)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972894))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972926)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972940))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972972)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2972984))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973014)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973026))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973058)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973068))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973096)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973106))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973136)
        airq.Columns.Add(DTE)
        bkey(0) = airq.Columns(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973150))
        airq.PrimaryKey = bkey
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973162))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973194)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973206))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973238)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973250))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973282)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973294))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973326)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973338))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973370)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973382))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973414)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973428))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973460)
        airq.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973472))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973504)
        airq.Columns.Add(DTE)

        ' ku comes from the maximum-read box. An entry that drVAL reads as 0 becomes 100, and 250
        ' stays 250. ku is placed right after the first text piece of the item query (only when
        ' cfgFPART is blank or the looked-up value) and of both customer queries.
        ku = CInt(util.drVAL(tb최대읽기.Text, True))
        If ku = 0 Then ku = 100

        aisa = aisa + 1
        aisb = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973516)
        ' Price grades 1 to 8 each pick a looked-up column name. Grade 9, and no selection (LST
        ' 0), fall to Case Else. Grade 9 also triggers F최종매입단가만들기 after the customer stage.
        LST = cb단가등급.SelectedIndex + 1
        Select Case LST
            Case 1 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973540)
            Case 2 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973552)
            Case 3 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973564)
            Case 4 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973576)
            Case 5 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973588)
            Case 6 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973600)
            Case 7 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973614)
            Case 8 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973626)
            Case Else : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973638)
        End Select

        ' WKY is built by util.cYY from the year of config.x가상시계 and is placed into both customer
        ' queries. 현재고 reads OUTARR with the same 1-based branch index that the per-branch setting
        ' rows use.
        WKY = util.cYY(config.x가상시계.Year)
        지점코드 = cb지점.SelectedIndex + 1
        현재고 = config.OUTARR(cb지점.SelectedIndex + 1)

        '=======================================================================
        LST = cb품목정렬.SelectedIndex + 1
        PK = tb품목시작범위.Text
        WPK = tb품목끝범위.Text
        ' NTXITEM's results are read from indexes 1 to 3, not 0 to 2 as with NTXSEL, so the
        ' returned array must hold at least four entries.
        XARR = MainUt.NTXITEM(LST, PK, WPK)
        WSTAT2 = XARR(1)
        WSTAT1 = XARR(2)
        WSTAT = XARR(3)
        Dim WS재고배제, WS관리코드, WSELECT As String
        ' WS재고배제 starts from one looked-up text and is replaced when the box to leave out purchase
        ' prices is checked. Either way it is placed into QR1 below.
        WS재고배제 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973650)
        If ck입고가제외전송.Checked = True Then
            WS재고배제 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973662)
        End If

        ' WS관리코드 switches between two looked-up pieces, depending on whether the management-code
        ' box is checked. It is placed between fixed parts of every item query variant.
        If ck관리코드필요.Checked = True Then
            WS관리코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973684)
        Else
            WS관리코드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973816)
        End If

        ' Price method 4 builds the item query without WS단가선택, because the price column is then
        ' chosen again for each row inside the item loop. Every other method splices in the grade
        ' column picked above.
        If cb단가처리법.SelectedIndex + 1 = 4 Then
            QR1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2973914) & WS재고배제 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974046)
        Else
            QR1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974124) & WS단가선택 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974256) & WS재고배제 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974264)
        End If

        Try
            ' If cfgFPART is blank or equals a looked-up value, the variants that carry ku are
            ' used; otherwise the variants without it. Each case then splits on whether both item
            ' range boxes are empty, and only the range variants append WSTAT2. Because Or
            ' evaluates both sides, a cfgFPART of Nothing throws at Trim(), and the Catch below
            ' handles that.
            If config.cfgFPART.Trim() = "" Or config.cfgFPART = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974340) Then
                If tb품목시작범위.Text = "" And tb품목끝범위.Text = "" Then
                    WSELECT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974350) & ku & QR1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974376) & WS관리코드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974414)
                Else
                    WSELECT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974448) & ku & QR1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974474) & WS관리코드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974512) & WSTAT2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974526)
                End If
            Else
                If tb품목시작범위.Text = "" And tb품목끝범위.Text = "" Then
                    WSELECT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974560) & QR1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974578) & WS관리코드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974616)
                Else
                    WSELECT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974650) & QR1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974668) & WS관리코드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974706) & WSTAT2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974720)
                End If
            End If

            ' airp receives the raw item rows. These rows are filtered and copied into airq, and
            ' are not exported themselves.
            dataAdapter = New OleDb.OleDbDataAdapter(WSELECT, MDB)
            airp = New DataTable
            dataAdapter.Fill(airp)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' LINECNT is set to 1 here and replaced by the total row count after the export.
        LINECNT = 1

        ' This is the fixed-branch path, taken when the box is checked and the branch value is
        ' above 0. Under Option Strict Off, 현재고 is stored into WSTAT1 as text, for example 12
        ' becomes "12". LONGARR gets that one value as its only element, which the stock sum
        ' matches against.
        If ck지점고정.Checked = True And 현재고 > 0 Then
            WSTAT1 = ""
            WSTAT1 = 현재고
            LONGARR = New Integer() {현재고}
            '----------------------------------
            QR1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974754) & util.cYY(config.x가상시계.Year) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974856) & WSTAT1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974916)
            dataAdapter = New OleDb.OleDbDataAdapter(QR1, MDB)
            DT1 = New DataTable
            dataAdapter.Fill(DT1)
            Dim 오늘현재고 As New C매장재고(DT1)
            오늘현재고.F지점현재고산출(MDB, WSTAT1)
            ' Sorting DT1's default view is required here: DataView.Find in the item loop searches
            ' by the sort key and throws if no sort is set.
            DT1.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974922)
            '----------------------------------
        Else
            ' When svFJEGO is below 1 and the fixed-branch path is not taken, DT1 is replaced by a
            ' new table that is handed to C본사재고. The fallback lookup in the item loop searches
            ' that table.
            If config.svFJEGO < 1 Then
                DT1 = New DataTable
                Dim 본사재고 As New C본사재고(DT1)
                본사재고.F본사현재고산출(MDB)
            End If
        End If

        ' K takes the first looked-up item column. Under Option Strict Off a database null cannot
        ' convert to Integer, so such a row throws here.
        For j = 0 To airp.Rows.Count - 1
            With airp.Rows(j) : K = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974944))
                ' Rows for which MainUt.PART_FOUND returns False are left out of airq.
                If MainUt.PART_FOUND(K, .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974956))) Then
                    DRE = airq.NewRow()
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974976)) = K
                    ' NullToStr turns a null into text before drLEFT is applied with 40 here and
                    ' with 16 for the next two columns.
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2974988)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975002))), 40)
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975016)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975028))), 16)
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975040)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975050))), 16)
                    ' For price method 4, WS단가선택 is chosen again for every row from a second set
                    ' of looked-up names. Other methods keep the column chosen before the query.
                    ' The column read next must exist in airp, or .Item throws.
                    If cb단가처리법.SelectedIndex + 1 = 4 Then
                        Select Case cb단가등급.SelectedIndex + 1
                            Case 1 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975060)
                            Case 2 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975072)
                            Case 3 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975084)
                            Case 4 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975096)
                            Case 5 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975108)
                            Case 6 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975120)
                            Case 7 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975134)
                            Case 8 : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975146)
                            Case Else : WS단가선택 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975158)
                        End Select
                    End If
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975170)) = .Item(WS단가선택)
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975184)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975196))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975208)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975220))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975232)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975244))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975256)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975268))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975280)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975292))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975304)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975318))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975332)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975344))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975356)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975368))
                    ' The stock column is filled by one of four paths. On the fixed-branch path it
                    ' is summed from DT1. When svFJEGO is 2 or 1, it is copied from a different
                    ' airp column for each value. Otherwise it is looked up in DT1 and set to 0
                    ' when the item is not found.
                    If ck지점고정.Checked = True And 현재고 > 0 Then
                        DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975380)) = 0
                        DV2 = DT1.DefaultView
                        ' Walks forward from the found row while the compared column still equals
                        ' K, which relies on the sort set earlier keeping equal keys together. It
                        ' adds the values of rows whose branch value appears in LONGARR, that is,
                        ' equals 현재고. Example: three rows for item 501, two of them for the chosen
                        ' branch with 4 and 6, give 0 + 4 + 6 = 10.
                        p = DV2.Find(K)
                        If p > -1 Then
                            For i = p To DV2.Count - 1
                                If DV2(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975392)) <> K Then Exit For
                                If Array.IndexOf(LONGARR, DV2(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975414))) > -1 Then
                                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975428)) += util.NullToNum(DV2(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975440)))
                                End If
                            Next i
                        End If
                        DV2 = Nothing
                    ElseIf config.svFJEGO = 2 Then
                        DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975454)) = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975466)))
                    ElseIf config.svFJEGO = 1 Then
                        DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975480)) = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975492)))
                    Else
                        DV2 = DT1.DefaultView
                        p = DV2.Find(K)
                        If p > -1 Then
                            ' NullToNum turns a null stock value from the found row into a number.
                            ' An item with no matching row keeps 0.
                            DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975506)) = util.NullToNum(DV2(p)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975518)))
                        Else
                            DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975532)) = 0
                        End If
                        DV2 = Nothing
                    End If
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975544)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975556))), 16)
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975568)) = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975578)))
                    '자료의 일치를 위해
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975588)) = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975598)))
                    DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975608)) = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975622)))
                    ' A row that repeats a value in airq's unique or key column makes Rows.Add
                    ' throw. That exception is not caught here; only the outer Finally runs.
                    airq.Rows.Add(DRE)
                End If : End With
        Next j

        '=======================================================================
        aisa = aisa + 1
        ' The customer stage begins. airt gets nine columns, with the first one Unique and a
        ' primary key set from a looked-up column name.
        aisb = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975636)
        airt = New DataTable
        airt.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975662)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975676))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975704)
        DTE.Unique = True
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975716))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975746)
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975760))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975790)
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975802))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975832)
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975842))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975874)
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975888))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975918)
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975932))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975960)
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2975972))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976000)
        airt.Columns.Add(DTE)
        DTE = New DataColumn
        DTE.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976010))
        DTE.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976038)
        airt.Columns.Add(DTE)
        bkey(0) = airt.Columns(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976052))
        airt.PrimaryKey = bkey
        ' WKY is computed again with the same expression as before, so both customer queries use
        ' the current year of config.x가상시계.
        WKY = util.cYY(config.x가상시계.Year)
        '------------------------------------------------------------
        QR1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976064)
        LST = cb거래처정렬.SelectedIndex + 1
        PK = tb거래처시작범위.Text
        WPK = tb거래처끝범위.Text
        ' NTXSEL builds the customer range from the customer sort combo and range boxes. XARR(0)
        ' is passed through util.STRT before it is used as WSTAT2 in the range query.
        XARR = MainUt.NTXSEL(QR1, LST, PK, WPK)
        WSTAT2 = util.STRT(XARR(0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976074), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976086))
        WSTAT1 = XARR(1)

        '------------------------------------------------------------
        If tb거래처시작범위.Text = "" And tb거래처끝범위.Text = "" Then
            ' Both variants place ku and WKY. Only the range variant, used when at least one range
            ' box has text, appends WSTAT2.
            QR1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976104) & ku & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976130) & WKY & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976304)

        Else
            QR1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976450) & ku & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976476) & WKY & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976650) & WSTAT2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976776)
        End If

        dataAdapter = New OleDb.OleDbDataAdapter(QR1, MDB)
        airs = New DataTable
        ' airs keeps the raw customer rows. Each row is copied into airt: several text columns go
        ' through drLEFT with 16, and the last two go through NullToNum so that nulls become
        ' numbers.
        dataAdapter.Fill(airs)
        For j = 0 To airs.Rows.Count - 1
            With airs.Rows(j) : DRE = airt.NewRow()
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976810)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976822))
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976834)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976848))), 16)
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976862)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976874))), 16)
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976886)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976896))), 16)
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976906)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976920))
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976934)) = util.drLEFT(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976948))), 16)
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976962)) = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976974))
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976986)) = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2976996)))
                DRE(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977006)) = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977020)))
                airt.Rows.Add(DRE) : End With
        Next j
        ' Both default-view sorts are set before the price and history helpers below are called,
        ' so any lookup those helpers make through these views uses this order.
        airt.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977034)

        airq.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977046)
        ' Price method 1, and any value outside 1 to 4, calls no helper. Methods 2, 3 and 4 each
        ' call their own helper with a looked-up argument.
        Select Case cb단가처리법.SelectedIndex + 1
            Case 1
            Case 2 : F최종매출단가만들기(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977058))
            Case 3 : F거래처특별단가(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977072))
            Case 4 : F거래처별단가등급(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977086))
        End Select

        If cb단가등급.SelectedIndex + 1 = 9 Then F최종매입단가만들기(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977100))
        ' Trade history is added only when its box is checked. The period radio button chooses the
        ' period-based routine; otherwise the payment-based routine is used.
        If ck거래내역송신.Checked = True Then
            If rd기간지정.Checked = True Then
                F거래내역_기간기준(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977114))
            Else
                F거래내역_입금기준(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977128))
            End If
        End If

        ' DS1 holds the item, customer, airo and airu tables, and DSE holds the settings and
        ' employee tables. A DataTable can belong to only one DataSet, and these Adds succeed
        ' because every table was created new during this call.
        DS1 = New DataSet
        DS1.Tables.Add(airo)
        DS1.Tables.Add(airu)
        DS1.Tables.Add(airq)
        DS1.Tables.Add(airt)
        DSE = New DataSet
        DSE.Tables.Add(airr)
        DSE.Tables.Add(airl)
        Try
            ' The counter restarts for the export stage. Maximum stays 3, but aisa only reaches 2
            ' in this block.
            PBar1.Maximum = 3
            aisa = 0
            aisa = aisa + 1
            aisb = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977142)
            ' XmlTextWriter with Nothing as the encoding writes UTF-8. WriteSchema puts the table
            ' schema into the file, so the column types travel with the data. The Using block
            ' closes the file before the copy that follows.
            Using XW2 As New XmlTextWriter(config.XDIR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977172), Nothing)
                DS1.WriteXml(XW2, XmlWriteMode.WriteSchema)
            End Using
            ' Copies the file to the device folder in TOPWINDOW through airj, overwriting an
            ' existing file. airj is the same object the button handler's mRapi takes when that
            ' field was still Nothing.
            airj.CopyFileToDevice(config.XDIR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977194), TOPWINDOW & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977216), True)

            aisa = aisa + 1
            aisb = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977238)
            ' The second file, holding settings and employees, is written and copied the same way
            ' as the first.
            Using XW1 As New XmlTextWriter(config.XDIR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977268), Nothing)
                DSE.WriteXml(XW1, XmlWriteMode.WriteSchema)
            End Using
            airj.CopyFileToDevice(config.XDIR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977292), TOPWINDOW & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977316), True)

            ' aisc is set to True only after both files have been written and copied.
            aisc = True
            ' LINECNT is the sum of the row counts of all six exported tables. For example, 0 + 0
            ' + 120 + 35 + 20 + 8 gives 183.
            LINECNT = airo.Rows.Count + airu.Rows.Count + airq.Rows.Count + airt.Rows.Count + airr.Rows.Count + airl.Rows.Count
            전송내역 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977340) & airq.Rows.Count & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977350) & airt.Rows.Count & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977366) & airl.Rows.Count & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977380) & airr.Rows.Count & _
            ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977394) & airo.Rows.Count & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977408) & airu.Rows.Count
            ' The work log is written through MDB, which is still open because the Finally that
            ' closes it runs after this block.
            MainUt.F작업로그기록(MDB, 전송내역, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977422), False, "", 0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977454))
            MsgBox(전송내역 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977460), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977468))
        Catch ex As Exception
            ' A failure while writing, copying or logging is shown in a message and aisc is not
            ' set. If the second copy fails, the first file may already be on the device.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2977498))
        End Try
        Finally
            ' The connection is closed on every path after it was opened, including the early exit
            ' from the item query.
            MDB.Close()
        End Try
    End Sub
End Class
