Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ' 작업구분(cb입력구분) 목록과 그 순서의 InWork 값
    Private m작업구분목록 As String()
    Private m작업구분값 As String() = {"년월일", "거래처", "元郞", "元號"}
    ' m작업구분선택됨 : 첫 작업구분 선택(로드중)이 끝났는가, m전표입력사용중 : 전표입력 사용중 (F전표입력사용)
    Private m작업구분선택됨 As Boolean
    Private m전표입력사용중 As Boolean
    ' 인쇄크기 (bls인쇄크기, VIP아님 --> 0)
    Private m인쇄크기 As Integer
    ' 저장된 열 너비 문자열 (F화면배치적용)
    Private m열너비 As String
End Class
