''' <summary>
''' The order and stock steps that TIOSHEET.SaveData runs after it has written the slip rows itself:
''' F전표HIS기록 logs the save, Excute carries the slip over to its orders, F재고월결산 recloses the monthly
''' stock of every item on the slip, before and after the edit. The constructor takes the slip, the open
''' connection, the grid with its column map, the rows as loaded (al원본전표), the new rows' keys and the
''' rows queued for deletion.
''' </summary>
Public Class COrder

    Public mDate As String
    Public mJunNo As Integer
    Public mCust As Integer
    Public mJi As Integer
    Public mSa As Integer
    Public InWorkKind As Integer
    Public InWork As String
    Public Conn As OleDb.OleDbConnection
    Public f As fp유틸
    Public fpS As FarPoint.Win.Spread.SheetView
    ''' <summary>The slip's rows as loaded: item code at index 1 (TIOSHEET fills it so).</summary>
    Public al원본전표 As ArrayList
    Public a새전표autokey() As Integer
    Public aDelete As ArrayList

    Public is전체입력 As Boolean
    Public tb주문번호 As System.Windows.Forms.TextBox
    Public tb비고1 As System.Windows.Forms.TextBox
    Public tb비고2 As System.Windows.Forms.TextBox
    Public tb송장 As System.Windows.Forms.TextBox
    Public is납품예정일체크 As Boolean
    Public dt납품예정일 As DateTime
    Public lb출고액값 As System.Windows.Forms.Label
    Public old납품예정일 As DateTime
    Public GTIT삭제대상 As Boolean

    Public Sub New(ByVal mDate As String, ByVal mJunNo As Integer, ByVal mCust As Integer, ByVal mJi As Integer, ByVal mSa As Integer,
                   ByVal InWorkKind As Integer, ByVal InWork As String, ByVal Conn As OleDb.OleDbConnection, ByVal f As fp유틸,
                   ByVal fpS As FarPoint.Win.Spread.SheetView, ByVal al원본전표 As ArrayList, ByVal a새전표autokey() As Integer, ByVal aDelete As ArrayList)
        Me.mDate = mDate
        Me.mJunNo = mJunNo
        Me.mCust = mCust
        Me.mJi = mJi
        Me.mSa = mSa
        Me.InWorkKind = InWorkKind
        Me.InWork = InWork
        Me.Conn = Conn
        Me.f = f
        Me.fpS = fpS
        Me.al원본전표 = al원본전표
        Me.a새전표autokey = a새전표autokey
        Me.aDelete = aDelete
    End Sub

    ''' <summary>
    ''' Writes one work-log line for the save (slip date and number, row count and the shipped amount
    ''' shown). svILHIS 1 or 2 switches the history off, as it does for the web slips.
    ''' </summary>
    Public Function F전표HIS기록() As Boolean
        If config.svILHIS = 1 OrElse config.svILHIS = 2 Then Return True
        Dim n행 As Integer = 0
        For r As Integer = 0 To fpS.RowCount - 1
            If util.drVAL(fpS.Cells(r, f.pos("품목코드", True, True)).Value, True) > 0 Then n행 += 1
        Next
        Dim 금액 As String = If(lb출고액값 Is Nothing, "", lb출고액값.Text)
        MainUt.F작업로그기록(Conn, InWork & " 전표저장", "전표", False, mDate, mJunNo, n행 & "건 " & 금액 & StrIF(aDelete Is Nothing OrElse aDelete.Count = 0, "", " 삭제" & aDelete.Count & "건"))
        Return True
    End Function

    ''' <summary>
    ''' Carries the saved slip over to its orders (발주/수주). Not written: the order tables' statements
    ''' are not in the sources (COrder_Web's are blank too), so the orders are left as they are.
    ''' </summary>
    Public Sub Excute(Optional ByVal is주문신규로만처리 As Boolean = False)
    End Sub

    ''' <summary>
    ''' Recloses the monthly stock (MainUt.JEGOCHECK) for the items of the slip as loaded and as saved, for
    ''' the branch the slip kind concerns (the customer for branch kinds, mJi for kinds 20 and 26). Returns
    ''' "" or the error text.
    ''' </summary>
    Public Function F재고월결산() As String
        Dim aiItem As New ArrayList
        Dim aiJi As New ArrayList
        Dim n품목 As Integer
        If al원본전표 IsNot Nothing Then
            For Each o As Object() In al원본전표
                n품목 = CInt(util.NullToNum(o(1)))
                If n품목 > 0 AndAlso aiItem.IndexOf(n품목) = -1 Then aiItem.Add(n품목)
            Next
        End If
        For r As Integer = 0 To fpS.RowCount - 1
            n품목 = CInt(util.drVAL(fpS.Cells(r, f.pos("품목코드", True, True)).Value, True))
            If n품목 > 0 AndAlso aiItem.IndexOf(n품목) = -1 Then aiItem.Add(n품목)
        Next
        If util.ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 Then aiJi.Add(mCust)
        If util.ASCAN(New Integer() {20, 26}, InWorkKind) > -1 Then aiJi.Add(mJi)
        If aiItem.Count = 0 Then Return ""
        Try
            MainUt.JEGOCHECK(aiItem, aiJi)
        Catch ex As Exception
            Return "재고월결산 ERROR " & ex.Message
        End Try
        Return ""
    End Function
End Class
