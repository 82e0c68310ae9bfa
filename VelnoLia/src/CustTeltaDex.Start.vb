Option Explicit On
Option Strict On

Imports System.IO.Ports
Imports System.Threading.Thread
Imports FarPoint.Win.Spread

Imports en = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Port string, filled from index 2 of the decrypted settings line in the Load handler.
    ''' </summary>
    Private str설정주소포트 As String
    Private str설정주소콤보파일 As String
    Private str설정주소들 As String
    Private str설정주소 As String
    ''' <summary>
    ''' Day count taken from index 4 of the decrypted line, converted through drVAL and then CInt.
    ''' </summary>
    Private 전번할인가용횟수증가기준일수 As Integer
    ''' <summary>
    ''' str설정 is the layout string that closing compares against the new one; str설정파일주소 is the key
    ''' the new layout is saved under.
    ''' </summary>
    Private str설정파일주소 As String, str설정 As String


#Region "시작 설정 "
    ''' <summary>
    ''' The licence (VIP) check and the account settings; CustTeltaDex_Load runs this first.
    ''' </summary>
    Private Sub F시작설정()
        ' A True result ends the handler before the licence check, so no settings are read.
        If en.e6EgGHlmH(1248) = True Then Exit Sub

        If MainUt.VIPnew유료(False) = False Then MsgBox(en.eaFkVdCf4(300692)) : Me.Close()

        Dim str설정값 As String = util.cfgRead(en.eaFkVdCf4(300720), "", "")
        str설정값 = util.STRT(str설정값, en.eaFkVdCf4(300736), en.eaFkVdCf4(300750))

        If str설정값.Trim = "" Then MsgBox(en.eaFkVdCf4(300756)) : Me.Close() : Exit Sub
        Dim arrstr설정 As String()

        ' The stored value is decrypted first and only then split, so the separator is looked for
        ' in the plain text.
        arrstr설정 = util.drSPLIT(FEncry.F암호풀기(str설정값), en.eaFkVdCf4(300782), 5, 1000)
        ' The fields are taken by position, so the order in the stored line must stay address
        ' list, address, port, list file, day count.
        str설정주소들 = arrstr설정(0) : str설정주소 = arrstr설정(1) : str설정주소포트 = arrstr설정(2) : str설정주소콤보파일 = arrstr설정(3) : 전번할인가용횟수증가기준일수 = CInt(util.drVAL(arrstr설정(4), True))

        ' The whole address-list string goes in as one item, and selecting index 0 makes it the
        ' current choice.
        cb조회계좌.Items.Clear() : cb조회계좌.Items.Add(str설정주소들) : cb조회계좌.SelectedIndex = 0
    End Sub

    Private Sub CustTeltaDex_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If en.e6EgGHlmH(1252) = True Then Exit Sub

        ' Returning to Normal first means Height, Width, Top and Left give the restored bounds,
        ' not the maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal
        Dim str값 As String = ""
        str값 &= util.drSTR(Me.Height, 4)
        str값 &= util.drSTR(Me.Width, 4)
        str값 &= util.drSTR(Me.Top, 5)
        str값 &= util.drSTR(Me.Left, 5)
        ' Each column adds a three-wide width field after the four fixed fields, so the string's
        ' length grows with the column count.
        For i As Integer = 0 To fpS.Columns.Count - 1
            str값 &= util.drSTR(fpS.Columns(i).Width, 3)
        Next
        If str설정 <> str값 Then   '바뀌랬으면 바뀐거만 바꾼다.
            util.cfg(str설정파일주소, str값)
        End If
    End Sub

#End Region


End Class
