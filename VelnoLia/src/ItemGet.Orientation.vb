Imports System.Data.OleDb

Partial Public Class ItemGet

    ''' <summary>
    ''' The item row as loaded (xry) and its untouched copy (xrz), read through xsa; xrp, xso and xsp
    ''' keep its 대분류, 구분 and 세무 values, and xss, xst, xsu the name, spec and management code as shown.
    ''' </summary>
    Private xsa As OleDbDataAdapter
    Private xry As DataTable
    Private xrz As DataTable
    Private xrp As Integer
    Private xso As Integer
    Private xsp As Integer
    Private xss As String
    Private xst As String
    Private xsu As String
    ''' <summary>
    ''' The category combo's lines (code and name).
    ''' </summary>
    Private xsg() As String
    ''' <summary>
    ''' Set once Load has filled the card.
    ''' </summary>
    Private xsm As Boolean
    ''' <summary>
    ''' The carry-over year (cYY of up이월연도) and its monthly stock (xsc/xsb) and box (xse/xsd) rows.
    ''' </summary>
    Private xrs As String
    Private xsc As OleDbDataAdapter
    Private xrv As OleDbCommandBuilder
    Private xsb As DataTable
    Private xse As OleDbDataAdapter
    Private xsd As DataTable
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
