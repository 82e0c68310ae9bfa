Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports dnWiSE
Imports System.Math
Imports System.Threading
Imports System.Windows.Forms.Application
Imports Microsoft.Win32


Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause on them binds automatically, and
    ''' assigning a new control to the field moves those handlers from the old control to the new
    ''' one. Public makes them reachable from outside the form.
    ''' </summary>
    Public WithEvents bt선택 As System.Windows.Forms.Button
    Public WithEvents bt취소 As System.Windows.Forms.Button

    ''' <summary>
    ''' Public plain fields let other code set or read values on this form directly. Until assigned,
    ''' Booleans are False, Integers 0 and Strings Nothing, so readers must allow for those
    ''' defaults.
    ''' </summary>
    Public is단순전표번호찾기 As Boolean
    Public is전체입력에서호출 As Boolean
    Public 외부용날짜 As String
    Public 외부용거래처명 As String
    Public 외부용품목명 As String
    Public 외부용합계금액 As String
    Public mKind As Integer
    Public psql계정조건 As String
    Public p거래처코드 As Integer
    Public p수정금지 As Boolean
    Public ctmAS상담표시기능 As Boolean

    ''' <summary>
    ''' An OleDbCommandBuilder generates insert, update and delete commands for an adapter only once
    ''' attached to it, and only when the adapter's select returns a key or unique column.
    ''' </summary>
    Private mAdapter As System.Data.OleDb.OleDbDataAdapter
    Private mCommandBuilder As System.Data.OleDb.OleDbCommandBuilder
    Private daIL As System.Data.OleDb.OleDbDataAdapter
    Private fpsCols As fp유틸
    Private cmdIL As System.Data.OleDb.OleDbCommand
    Private cmdIL2 As System.Data.OleDb.OleDbCommand
    Private mCommand As System.Data.OleDb.OleDbCommand
    Private mCommand4 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' An open OleDbDataReader keeps its connection busy until closed, so it must be closed before
    ''' the same connection runs another command.
    ''' </summary>
    Private rdIL As System.Data.OleDb.OleDbDataReader
    Private mTable As System.Data.DataTable
    ''' <summary>
    ''' A DataView sorts and filters through Sort and RowFilter without changing the rows of its
    ''' underlying DataTable.
    ''' </summary>
    Private mView As System.Data.DataView
    Private dtIL As System.Data.DataTable
    Private mTable2 As System.Data.DataTable
    Private mTable3 As System.Data.DataTable
    Private mTable4 As System.Data.DataTable
    Private mTable5 As System.Data.DataTable
    Private mTable6 As System.Data.DataTable
    Private mTable7 As System.Data.DataTable
    Private mTable8 As System.Data.DataTable
    Private mSql As String
    Private mIndex As Integer
    Private mDataRow As System.Data.DataRow
    Private mCount As Integer
    ''' <summary>
    ''' Two-dimensional Object array; each element holds any type and starts as Nothing.
    ''' </summary>
    Private m전표목록 As Object(,)
    Private g코드자동입력 As Boolean
    Private mFlag2 As Boolean
    Private m승인번호 As String
    Private m입력원 As String
    Private mCol As fp유틸
    Private mTag As Object
    Private g코드구분 As Integer
    Private mText3 As String
    Private mFlag3 As Boolean
    Private m계정종류 As Integer
    Private mValue3 As Integer
    Private mValue4 As Integer
    Private mValue5 As Integer
    Private mFlag4 As Boolean
    ''' <summary>
    ''' These private fields start at False, 0 or Nothing, and each keeps its value between calls
    ''' for as long as the form lives.
    ''' </summary>
    Private mFlag5 As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization, so managed
        ' components are released only on that path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, outside the If, so the base Form always releases its own window
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
