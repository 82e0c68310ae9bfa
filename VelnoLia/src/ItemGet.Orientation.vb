Imports System.Data.OleDb

Partial Public Class ItemGet

    ''' <summary>
    ''' The item row as loaded (dt품목) and its untouched copy (dt품목원본), read through da품목; n대분류, n품목구분 and n세무처리
    ''' keep its 대분류, 구분 and 세무 values, and s원품명, s원규격, s원관리코드 the name, spec and management code as shown.
    ''' </summary>
    Private da품목 As OleDbDataAdapter
    Private dt품목 As DataTable
    Private dt품목원본 As DataTable
    Private n대분류 As Integer
    Private n품목구분 As Integer
    Private n세무처리 As Integer
    Private s원품명 As String
    Private s원규격 As String
    Private s원관리코드 As String
    ''' <summary>
    ''' The category combo's lines (code and name).
    ''' </summary>
    Private a대분류목록() As String
    ''' <summary>
    ''' Set once Load has filled the card.
    ''' </summary>
    Private xsm As Boolean
    ''' <summary>
    ''' The carry-over year (cYY of up이월연도) and its monthly stock (da월별재고/dt월별재고) and box (da월별박스/dt월별박스) rows.
    ''' </summary>
    Private s이월연도 As String
    Private da월별재고 As OleDbDataAdapter
    Private xrv As OleDbCommandBuilder
    Private dt월별재고 As DataTable
    Private da월별박스 As OleDbDataAdapter
    Private dt월별박스 As DataTable
    ''' <summary>
    ''' The ST09_ rows of the carry-over quantity (_ST2/_DT2) and box count (_ST3/_DT3) edited on Leave.
    ''' </summary>
    Private _ST2 As OleDbDataAdapter
    Private _ST20 As OleDbCommandBuilder
    Private _DT2 As DataTable
    Private _ST3 As OleDbDataAdapter
    Private _ST30 As OleDbCommandBuilder
    Private _DT3 As DataTable
    Private _사용ERP As Boolean
    Private 전전1상태 As String

    Private Const T As Boolean = True
    Private Const F As Boolean = False

    ''' <summary>
    ''' The EXIF orientation tag (0x0112) of a picture, for RotateImage and RotateImage2.
    ''' </summary>
    Private Function PvtFindOrientation(ByVal p As System.Drawing.Imaging.PropertyItem) As Boolean
        Return p.Id = &H112
    End Function
    Private Function PvtFindOrientation2(ByVal p As System.Drawing.Imaging.PropertyItem) As Boolean
        Return p.Id = &H112
    End Function

End Class
