Imports quarelix.DbXls
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.HttpUtility
Imports System.Net.Json
Imports NisaBarcode
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System
Imports KTPHONEMANAGERLib

Partial Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Storage keys passed to util.cfg, one per settings group.
    ''' </summary>
    Private cfg화면Key As String
    Private cfg은행Key As String
    Private cfg분할Key As String
    Private cfg사원Key As String
    ''' <summary>
    ''' Strings compared with the freshly built ones at closing; an equal string skips the write, so
    ''' unchanged settings are not rewritten.
    ''' </summary>
    Private cfg화면Old As String
    Private cfg은행Old As String
    Private cfg분할Old As String
    Private cfg사원Old As String

    Private Sub J_CustTeltaDex_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Height, Width, Top and Left are read after this line, so the restored bounds are
        ' recorded rather than the maximized or minimized ones.
        WindowState = FormWindowState.Normal
        Dim i As Integer
        Dim cfgStr As String = ""
        ' Values are appended in a fixed order with width arguments 4, 4, 5 and 5, then 3 for each
        ' column. The number of fields therefore follows fpS.Columns.Count at closing time.
        cfgStr += util.drSTR(Me.Height, 4)
        cfgStr += util.drSTR(Me.Width, 4)
        cfgStr += util.drSTR(Me.Top, 5)
        cfgStr += util.drSTR(Me.Left, 5)
        For i = 0 To fpS.Columns.Count - 1
            cfgStr += util.drSTR(CDec(fpS.Columns(i).Width), 3)
        Next
        If cfg화면Old <> cfgStr Then
            util.cfg(cfg화면Key, cfgStr)
        End If
        cfgStr = ""
        ' SelectedIndex is -1 when no bank is chosen, and that value is passed on as is.
        cfgStr += util.drSTR(cb은행명.SelectedIndex, 3)
        If cfg은행Old <> cfgStr Then
            util.cfg(cfg은행Key, cfgStr)
        End If
        cfgStr = ""
        ' Only the splitter distance is kept, and it is given a width argument of 3.
        cfgStr += util.drSTR(SplitContainer1.SplitterDistance, 3)
        If cfg분할Old <> cfgStr Then
            util.cfg(cfg분할Key, cfgStr)
        End If
        ' The employee code is saved only when config.x사원고정 is 0 and util.cfg숫자 does not return 1;
        ' otherwise the stored code is left untouched.
        If config.x사원고정 = 0 And Not (util.cfg숫자("", "", "") = 1) Then
            cfgStr = ""
            ' The label text is used as is, so an empty label writes an empty string whenever it
            ' differs from cfg사원Old.
            cfgStr += lb사원코드1.Text
            If cfg사원Old <> cfgStr Then
                util.cfg(cfg사원Key, cfgStr)
            End If
        End If
    End Sub
End Class
