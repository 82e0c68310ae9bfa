Imports VelnoLia.ExcelHandler
Imports System.Net.Mail
Imports System.Web.Mail
Imports System.Drawing.Printing

Partial Public Class Desk교육관리
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer, where
        ' managed objects must not be touched; components stays Nothing when the designer created
        ' no component needing disposal, so the check avoids a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases every component that was added to it, not just the
            ' container itself.
            components.Dispose()
        End If
        ' Runs on both paths so the base Form still frees its window handle and child controls;
        ' leaving it out would leak those handles even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class subscribe with Handles clauses; assigning a new object
    ''' to such a field moves those subscriptions to it, and setting it to Nothing drops them.
    ''' </summary>
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt교육일 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents dt접수 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents tb성명1 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰1 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents tb휴대폰2 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents tb입금액 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents bt추가 As System.Windows.Forms.Button
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents tb성명2 As System.Windows.Forms.TextBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents gb검색 As System.Windows.Forms.GroupBox
    Friend WithEvents gb입력 As System.Windows.Forms.GroupBox
    Friend WithEvents bt읽기 As System.Windows.Forms.Button
    Friend WithEvents dt검색 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb사업자번호 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt교육일삭제 As System.Windows.Forms.Button
    Friend WithEvents bt교육일추가 As System.Windows.Forms.Button
    Friend WithEvents tb입금자 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button


    ''' <summary>
    ''' Dim at class level makes these fields Private to this form; each new instance starts with
    ''' the Booleans False and 새로추가 at 0.
    ''' </summary>
    Dim Check As Boolean
    Dim 새로추가 As Integer
    ''' <summary>
    ''' The four Last fields start as Nothing, so code reading them before its first assignment sees
    ''' Nothing rather than any earlier value.
    ''' </summary>
    Dim LastName As String
    Dim LastURL As String
    Dim LastName2 As String
    Dim LastURL2 As String

    ''' <summary>
    ''' These flags are per instance, so two open copies of this screen never share their state; all
    ''' three start False.
    ''' </summary>
    Dim 처음으로 As Boolean
    Dim 지금교육 As Boolean
    Dim 사용중 As Boolean

    ''' <summary>
    ''' 유틸 starts as Nothing; any member call on it before it is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim 유틸 As fp유틸

End Class
