Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports dzNET
Imports System.Management
Imports Microsoft.VisualBasic.Compatibility
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports BarcodeLib
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Excel
Imports System.Drawing
Imports System.ServiceProcess
Imports System.threading

Imports System.Web
Imports System.Math

Imports Microsoft.Office.Core

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to True only as the very last step of Load, so it is False while any control is being
    ''' set up.
    ''' </summary>
    Private apae As Boolean
    ''' <summary>
    ''' Settings string to compare against when closing; if the newly built string equals it,
    ''' nothing is written.
    ''' </summary>
    Private s폼배치 As String

#Region " Windows 폼 디자이너에서 생성한 코드 "


#End Region

    Private Sub Tio전표찾기_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the Normal state first means the saved height, width, top and left are the
        ' restored bounds, not those of a maximised or minimised window.
        WindowState = System.Windows.Forms.FormWindowState.Normal
        Dim i As Integer
        Dim s As String = ""
        ' Values are appended in a fixed order, each with the width given to util.drSTR: height 4,
        ' width 4, top 5, left 5, then 3 per column and 2 for the sort index. Whatever reads this
        ' string back depends on that order.
        s += util.drSTR(Me.Height, 4)
        s += util.drSTR(Me.Width, 4)
        s += util.drSTR(Me.Top, 5)
        s += util.drSTR(Me.Left, 5)
        ' One entry per column, so the string's length grows with the column count; ten columns
        ' add 30 characters if each entry fills its width.
        For i = 0 To fps.Columns.Count - 1
            s += util.drSTR(fps.Columns(i).Width, 3)
        Next
        s += util.drSTR(cb정렬.SelectedIndex, 2)
        ' Each display option adds one util.StrIF result chosen by its checked state, and these
        ' follow the column widths in this order.
        s += util.StrIF(ctm계정색상표시.Checked, "", "")
        s += util.StrIF(ctmAS상담표시.Checked, "", "")
        s += util.StrIF(ctm선택사원만표시.Checked, "", "")
        s += util.StrIF(ctm경비전표표시.Checked, "", "")
        s += util.StrIF(ctm간단한화면구성.Checked, "", "")
        s += util.StrIF(ck개별거래처.Checked, "", "")
        ' The configuration is written only when the layout or options changed.
        If s폼배치 <> s Then
            util.cfg("", s)
        End If
        util.fpSpread폰트(Fp, fps, "", "")
    End Sub

    Private Sub Tio전표찾기_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        config.x모달창카운트 += 1
        ' The label menu needs n above zero and also either the new paid tier or cfgFWORK 21. With
        ' n = 0 it stays disabled whatever the tier is.
        Dim n As Integer = Convert.ToInt32(util.cfg숫자("", "", ""))
        ctm제품라벨인쇄.Enabled = util.BooIF((n > 0), True, False)
        ctm제품라벨인쇄.Enabled = ctm제품라벨인쇄.Enabled AndAlso (MainUt.VIPnew유료(False) Or config.cfgFWORK = 21)
        bt거래표.Enabled = config.ChkPass("", 5, "")
        bt출고대장.Enabled = Not (config.MAINWORK = "")
        ' Reservation trading needs both the new paid tier and permission 84.
        bt예약거래.Enabled = MainUt.VIPnew유료(False) AndAlso config.ChkPass("", 84, "")
        ctm단가재계산저장.Enabled = MainUt.VIP유료(False) AndAlso config.ChkPass("", 26, "")
        ctm양식변경.Enabled = config.ChkPass("", 70, "")
        ctm날짜거래처사원변경.Enabled = config.ChkPass("", 81, "")
        ctm발수신변경.Enabled = util.BooIF(config.cfgFWORK = 8, True, False)
        ctm선택일괄삭제.Enabled = config.ChkPass("", 26, "")
        ' Batch confirmation uses the older paid check, VIP유료, together with permission 78.
        ctm확인일괄처리.Enabled = MainUt.VIP유료(False) AndAlso config.ChkPass("", 78, "")
        ctm원격전표전송.Enabled = MainUt.F특수업종(54)
        ctm원격전표전송2.Enabled = MainUt.F특수업종(54)
        ' The second remote send item is shown only when the value read is non-blank after
        ' trimming.
        ctm원격전표전송2.Visible = util.cfgRead("", "", "").Trim().Length > 0
        ctm경비전표표시.Enabled = config.ChkPass("", 3, "")
        ' The SaName text is at index 3, and the SelectedIndex saved when closing refers to
        ' positions in this list.
        cb정렬.DataSource = New String() {"", "", "", config.SaName(""), "", "", ""}
        ctm날짜거래처사원변경.Text = "" & config.SaName("") & ""
        rd사원변경삭제.Text = config.SaName("") & ""
        F그리드정의()
        CType(Fp, System.Windows.Forms.Control).ContextMenu = ContextMenu1
        util.fpSpread폰트(Fp, fps, "", "")
        ' Both pickers start on the same date, so the first range covers a single day.
        dt1.Value = util.CTOD(mDate)
        dt2.Value = util.CTOD(mDate)
        bt사원.Text = config.SaName("") & ""
        bt사원변경.Text = config.SaName("") & ""
        bt사원삭제.Text = config.SaName("") & ""
        gb변경항목선택.Enabled = False
        dt변경일자.Enabled = config.ChkPass("", 81, "")
        dt변경일자.Value = util.CTOD(mDate)
        ' Runs only after both range dates and the change date have been set from mDate.
        FFF검색(False)
        apae = True
    End Sub
End Class
