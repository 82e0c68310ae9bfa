Option Strict Off
Option Explicit On

Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True both before and after the layout restore and first data read at the end of Load.
    ''' </summary>
    Private ehr As Boolean 'true 정상처리

    ''' <summary>
    ''' Packed layout string read in ID_READ. Closing rebuilds the same format and writes it back
    ''' only when it differs from this value, so an unchanged layout causes no config write.
    ''' </summary>
    Private ehv As String   '환경설정값#1
    ''' <summary>
    ''' Lookup key passed to util.cfgRead. It is also the fallback content of ehv when the stored
    ''' value is blank.
    ''' </summary>
    Private ehw As String   '환경설정키
    ''' <summary>
    ''' Section name passed to both util.cfgRead in ID_READ and util.cfg in Closing.
    ''' </summary>
    Private ehx As String   '환경설정구역
    ''' <summary>
    ''' Tail of ehv from character 19 on: three characters of Panel1 height, then three characters
    ''' per grid column width.
    ''' </summary>
    Private ehy As String 'AGA  '컬럼


    '프린트 관련==========

    ''' <summary>
    ''' Built over Fp세부 in Load from ehz's field table, so both grids share one column layout and
    ''' ehz.pos serves lookups on either grid.
    ''' </summary>
    Private eia As fp유틸

    ''' <summary>
    ''' Item lists bound as DataSource in Load: eic to cb제품명, eid to cb사용기한, eie to cb딜러지정, eif to
    ''' cb딜러필터, eig to cb정렬. eic must hold at least two items because Load selects index 1.
    ''' </summary>
    Private eic() As String
    Private eid() As String
    Private eie() As String
    Private eif() As String
    Private eig() As String

    Private Sub DeskAspPermit_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restoring the normal state first makes Height, Width, Top and Left report the normal
        ' window bounds, not the maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal

        Dim i As Integer 'loop 

        Dim iData As String

        iData = ""

        ' Fields are appended in the widths ID_READ slices them: height 4, width 4, top 5, left 5,
        ' Panel1 height 3, then 3 per column. The main grid's first column width therefore starts
        ' at character 22.
        iData = iData & util.drSTR(Me.Height, 4)
        iData = iData & util.drSTR(Me.Width, 4)
        iData = iData & util.drSTR(Me.Top, 5)
        iData = iData & util.drSTR(Me.Left, 5)
        iData = iData & util.drSTR(Panel1.Height, 3)
        For i = 0 To FpS.Columns.Count - 1
            iData = iData & util.drSTR(FpS.Columns(i).Width, 3)
        Next
        ' The detail grid widths follow the main grid's. ID_READ reads only as many entries as FpS
        ' has columns and applies each entry to both grids.
        For i = 0 To FpS세부.Columns.Count - 1
            iData = iData & util.drSTR(FpS세부.Columns(i).Width, 3)
        Next

        'db write
        If ehr AndAlso ehv <> iData Then
            util.cfg(ehx, iData)
        End If

    End Sub

    ''' <summary>
    ''' Binds combo lists, checks the key limit, applies role rules, defines both grids from one
    ''' field table, then restores the saved layout and reads data. The field table must be set and
    ''' fp정의 called before any ehz.pos lookup below.
    ''' </summary>
    Private Sub DeskAspPermit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        Fp세부.ContextMenu = ContextMenu2

        cb정렬.DataSource = eig
        cb딜러지정.DataSource = eie
        cb딜러필터.DataSource = eif


        cb사용기한.DataSource = eid

        cb제품명.DataSource = eic
        ' Throws if eic has fewer than two items.
        cb제품명.SelectedIndex = 1

        ' The default expiry is 30 years after the server clock.
        dt1.Value = config.x서버시계.AddYears(30)

        ' The server date, formatted by util.DTOC4, is compared as a string with config.KEYLIMIT.
        ' If it is greater, a critical message is shown and the form closes before any grid setup
        ' or data read.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox(StringTable.GetString(567292), MsgBoxStyle.Critical, StringTable.GetString(567312))
            Me.Close()
            Exit Sub
        End If


        If p거래처코드 > 0 Then
            Me.tb거래처.Text = DBUtil.GuraeRead(StringTable.GetString(567336), p거래처코드, False, False).거래처명
            Me.rd전체.Checked = True
            Me.cb정렬.SelectedIndex = 2
        Else
            Me.rd유효.Checked = True
            Me.ckERPonly.Checked = True
        End If

        ' Role gate: one xJIGWON value keeps bt삭제 and allows up to 99 users. Three xJIGWON명 values
        ' allow 99 but hide bt삭제. Every other role is capped at 20 and also loses the three 출고현황
        ' menu items.
        If config.xJIGWON = StringTable.GetString(567360) Then
            Me.up사용자수.Maximum = New Decimal(99)
        ElseIf config.xJIGWON명 = StringTable.GetString(567366) OrElse config.xJIGWON명 = StringTable.GetString(567376) OrElse config.xJIGWON명 = StringTable.GetString(567386) Then
            Me.up사용자수.Maximum = New Decimal(99)


            Me.bt삭제.Visible = False
        Else
            Me.up사용자수.Maximum = New Decimal(20)


            Me.bt삭제.Visible = False
            Me.ctm당일출고현황.Visible = False
            Me.ctm당월출고현황.Visible = False
            Me.ctm전체출고현황.Visible = False
        End If
        ' The context menu's delete item copies bt삭제's visibility, so both delete entries are
        ' shown or hidden together.
        Me.ctm삭제.Visible = Me.bt삭제.Visible

        'B===========================
        ehz = New fp유틸(Fp)
        fp_1 = ehz
        With ehz
            Dim aData(,) As String
            ' Field table of 31 rows (0 to 30) by three columns. Column 0 takes a string table
            ' entry on every row, column 1 is always empty, and column 2 is filled only for rows
            ' 14 and 18.
            ReDim aData(30, 2)
            aData(0, 0) = StringTable.GetString(567396)
            aData(0, 1) = ""
            aData(0, 2) = ""
            aData(1, 0) = StringTable.GetString(567404)
            aData(1, 1) = ""
            aData(1, 2) = ""
            aData(2, 0) = StringTable.GetString(567416)
            aData(2, 1) = ""
            aData(2, 2) = ""
            aData(3, 0) = StringTable.GetString(567424)
            aData(3, 1) = ""
            aData(3, 2) = ""
            aData(4, 0) = StringTable.GetString(567434)
            aData(4, 1) = ""
            aData(4, 2) = ""
            aData(5, 0) = StringTable.GetString(567446)
            aData(5, 1) = ""
            aData(5, 2) = ""
            aData(6, 0) = StringTable.GetString(567456)
            aData(6, 1) = ""
            aData(6, 2) = ""
            aData(7, 0) = StringTable.GetString(567466)
            aData(7, 1) = ""
            aData(7, 2) = ""
            aData(8, 0) = StringTable.GetString(567474)
            aData(8, 1) = ""
            aData(8, 2) = ""
            aData(9, 0) = StringTable.GetString(567482)
            aData(9, 1) = ""
            aData(9, 2) = ""
            aData(10, 0) = StringTable.GetString(567496)
            aData(10, 1) = ""
            aData(10, 2) = ""
            aData(11, 0) = StringTable.GetString(567512)
            aData(11, 1) = ""
            aData(11, 2) = ""
            aData(12, 0) = StringTable.GetString(567522)
            aData(12, 1) = ""
            aData(12, 2) = ""
            aData(13, 0) = StringTable.GetString(567536)
            aData(13, 1) = ""
            aData(13, 2) = ""
            aData(14, 0) = StringTable.GetString(567548)
            aData(14, 1) = ""
            aData(14, 2) = StringTable.GetString(567562)
            aData(15, 0) = StringTable.GetString(567576)
            aData(15, 1) = ""
            aData(15, 2) = ""
            aData(16, 0) = StringTable.GetString(567590)
            aData(16, 1) = ""
            aData(16, 2) = ""
            aData(17, 0) = StringTable.GetString(567604)
            aData(17, 1) = ""
            aData(17, 2) = ""
            aData(18, 0) = StringTable.GetString(567612)
            aData(18, 1) = ""
            aData(18, 2) = StringTable.GetString(567626)
            aData(19, 0) = StringTable.GetString(567640)
            aData(19, 1) = ""
            aData(19, 2) = ""
            aData(20, 0) = StringTable.GetString(567654)
            aData(20, 1) = ""
            aData(20, 2) = ""
            aData(21, 0) = StringTable.GetString(567662)
            aData(21, 1) = ""
            aData(21, 2) = ""
            aData(22, 0) = StringTable.GetString(567672)
            aData(22, 1) = ""
            aData(22, 2) = ""
            aData(23, 0) = StringTable.GetString(567690)
            aData(23, 1) = ""
            aData(23, 2) = ""
            aData(24, 0) = StringTable.GetString(567704)
            aData(24, 1) = ""
            aData(24, 2) = ""
            aData(25, 0) = StringTable.GetString(567714)
            aData(25, 1) = ""
            aData(25, 2) = ""
            aData(26, 0) = StringTable.GetString(567726)
            aData(26, 1) = ""
            aData(26, 2) = ""
            aData(27, 0) = StringTable.GetString(567742)
            aData(27, 1) = ""
            aData(27, 2) = ""
            aData(28, 0) = StringTable.GetString(567762)
            aData(28, 1) = ""
            aData(28, 2) = ""
            aData(29, 0) = StringTable.GetString(567784)
            aData(29, 1) = ""
            aData(29, 2) = ""
            aData(30, 0) = StringTable.GetString(567806)
            aData(30, 1) = ""
            aData(30, 2) = ""
            .spFIELD = aData
        End With

        ' An empty two-dimensional array, so no extension rows, set before fp정의 builds the grid
        ' from spFIELD.
        ehz.spEXTEND = New String(-1, -1) {}
        ehz.fp정의(False, True)

        eia = New fp유틸(Fp세부)
        fp세부_1 = eia
        With eia
            ' Takes ehz's field table, giving Fp세부 the same columns as Fp.
            .spFIELD = ehz.spFIELD
            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With

        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        With FpS
            .Rows.[Default].Resizable = False
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            .ColumnHeader.Columns(0, FpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .ColumnHeader.Columns(0, FpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            .FrozenColumnCount = 1
            .Columns(0, FpS.ColumnCount - 1).AllowAutoSort = True
            ' Every cell starts locked through the default style. Only the columns found here by
            ' header text through ehz.pos are unlocked, and selected header cells are coloured
            ' light green.
            .Columns(ehz.pos(StringTable.GetString(567824), True, True)).Locked = False
            .Columns(ehz.pos(StringTable.GetString(567832), True, True)).Locked = False
            .Columns(ehz.pos(StringTable.GetString(567846), True, True)).Locked = False
            .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(567862), True, True)).BackColor = Color.LightGreen
            .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(567870), True, True)).BackColor = Color.LightGreen
            .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(567884), True, True)).BackColor = Color.LightGreen

            ' For this one xJIGWON value, two more columns become editable and two more headers
            ' are coloured.
            If config.xJIGWON = StringTable.GetString(567900) Then
                .Columns(ehz.pos(StringTable.GetString(567906), True, True)).Locked = False
                .Columns(ehz.pos(StringTable.GetString(567916), True, True)).Locked = False
                .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(567928), True, True)).BackColor = Color.LightGreen
                .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(567938), True, True)).BackColor = Color.LightGreen
            End If


            .Columns(ehz.pos(StringTable.GetString(567950), True, True)).Font = New Font(StringTable.GetString(567964), 9, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
        End With
        'E===============================

        'B=============================== NORMAL
        Fp세부.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        With FpS세부
            .Rows.[Default].Resizable = False
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            ' The range size comes from FpS's column count, which holds because both grids were
            ' defined from the same field table.
            .ColumnHeader.Columns(0, FpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .ColumnHeader.Columns(0, FpS.ColumnCount - 1).CellType = util_Farpoint.TxtCell
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
            .FrozenColumnCount = 1
            .Columns(0, FpS.ColumnCount - 1).AllowAutoSort = True
            ' Detail grid columns are located through ehz, relying on the shared field table.
            .Columns(ehz.pos(StringTable.GetString(567972), True, True)).Locked = False
            .Columns(ehz.pos(StringTable.GetString(567980), True, True)).Locked = False
            .Columns(ehz.pos(StringTable.GetString(567994), True, True)).Locked = False
            .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(568010), True, True)).BackColor = Color.LightGreen
            .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(568018), True, True)).BackColor = Color.LightGreen
            .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(568032), True, True)).BackColor = Color.LightGreen

            If config.xJIGWON = StringTable.GetString(568048) Then
                .Columns(ehz.pos(StringTable.GetString(568054), True, True)).Locked = False
                .Columns(ehz.pos(StringTable.GetString(568064), True, True)).Locked = False
                .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(568076), True, True)).BackColor = Color.LightGreen
                .ColumnHeader.Cells(0, ehz.pos(StringTable.GetString(568086), True, True)).BackColor = Color.LightGreen
            End If


            .Columns(ehz.pos(StringTable.GetString(568098), True, True)).Font = New Font(StringTable.GetString(568112), 9, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
        End With
        'E===============================

        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = util_Farpoint.BlackSkin
            FpS세부.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            FpS.ActiveSkin = util_Farpoint.YellowSkin
            FpS세부.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If


        '임시================================
        If config.xJIGWON <> StringTable.GetString(568120) Then
            FpS.Columns(ehz.pos(StringTable.GetString(568126), True, True)).Visible = False
            FpS.Columns(ehz.pos(StringTable.GetString(568138), True, True)).Visible = False
            FpS.Columns(ehz.pos(StringTable.GetString(568156), True, True)).Visible = False
            FpS.Columns(ehz.pos(StringTable.GetString(568176), True, True)).Visible = False


            FpS세부.Columns(ehz.pos(StringTable.GetString(568196), True, True)).Visible = False
            FpS세부.Columns(ehz.pos(StringTable.GetString(568208), True, True)).Visible = False
            FpS세부.Columns(ehz.pos(StringTable.GetString(568226), True, True)).Visible = False
            FpS세부.Columns(ehz.pos(StringTable.GetString(568246), True, True)).Visible = False
            FpS세부.Columns(ehz.pos(StringTable.GetString(568268), True, True)).Visible = False
        End If

        ehr = True

        ' Restores size, position, panel height and column widths before the first data read fills
        ' the grids.
        ID_READ()
        주문조회_디비읽기(0)

        ehr = True 'END(필수)

    End Sub

    ''' <summary>
    ''' Called once from Load. Its fixed offsets must match the field widths written in Closing.
    ''' </summary>
    Private Sub ID_READ()
        ehw = StringTable.GetString(568290)
        ehx = StringTable.GetString(568420)
        ehv = util.cfgRead(ehx, ehw, "")
        ' A blank stored value falls back to ehw's text, which is then sliced with the same
        ' offsets.
        If ehv.Trim = "" Then ehv = ehw

        ' Passes top (characters 9–13), left (14–18), width (5–8) and height (1–4) from the layout
        ' string, in that order.
        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(ehv, 9, 5), True)), CInt(util.drVAL(util.SUBS(ehv, 14, 5), True)), CInt(util.drVAL(util.SUBS(ehv, 5, 4), True)), CInt(util.drVAL(util.SUBS(ehv, 1, 4), True)), False)

        ehy = util.SUBS(ehv, 19, 10000000)

        With Me

            Dim s As String
            s = ehy
            ' Panel1 height comes from the first three characters of ehy. The rest, from character
            ' 4 on, holds the column widths.
            Me.Panel1.Height = CInt(util.drVAL(util.SUBS(s, 1, 3), True))
            s = util.SUBS(s, 4, 10000000)
            Dim nCol As Integer
            Dim nColSize As Integer
            For nCol = 0 To FpS.Columns.Count - 1
                ' Column n's width sits at characters n*3+1 to n*3+3 of the remainder. For
                ' example, with "085120", column 0 gets 85 and column 1 gets 120.
                nColSize = CInt(util.drVAL(util.SUBS(s, nCol * 3 + 1, 3), True))
                ' A zero entry becomes width 2 instead of 0. The same width goes to the detail
                ' grid at the same index, so FpS세부 must have at least as many columns as FpS.
                FpS.Columns(nCol).Width = IIf(nColSize = 0, 2, nColSize)
                FpS세부.Columns(nCol).Width = IIf(nColSize = 0, 2, nColSize)
            Next

        End With
    End Sub


End Class
