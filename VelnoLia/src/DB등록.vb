Imports VelnoLia.LorvaLixFunction
Imports VelnoLia.LorvaLixDataSource
Imports VelnoLia.BusinessLogic
Imports System.Threading
Imports VelnoLia.ToolClass.DataFields
Imports System.IO
Imports VelnoLia.ToolClass.AlertBox
Imports VelnoLia.ToolClass.GetCopyRightInfo

Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.OleDb
Imports RcvData.Security
Imports VelnoLia.LorvalixSql

Imports Microsoft.Win32


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form still releases its window handle and child
        ' controls even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is touched only on an explicit
            ' Dispose and only once it has been assigned.
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            ' Base disposal runs last, after the container's components have been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ckWEBID활성 As System.Windows.Forms.CheckBox
    Friend WithEvents tbWEBIDDB패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tbWEBID최근접속 As System.Windows.Forms.TextBox
    Friend WithEvents tbWEBID등록 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb호스팅등록 As System.Windows.Forms.TextBox
    Friend WithEvents tb호스팅최초등록 As System.Windows.Forms.TextBox
    Friend WithEvents tb호스팅승인자 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cb특수업종웹아이디 As System.Windows.Forms.ComboBox
    Friend WithEvents bt거래처코드변경 As System.Windows.Forms.Button
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents CdZipNET1 As CDZipNET
    ''' <summary>
    ''' SelectedPath is meaningful only when ShowDialog returns DialogResult.OK; on Cancel it keeps
    ''' its previous value.
    ''' </summary>
    Friend WithEvents dlg백업폴더 As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update pBar, pbarSUB
    ''' and lb퍼센트 without marshalling. Ticks only fire while the message loop is running.
    ''' </summary>
    Friend WithEvents tmBar As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt웹적용 As System.Windows.Forms.Button
    Friend WithEvents bt회사정보복사 As System.Windows.Forms.Button
    Friend WithEvents bt고객자료복구 As System.Windows.Forms.Button
    Friend WithEvents grp서버복구 As System.Windows.Forms.GroupBox
    Friend WithEvents tb백업경로 As System.Windows.Forms.TextBox
    Friend WithEvents bt서버목록조회 As System.Windows.Forms.Button
    ''' <summary>
    ''' ComboBox items are Objects. SelectedItem is Nothing and SelectedIndex is -1 when nothing is
    ''' chosen, so check for that before reading a selection.
    ''' </summary>
    Friend WithEvents cb백업목록 As System.Windows.Forms.ComboBox
    Friend WithEvents bt복구실행 As System.Windows.Forms.Button
    Friend WithEvents rd고객복구 As System.Windows.Forms.RadioButton
    Friend WithEvents rd서버복구 As System.Windows.Forms.RadioButton
    Friend WithEvents bt40년 As System.Windows.Forms.Button
    Friend WithEvents bt1년 As System.Windows.Forms.Button
    ''' <summary>
    ''' The text here is read as a plain String. Nothing in these declarations limits its length or
    ''' content.
    ''' </summary>
    Friend WithEvents tb복구암호 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label

#Region "  Interface   "
    ''' <summary>
    ''' Public field, so any caller can assign it directly. As an Integer it reads 0 until something
    ''' sets it.
    ''' </summary>
    Public p거래처코드 As Integer

#End Region

#Region " Member Field "

    ''' <summary>
    ''' Integer fields start at 0 and String fields at Nothing, so every member below has that
    ''' default until code assigns it.
    ''' </summary>
    Private dll As Integer

    Private m회사구분 As Integer
    Private dlo As String
    ''' <summary>
    ''' This value only holds something after an assignment. Before that it is 0, the default for an
    ''' Integer.
    ''' </summary>
    Private dlp As Integer  ' 거래처코드변경시 WEB 코드 ID
    Private dlq As String     ' 선택된 DB서버
    Private dlr As String       ' 선택된 DB이름
    Private dls As String
    Private dlt As String
    Private dlu As String
    ''' <summary>
    ''' DataTable fields are Nothing until assigned, so reading Rows or Columns before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private dlv As DataTable
    Private dmh As String
    ''' <summary>
    ''' FileInfo caches Length, Exists and timestamps at first access. Call Refresh to see later
    ''' changes to the file.
    ''' </summary>
    Private dmt As FileInfo

    Private dmu As String

    ''' <summary>
    ''' Also Private by default, and Nothing until a result table is assigned.
    ''' </summary>
    Dim dmy As DataTable


#End Region

End Class
