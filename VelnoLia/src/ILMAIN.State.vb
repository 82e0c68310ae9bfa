Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ' 작업구분(cb입력구분) 목록과 그 순서의 InWork 값
    Private wmb As String()
    Private wmi As String() = {"년월일", "거래처", "元郞", "元號"}
    ' wlu : 첫 작업구분 선택(로드중)이 끝났는가, wlm : 전표입력 사용중 (wnj)
    Private wlu As Boolean
    Private wlm As Boolean
    ' 인쇄크기 (bls인쇄크기, VIP아님 --> 0)
    Private wmy As Integer
    ' 저장된 열 너비 문자열 (wnf)
    Private wlh As String
End Class
