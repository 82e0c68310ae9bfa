Imports FarPoint.Win.Spread.CellType
Imports System.Web
Imports System.Web.Mail
Imports FarPoint.Win.Spread.CellType.ComboBoxCellType
Imports StringProtection
Partial Public Class Desk용지택배승인
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once in Load by joining two fixed strings around the sheet's row count at that moment.
    ''' </summary>
    Dim ihp As String
    Dim m_발송완료목록() As String

    ''' <summary>
    ''' Combo cell types for three columns; Load attaches each one to its column and then fills its
    ''' items from ihz, iia and iib.
    ''' </summary>
    Dim ihw As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim ihx As FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim ihy As FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim ihz() As String
    Dim iia() As String
    Dim iib() As String

    Dim iii As Boolean
    ''' <summary>
    ''' Layout string that 창크기읽기 reads or defaults. FormClosing compares against it so that an
    ''' unchanged layout is not written back.
    ''' </summary>
    Dim m_화면설정값 As String
    Dim m_화면설정기본값 As String
    Dim m_화면설정키 As String
    Dim m_열너비설정 As String
    ''' <summary>
    ''' Grid helper built in Load. Its pos lookups resolve column indexes by field name, so they
    ''' only work after fp정의 has defined the columns from spFIELD.
    ''' </summary>
    Dim m_열위치 As fp유틸
    ''' <summary>
    ''' Saves the window bounds and every column width as one fixed-width string under the key m_화면설정키.
    ''' </summary>
    Private Sub Desk용지택배승인_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If StringDecoder.IsBlocked(3852) = True Then Exit Sub
        ' Restores the window first, so the saved height, width, top and left are the normal
        ' bounds rather than those of a maximized or minimized window.
        Me.WindowState = FormWindowState.Normal
        Dim ii As Integer
        Dim jjr2 As String = ""
        ' The fields are 4 characters each for height and width, 5 each for top and left, then 3
        ' per column. 창크기읽기 reads them back at positions 1, 5, 9, 14 and 19.
        jjr2 += util.drSTR(Me.Height, 4)
        jjr2 += util.drSTR(Me.Width, 4)
        jjr2 += util.drSTR(Me.Top, 5)
        jjr2 += util.drSTR(Me.Left, 5)
        For ii = 0 To Me.FpS.Columns.Count - 1
            jjr2 += util.drSTR(Me.FpS.Columns(ii).Width, 3)
        Next
        ' Writes only when the layout differs from what was loaded or defaulted, so simply opening
        ' and closing the form leaves the stored value alone.
        If m_화면설정값 <> jjr2 Then
            util.cfg(m_화면설정키, jjr2)
        End If
    End Sub
    Dim iiq As System.Collections.ArrayList
    ''' <summary>
    ''' Sets up the pickers, delete rights and licence check, then builds the grid, restores the
    ''' layout and finally calls search. The grid must be defined before any column is looked up or
    ''' resized.
    ''' </summary>
    Private Sub Desk용지택배승인_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If StringDecoder.IsBlocked(3856) = True Then Exit Sub
        Me.KeyPreview = True
        Me.cb발송완료.DataSource = m_발송완료목록
        Me.lb다운로드중.Visible = False
        ' All three date pickers start at the server clock rather than the local machine's time.
        Me.dt1.Value = config.x서버시계
        Me.dt2.Value = config.x서버시계
        Me.dt송장번호.Value = config.x서버시계

        ihp = StringDecoder.GetString(835410) & Me.FpS.RowCount & StringDecoder.GetString(835436)
        iiq = New System.Collections.ArrayList
        ' The delete button shows only when the staff name equals one of two fixed values.
        If config.xJIGWON명 = StringDecoder.GetString(835442) Or config.xJIGWON명 = StringDecoder.GetString(835452) Then
            Me.bt삭제.Visible = True
        Else
            Me.bt삭제.Visible = False
        End If


        ' Once the server date passes KEYLIMIT, the form warns and closes before the grid is
        ' built, so none of the later setup runs.
        If util.DTOC4(config.x서버시계) > config.KEYLIMIT Then
            MsgBox(StringDecoder.GetString(835462), MsgBoxStyle.Critical, StringDecoder.GetString(835482))
            Me.Close()
            Exit Sub
        End If

        m_열위치 = New fp유틸(Me.Fp)
        With m_열위치
            .spFIELD = New String(,) {
                {StringDecoder.GetString(835510), "", ""},
                {StringDecoder.GetString(835518), "", ""},
                {StringDecoder.GetString(835528), "", ""},
                {StringDecoder.GetString(835538), "", ""},
                {StringDecoder.GetString(835548), "", ""},
                {StringDecoder.GetString(835564), "", ""},
                {StringDecoder.GetString(835572), "", ""},
                {StringDecoder.GetString(835580), "", ""},
                {StringDecoder.GetString(835588), "", ""},
                {StringDecoder.GetString(835596), "", ""},
                {StringDecoder.GetString(835608), "", ""},
                {StringDecoder.GetString(835620), "", ""},
                {StringDecoder.GetString(835630), "", ""},
                {StringDecoder.GetString(835640), StringDecoder.GetString(835650), ""},
                {StringDecoder.GetString(835674), StringDecoder.GetString(835682), ""},
                {StringDecoder.GetString(835694), StringDecoder.GetString(835702), ""},
                {StringDecoder.GetString(835716), "", ""},
                {StringDecoder.GetString(835726), "", ""},
                {StringDecoder.GetString(835736), "", ""},
                {StringDecoder.GetString(835748), "", ""},
                {StringDecoder.GetString(835760), "", ""},
                {StringDecoder.GetString(835768), "", ""},
                {StringDecoder.GetString(835778), "", ""},
                {StringDecoder.GetString(835790), "", ""},
                {StringDecoder.GetString(835798), "", ""},
                {StringDecoder.GetString(835806), "", ""},
                {StringDecoder.GetString(835816), "", ""},
                {StringDecoder.GetString(835828), "", ""},
                {StringDecoder.GetString(835838), "", ""},
                {StringDecoder.GetString(835850), "", ""},
                {StringDecoder.GetString(835862), "", ""},
                {StringDecoder.GetString(835872), "", ""}
            }
        End With
        m_열위치.spEXTEND = New String(,) {}
        ' Builds the sheet columns from spFIELD. Every pos call below depends on this.
        m_열위치.fp정의(0, 1)

        Me.Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        Me.FpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.FpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        If config.cfgFCOLOR = 0 Then
            Me.FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.FpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
        End If

        Dim ch1, ch2 As FarPoint.Win.Spread.CellType.CheckBoxCellType
        ch1 = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        With ch1
            .ThreeState = False
            .TextTrue = StringDecoder.GetString(835890)
            .TextFalse = ""
        End With
        ' Column 0 becomes a two-state checkbox. The locking loop starts at 1, so this column
        ' stays editable.
        Me.FpS.Columns(0).CellType = ch1
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(835898), 1, 1)).Font = New Font(StringDecoder.GetString(835906), 14, FontStyle.Regular, GraphicsUnit.Point, CType(129, Byte))
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(835916), 1, 1)).ForeColor = Color.Red

        Dim ii As Integer
        For ii = 1 To Me.FpS.ColumnCount - 1
            Me.FpS.Columns(ii).AllowAutoSort = True
            ' Every column except these two is read-only and sortable.
            If ii <> m_열위치.pos(StringDecoder.GetString(835924), 1, 1) And ii <> m_열위치.pos(StringDecoder.GetString(835932), 1, 1) Then
                Me.FpS.Columns(ii).Locked = True
            End If
        Next
        ' Freezing pos + 1 columns keeps everything up to and including that column fixed while
        ' scrolling. For example, if pos returns 3, columns 0 to 3 stay in place.
        Me.FpS.FrozenColumnCount = m_열위치.pos(StringDecoder.GetString(835940), 1, 1) + 1
        ch2 = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        With ch2
            .ThreeState = False
            .TextTrue = StringDecoder.GetString(835948)
            .TextFalse = ""
        End With
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(835960), 1, 1)).CellType = ch2
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(835968), 1, 1)).CellType = ihw
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(835976), 1, 1)).CellType = ihx
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(835984), 1, 1)).CellType = ihy

        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(835994), 1, 1)).CellType = util_Farpoint.TxtCell
        ' All three pickers are non-editable and jump by single-character typing. Only the middle
        ' one shows up to 20 items when dropped down; the others show 10.
        ihw.Items = ihz
        ihw.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ihw.Editable = False
        ihw.MaxDrop = 10

        ihx.Items = iia
        ihx.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ihx.Editable = False
        ihx.MaxDrop = 20

        ihy.Items = iib
        ihy.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ihy.Editable = False
        ihy.MaxDrop = 10

        ' Unlocks two column ranges that the loop above had locked. It must come after the loop,
        ' or the loop would lock them again.
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(836004), 1, 1), m_열위치.pos(StringDecoder.GetString(836012), 1, 1)).Locked = False
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(836024), 1, 1), m_열위치.pos(StringDecoder.GetString(836032), 1, 1)).Locked = False

        ' Three columns are hidden unless the staff code matches one fixed value. The two columns
        ' after this block are hidden for everyone.
        If config.xJIGWON <> StringDecoder.GetString(836040) Then
            Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(836046), 1, 1)).Visible = False
            Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(836058), 1, 1)).Visible = False
            Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(836070), 1, 1)).Visible = False
        End If
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(836088), 1, 1)).Visible = False
        Me.FpS.Columns(m_열위치.pos(StringDecoder.GetString(836098), 1, 1)).Visible = False
        ' iii is set before the layout is restored and before search is called.
        iii = True
        Desk용지택배승인_Load기간(sender, e)
        창크기읽기()
        search("")
    End Sub

    ''' <summary>
    ''' Reads the saved layout (or the default m_화면설정기본값), applies the window bounds, then sets each
    ''' column width from the string.
    ''' </summary>
    Private Sub 창크기읽기()
        If StringDecoder.IsBlocked(3860) = True Then Exit Sub
        m_화면설정기본값 = StringDecoder.GetString(836110)
        m_화면설정키 = StringDecoder.GetString(836342)
        m_화면설정값 = util.cfgRead(m_화면설정키, m_화면설정기본값)
        ' A blank stored value falls back to the default layout string.
        If m_화면설정값.Trim = "" Then m_화면설정값 = m_화면설정기본값
        ' The arguments are passed as top (from 9), left (from 14), width (from 5) and height
        ' (from 1), which is not the order they were saved in.
        Call MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(m_화면설정값, 9, 5)), util.drVAL(util.SUBS(m_화면설정값, 14, 5)), util.drVAL(util.SUBS(m_화면설정값, 5, 4)), util.drVAL(util.SUBS(m_화면설정값, 1, 4)))
        m_열너비설정 = util.SUBS(m_화면설정값, 19)

        Dim ii, jj As Integer
        For ii = 0 To Me.FpS.Columns.Count - 1
            jj = util.drVAL(util.SUBS(m_열너비설정, ii * 3 + 1, 3))
            ' Each column reads a 3-character slice starting at ii*3+1. For example, column 2
            ' reads characters 7 to 9. A zero width, such as for a column beyond the saved string,
            ' becomes 50.
            Me.FpS.Columns(ii).Width = IIf(jj = 0, 50, jj)
        Next
    End Sub
End Class
