Imports System.Data.OleDb

Partial Public Class CHOGE
    Inherits System.Windows.Forms.Form

#Region "출력 작업변수"
    '원장(F현금원장) 작업변수: 명령, 리더, 행번호, 누계
    Dim bd As OleDbCommand
    Dim BB2 As OleDbDataReader
    Dim sql3, sql4 As String
    Dim 원장출력행 As Integer                          '출력행
    Dim 원장잔액, 차변누계, 대변누계 As Decimal          '잔액, 차변누계, 대변누계
    Dim 이전과목 As String                          '이전 과목
    Dim hjasungdon As Decimal                   '이월액
    Dim hjasungCol As ArrayList                 '읽은 자료
    Dim hjasungDebt, hjasungMoney As Integer
    Dim hjasungJewhan, hjasungPgubun As String

    '대차대조표(F계정원장) 작업변수
    Dim mgr30 As New OleDbConnection(config.ConnStr)
    Dim 계정원장쿼리 As String                           '쿼리문
    Dim 읽은전표 As ArrayList                        '읽은 전표
    Dim bvk, bvl As Integer
    Dim bvo, bvp As String
    Dim 계정원장출력행 As Integer                          '출력행
    Dim 계정원장잔액 As Decimal                          '잔액
    Dim bvr, bvs, bvt, bvu, bvv, bvw As Decimal '총계정금액, 종계정금액

    '자금출납부(F자금출납부) 작업변수
    Dim QRY As String
    Dim 조건절 As String
    Dim 출력행 As Integer
    Dim 전일까지합계, 전일까지금액, 일계, 일누계 As Decimal
    Dim al건별합산 As New ArrayList
    Dim 거계정코드, 거거래처CODE, 거거래처명, 거건명 As String
    Dim 거입력순번, 거현금계정코드, 거금융기관코드, 거예금구분 As Integer
    Dim 건금융기관코드, 건예금구분 As Integer
#End Region

    ''' <summary>
    ''' True when an account is selected in ListView1; the ledger is built for the selected one.
    ''' </summary>
    Private Function SELECCODE() As Boolean
        Return ListView1.SelectedIndices.Count > 0
    End Function
End Class
