Imports System.Data.OleDb
Partial Public Class GuraeGet
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed resources are released only when disposing is True, meaning Dispose was called
        ' from code. On the finalizer path only the base class cleanup runs.
        If disposing Then
            ' The components container is created only when the form holds non-control components.
            ' The Nothing check keeps Dispose from throwing when no container was ever made.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's window handle and child controls are
        ' always released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a control WithEvents lets handlers bind to it through Handles clauses. Assigning a
    ''' new control to the field moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents vip우편번호 As System.Windows.Forms.Button
    Friend WithEvents vipDB As System.Windows.Forms.Button
    Friend WithEvents vip버전 As System.Windows.Forms.Button
    Friend WithEvents vip상호 As System.Windows.Forms.Button
    Friend WithEvents vip전화 As System.Windows.Forms.Button
    Friend WithEvents vip업태 As System.Windows.Forms.Button
    Friend WithEvents vip종목 As System.Windows.Forms.Button
    Friend WithEvents vip팩스 As System.Windows.Forms.Button
    Friend WithEvents vip주소 As System.Windows.Forms.Button
    Friend WithEvents vip등록일 As System.Windows.Forms.Button
    Friend WithEvents vip업데이트 As System.Windows.Forms.Button
    Friend WithEvents vipDB소스 As System.Windows.Forms.Button
    Friend WithEvents vip사업번호 As System.Windows.Forms.Button
    Friend WithEvents vip대표자 As System.Windows.Forms.Button
    Friend WithEvents vip제품 As System.Windows.Forms.Button
    ''' <summary>
    ''' These TextBox Text values are always strings, never Nothing, so an empty box reads as a
    ''' zero-length string rather than a missing value.
    ''' </summary>
    Friend WithEvents tb구분 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고4 As System.Windows.Forms.TextBox
    Friend WithEvents tb주소2 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호2 As System.Windows.Forms.TextBox
    Friend WithEvents tb주소1 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These public fields can be read and set from outside the form. Both start as Nothing until
    ''' something assigns them.
    ''' </summary>
    Public c상호 As String
    Public c관리코드 As String
    ''' <summary>
    ''' Both flags start as False because they are class-level Booleans without an initializer.
    ''' </summary>
    Dim IsClosing As Boolean
    Dim IsLoading As Boolean

    ''' <summary>
    ''' An OleDbCommandBuilder builds INSERT, UPDATE and DELETE commands only for an adapter whose
    ''' SELECT reads a single table that returns a key column. Otherwise generating those commands
    ''' throws.
    ''' </summary>
    Dim cmd상호검사 As OleDbCommand
    Dim tdw As OleDbCommandBuilder

    ''' <summary>
    ''' Each DataTable field stays Nothing until a table is assigned, so reading Rows before that
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim 거래처등급목록 As DataTable
    Dim 도로명_DT As DataTable
    Dim 도로명_서브_DT As DataTable

    Dim 거래처구분 As OleDbDataAdapter
    Dim 거래처구분목록 As String

    ''' <summary>
    ''' Both indexes start at 0, which is also the position of a first list item. A fresh form
    ''' therefore cannot tell "not yet chosen" from "first entry".
    ''' </summary>
    Dim 단가등급index As Integer
    Dim 거래처등급index As Integer

    Dim 거래처주소구분 As String
    ''' <summary>
    ''' This Integer starts at 0, and the string fields beside it start as Nothing.
    ''' </summary>
    Dim 거래처주소단계 As Integer
    Dim 거래처상세주소목록 As String

    Dim 임시문자1 As String
    Dim 임시문자2 As String
    Dim tej As String

    ''' <summary>
    ''' The ImeMode field starts at 0, which is ImeMode.NoControl, until a value is stored in it.
    ''' </summary>
    Dim tek As ImeMode
    Dim PreviousFocusRectangle As Integer
    Dim n지점선택 As Integer
    Dim n사원고정 As Integer

    ''' <summary>
    ''' The field has the same name as its type and remains Nothing until an instance is assigned.
    ''' </summary>
    Dim PicEdit As PicEdit
    ''' <summary>
    ''' The ArrayList stores items as Object, so each entry must be cast back to its own type when
    ''' read. teq = 1 limits the sorted display list to indexes 1 to 9.
    ''' </summary>
    Dim SelectedPhotoList As ArrayList
    Dim teq As Integer
End Class
