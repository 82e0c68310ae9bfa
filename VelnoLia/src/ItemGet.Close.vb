Option Strict Off
Option Explicit On 

Imports VelnoLia.util
Imports VelnoLia.config
Imports System.Data.OleDb
Imports BarcodeLib
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient

Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    Private is수정됨 As Boolean
    Private s작업구분 As String
    ''' <summary>
    ''' Shared connection for DbAppend, which opens it before the insert and closes it again after
    ''' commit or rollback.
    ''' </summary>
    Private cn품목DB As OleDbConnection
    Private cmd품목 As OleDbCommand
    ''' <summary>
    ''' Holds the setting read with key s환경키; its characters 1, 2 and 3 supply the order length, the
    ''' management length and the use flag.
    ''' </summary>
    Private s환경값 As String
    Private s환경키 As String

    'DbAppend 기능~
    '(최초등록은 되지만, medgan에 등록하지는 않는다)
    Function DbAppend(ByVal p품명 As String, ByVal p규격 As String, _
                      Optional ByVal p대분류코드 As Integer = 0, Optional ByVal p관리코드 As String = "") As Integer

        ' The category is resolved only when the caller passes 0; a nonzero argument goes into the
        ' insert unchecked.
        If p대분류코드 = 0 Then
            '2009년 8월 7일 디폴트 분류코드 전부로~
            p대분류코드 = cfg숫자("분류OR전부", 0, "")
            '우선 기본의료기기에서 찾지만, 없으면 99로~
            Dim xrt7 As New OleDbConnection(config.ConnStr)
            Dim ad7 As OleDbDataAdapter
            Dim da7 As DataTable
            Dim wh分류 As String

            ' A configured category is kept only if its lookup returns a row; otherwise it drops
            ' to 0 and the fallback below runs.
            If p대분류코드 > 0 Then
                wh分류 = "WH(대분류) DRMDCZ(코드)=" & p대분류코드
                ad7 = New OleDbDataAdapter(wh分류, cn품목DB)
                da7 = New DataTable
                ad7.Fill(da7)
                If da7.Rows.Count = 0 Then p대분류코드 = 0

            End If

            ' Fallback takes the first column of the first row found, else 99. Example: a setting
            ' of 5 with no matching row gives 0, then an empty lookup gives 99.
            If p대분류코드 = 0 Then
                '첫번째 우선순위 비의료로찾는다.
                wh分류 = "WH(대분류) DRMDCZ(비의료_)="
                ad7 = New OleDbDataAdapter(wh分류, cn품목DB)
                da7 = New DataTable
                ad7.Fill(da7)
                If da7.Rows.Count > 0 Then
                    p대분류코드 = da7.Rows(0).Item(0)
                Else
                    p대분류코드 = 99
                End If
            End If

        End If


        ' A duplicate only triggers a warning; the insert still goes ahead with the values passed
        ' through STRT.
        If drAT("wh품명", p품명, False) > 0 OrElse drAT("wh규격", p규격, False) > 0 Then
            MsgBox("[품명]또는 [규격]이 입력하고자하는 내용과 똑같은 것이 있습니다.", MsgBoxStyle.Critical)
            p품명 = STRT(p품명, "길게", "")
            p규격 = STRT(p규격, "길게", "")
        End If


        s환경값 = cfgRead(s환경키, "item", "")  'SIZE
        Dim i오더길이 As Integer = CInt(drVAL(SUBS(s환경값, 1, 1), True))
        Dim i관리길이 As Integer = CInt(drVAL(SUBS(s환경값, 2, 1), True))

        Dim iUSE As Integer = CInt(drVAL(SUBS(s환경값, 3, 1), True))

        ' A use flag of 0 zeroes both lengths.
        If iUSE = 0 Then
            i오더길이 = 0
            i관리길이 = 0
        End If

        ' This override runs after the use-flag check, so it can restore a management length even
        ' when the flag is 0.
        If cfg숫자("item규격코드", "없음", "") > 0 Then
            i관리길이 = cfg숫자("item규격길이", "20", "")
        End If


        cn품목DB.Open()
        cmd품목 = cn품목DB.CreateCommand

        '트랜잭션이 무조건 우선입니다_
        Dim trn As OleDbTransaction
        ' OleDb refuses to run a command on a connection with a pending transaction unless the
        ' command carries that transaction.
        trn = cn품목DB.BeginTransaction : cmd품목.Transaction = trn


        Dim ix As Integer
        Try
            ' OleDb binds ? placeholders by position, not by name, so the values must be added in
            ' the order 품명, 관리코드, 규격.
            cmd품목.CommandText = "insert item(대분류,품명,오더,관리,관리코드,규격) values(" & p대분류코드 & "," & _
                "?," & i오더길이 & "," & i관리길이 & ",?,?)"
            cmd품목.Parameters.AddWithValue("@품명", If(p품명, ""))
            cmd품목.Parameters.AddWithValue("@관리코드", If(p관리코드, ""))
            cmd품목.Parameters.AddWithValue("@규격", If(p규격, ""))
            cmd품목.ExecuteNonQuery()
            ' Cleared so the following select runs without leftover parameters.
            cmd품목.Parameters.Clear()

            ' Read inside the same transaction before commit, so it is the highest key at that
            ' moment.
            cmd품목.CommandText = "select max(drmdcz) from Item"
            ix = cmd품목.ExecuteScalar
            trn.Commit()

        Catch ex As Exception
            ' A rollback failure is only written to the console; neither exception is rethrown.
            Try
                trn.Rollback()

            Catch ex2 As Exception
                If trn.Connection IsNot Nothing Then
                    Console.WriteLine("رجوع" & ex.GetType.ToString() & "발생")
                End If
                Console.WriteLine("오류발생" & ex2.ToString() & "롤백오류")
            End Try

            ' The caller sees 0 as failure.
            ix = 0
        End Try

        cn품목DB.Close()
        Return ix
    End Function

    Private Sub ItemGet_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If s작업구분 = "단가바코드" AndAlso Me.DialogResult = System.Windows.Forms.DialogResult.Cancel Then 품목삭제()
    End Sub

    Private Sub ItemGet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs before FormClosed; answering No cancels the close, so FormClosed does
        ' not run.
        If is수정됨 AndAlso Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then
            If MsgBox("품목생성중인데~수정사항은 없는가 확인요청!", MsgBoxStyle.YesNo, "Check!") = MsgBoxResult.No Then
                e.Cancel = True : Exit Sub
            End If
        End If

        ' Each textbox value is stored as the next code only when its numbering setting equals 2.
        If s작업구분 <> "품목생성" Then
            If cfg숫자("코드자동번호", "부여", "") = 2 Then cfg("Item대분류_다음코드", tb품명.Text)
            If cfg숫자("product규격자동번호", "부여", "") = 2 Then cfg("Item규격_다음코드", tb규격.Text)
            If cfg숫자("예약바수신입자동번호", "부여", "") = 2 Then cfg("Item관리코드_다음코드", tb관리코드.Text)
            If cfg숫자("부여단위", "부여", "") = 2 Then cfg("Item단위_다음코드", tb단위.Text)
        End If
    End Sub


End Class
