Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields declared with Dim at class level are Private and persist across event handlers until
    ''' overwritten. Until assigned, Integer and Decimal are 0, Boolean is False, and String is
    ''' Nothing.
    ''' </summary>
    Dim intValue1 As Integer
    Dim textValue1 As String
    Dim textValue2 As String
    Dim flag1 As Boolean
    Dim flag2 As Boolean
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue, #1/1/0001#, so comparing against it before
    ''' assignment still succeeds.
    ''' </summary>
    Dim date1 As Date
    Dim date2 As Date
    Dim timeSpan1 As TimeSpan
    Dim textValue3 As String
    Dim textValue4 As String
    Dim textValue5 As String
    Dim textValue6 As String
    Dim textValue7 As String
    Dim textValue8 As String
    Dim textValue9 As String
    Dim flag3 As Boolean
    Dim flag4 As Boolean
    Dim flag5 As Boolean
    Dim flag6 As Boolean
    Dim flag7 As Boolean
    Dim flag8 As Boolean
    Dim intValue2 As Integer
    Dim flag9 As Boolean
    Dim flag10 As Boolean
    Dim intValue3 As Integer
    Dim intValue4 As Integer
    ''' <summary>
    ''' DataTable fields start as Nothing; reading Rows before one is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Dim table1 As DataTable
    Dim table2 As DataTable
    Dim table3 As DataTable
    Dim table4 As DataTable
    Dim textValue10 As String
    ''' <summary>
    ''' Array fields start as Nothing rather than empty, so Length or a For Each over them fails
    ''' until an array is assigned.
    ''' </summary>
    Dim textArray1() As String
    Dim textValue11 As String
    Dim font1 As System.Drawing.Font
    Dim intValue5 As Integer
    Dim intValue6 As Integer
    Dim intValue7 As Integer
    Dim textValue12 As String
    Dim textValue13 As String
    Dim textValue14 As String
    Dim textValue15 As String
    Dim textValue16 As String
    Dim textValue17 As String
    Dim textValue18 As String
    Dim textValue19 As String
    Dim textValue20 As String
    Dim textValue21 As String
    Dim textValue22 As String
    Dim textValue23 As String
    Dim textValue24 As String
    Dim textValue25 As String
    Dim textValue26 As String
    Dim textValue27 As String
    Dim textValue28 As String
    Dim textValue29 As String
    Dim textValue30 As String
    Dim textArray2() As String
    Dim flag11 As Boolean
    Dim textValue31 As String
    Dim orderMsn As COrderMsn
    ''' <summary>
    ''' Generic lists also start as Nothing and need New before Add.
    ''' </summary>
    Dim textList As List(Of String)
    Dim intList1 As List(Of Integer)
    Dim intList2 As List(Of Integer)
    Dim intList3 As List(Of Integer)
    ''' <summary>
    ''' Decimal stores base-ten digits exactly, so 0.1 + 0.2 equals 0.3, where Double gives
    ''' 0.30000000000000004.
    ''' </summary>
    Dim amount1 As Decimal
    Dim amount2 As Decimal
    Dim textValue32 As String
    Dim textValue33 As String
    Dim textValue34 As String
    Dim textValue35 As String
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, not 0, and optional string keys must be
    ''' unique, or Add throws ArgumentException.
    ''' </summary>
    Dim 질문상세번호묶음 As Microsoft.VisualBasic.Collection ' 질문상세번호의 묶음. 같은 묶음이면. 답변은 질문상세번호의 묶음을 기준으로
    ''' <summary>
    ''' Two-dimensional array, Nothing until assigned; GetUpperBound(0) and GetUpperBound(1) give
    ''' the last row and column index.
    ''' </summary>
    Dim cellValues(,) As Object
    Dim fpUtil1 As fp유틸
    Dim fpUtil2 As fp유틸

    ''' <summary>
    ''' disposing is True when called through Dispose() and False from the finalizer, where other
    ''' managed objects may already be finalized, so the container is released only in the first
    ''' case. MyBase.Dispose runs in both cases so the base Form still releases its own window
    ''' handle.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
