Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports System.Threading
''' <summary>
''' Form that polls one packed status string every 5000 ms and paints it onto the extension buttons,
''' department buttons, totals and status bar. Load builds the extension table and starts the poll.
''' The blink timers flash the department buttons from flags the poll sets. FormClosing stops the
''' threads and saves the window bounds.
''' </summary>
Public Class Desk통화복사

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '초기화는 InitializeComponent() 호출 뒤에 추가하십시오.

    End Sub

    Private nIdx, nIdx2, nIdx3 As Integer
    Private thr통화상태 As Thread
    Private isStop As Boolean
    ''' <summary>
    ''' str위치 keeps the bounds string read at Load, so FormClosing can skip writing when nothing
    ''' changed. str위치나머지 keeps whatever follows its first 18 characters.
    ''' </summary>
    Private str위치나머지 As String, str위치 As String = "", strCfg파일 As String = (dn.ConfigFileFolder + "TongregCopy"), strCfg기본 As String = dn.ConfigFileFolder + "" + "TongregCopy.ini"

    Private bt내선들() As Button
    Private str버튼글() As String
    ''' <summary>
    ''' Parallel arrays with one slot per row of obj내선표, in the same order, filled once in Load.
    ''' </summary>
    Private n사원번호() As Integer, n횟수() As Integer, str내선번호() As String, str전화번호() As String, dt갱신시각() As DateTime, str상태() As String
    Private is고객대기, is영업대기 As Boolean
    ''' <summary>
    ''' Columns are: the button, the extension key matched on click, the starting button text, the
    ''' value compared with the title field, and the number passed to SA_HIS.
    ''' </summary>
    Private obj내선표(,) As Object, thr보조 As Thread
    Private isBusy As Boolean
    Private tbData1 As New DataTable() '데이터테이블
    Private tbData2 As New DataTable() '데이터테이블
    Private tbData3 As New DataTable() '데이터테이블
    Private tbData4 As New DataTable() '데이터테이블
    Private tbData5 As New DataTable() '데이터테이블
    Private strTmp1 As String = ""
    Private strTmp2 As String = ""

#Region "통화상태"
    ''' <summary>
    ''' Every tick starts a new thread for 통화상태읽기. thr통화상태 keeps only the latest one, and that is
    ''' the one FormClosing aborts.
    ''' </summary>
    Private Sub tm통화상태_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tm통화상태.Tick
        thr통화상태 = New Thread(AddressOf 통화상태읽기) : thr통화상태.Start()
    End Sub

    ''' <summary>
    ''' Reads the current user's dr내선 value, which packs every display field into one string, plus
    ''' today's totals. Any exception ends the pass silently and leaves the previous display in
    ''' place.
    ''' </summary>
    Private Sub 통화상태읽기()
        Dim conn As OleDb.OleDbConnection = Nothing
        Try
            Dim dtRes As DataTable
            conn = New OleDb.OleDbConnection(config.ConnStr) : conn.Open()
            Dim dada As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("SELECT dr내선 FROM dr사원 WHERE dr사번='" + ConditionClass.drUserNum + "'", conn)
            dtRes = New DataTable() : dada.Fill(dtRes)
            Dim nday As String

            If dtRes.Rows.Count > 0 Then
                nday = dtRes.Rows(0)("dr내선")
            Else
                ' When the user has no row, the pass ends before any control changes.
                Exit Sub
            End If

            ' The first column is read as seconds and the second as today's call count for SK
            ' rows.
            dada = New OleDb.OleDbDataAdapter("Select IsNull(Sum(TimeDiff(second, cast(RegTime as Datetime),getdate())),0), count(*)  from dr통화상태 where cDay" + cYY(Now.Year) + "='20" + DTOC(Now, False, 0) + "' and DrType='SK'", conn)
            dtRes = New DataTable() : dada.Fill(dtRes)
            conn.Close()

            Me.Invoke(New MethodInvoker(Sub()
            If dtRes.Rows.Count > 0 Then
                Dim nSecond As Long = dtRes.Rows(0)(0)
                Dim nHour As Integer, nMinutue As Integer
                ' Example: 7384 seconds gives 2 hours, leaving 184, then 3 minutes, leaving 4
                ' seconds, which are not shown.
                nHour = Int(nSecond / 3600) : nSecond -= (nHour * 3600)
                nMinutue = Int(nSecond / 60) : nSecond -= (nMinutue * 60)
                bt총통화합계.Text = drSTR(nHour, 2) + ":" + STRZERO(nMinutue, 2)

                lb총콜수.Text = dtRes.Rows(0)(1)
            End If

            ' Fields are split on █. Field 0 feeds the title, 1 and 2 the status bar, 3 and 4 the
            ' departments, 5 the in-call label, and 6 onward one per extension button.
            Dim strDat() As String = drSPLIT(nday, "█", 0, 1000)
            If strDat(0).Trim = "" Then Exit Sub

            For i As Integer = 0 To obj내선표.GetUpperBound(0)
                If (drRIGHT(strDat(0), 11) = obj내선표(i, 3)) Then Me.Text = strDat(0) & "-" & obj내선표(i, 2)
            Next

            sbp통계.Text = strDat(1) : sbp시계.Text = strDat(2)
            ' Each department field splits on ♡ into text, back colour and state. The button is
            ' visible only when the state is 대기.
            bt고객지원부.Text = drSPLIT(strDat(3), "♡", 0, 1000)(0) : bt고객지원부.Visible = drSPLIT(strDat(3), "♡", 0, 1000)(2) = "대기" '기본대기
            bt영업부.Text = drSPLIT(strDat(4), "♡", 0, 1000)(0) : bt영업부.Visible = drSPLIT(strDat(4), "♡", 0, 1000)(2) = "대기"
            lb통화중.Text = drSPLIT(strDat(5), "♡", 0, 1000)(0) : lb통화중.Visible = drSPLIT(strDat(5), "♡", 0, 1000)(1) = "통화"
            Dim 당겨안받은횟수 As String : 당겨안받은횟수 = SUBS(bt고객지원부.Text, 3, 2)
            ' Characters 3 and 4 of the button text decide flashing: they must be non-blank and
            ' read as 0. For example, " 0" there flashes and "12" does not.
            is고객대기 = (drVAL(당겨안받은횟수, True) = 0 And 당겨안받은횟수.Trim <> "")
            ' While the button is flashing, the blink timer owns its colours, so the data colour
            ' is applied only when it is not.
            If Not is고객대기 Then bt고객지원부.BackColor = ColorFromString(drSPLIT(strDat(3), "♡", 0, 1000)(1))
            Dim 영업안받은횟수 As String : 영업안받은횟수 = SUBS(bt영업부.Text, 3, 2)
            is영업대기 = (drVAL(영업안받은횟수, True) = 0 And 영업안받은횟수.Trim <> "")
            If Not is영업대기 Then bt영업부.BackColor = ColorFromString(drSPLIT(strDat(4), "♡", 0, 1000)(1))

            For i As Integer = 0 To bt내선들.Length - 1
                nday = strDat(6 + i)
                ' Each button field splits on ♡ into text, fore colour and back colour.
                bt내선들(i).Text = drSPLIT(nday, "♡", 0, 1000)(0)
                bt내선들(i).ForeColor = ColorFromString(drSPLIT(nday, "♡", 0, 1000)(1))
                bt내선들(i).BackColor = ColorFromString(drSPLIT(nday, "♡", 0, 1000)(2))
            Next
            End Sub))

        Catch ex As Exception
        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub
#End Region
#Region "폼이벤트"
    Private Sub Desk통화복사_FormClosing(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Both threads are aborted before the bounds are saved, so no poll keeps updating the form
        ' as it closes.
        If thr통화상태 IsNot Nothing Then thr통화상태.Abort()
        If thr보조 IsNot Nothing Then thr보조.Abort()

        ' The layout is height (4), width (4), top (5) and left (5), 18 characters matching the
        ' offsets Load reads back, followed by the rest Load kept in str위치나머지.
        Dim nlst As String = ""
        nlst += drSTR(Height, 4)
        nlst += drSTR(Width, 4)
        nlst += drSTR(Top, 5)
        nlst += drSTR(Left, 5)
        nlst += str위치나머지
        If str위치 <> nlst Then cfg(strCfg파일, nlst)
    End Sub

    Private Sub Desk통화복사_Load(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load
        str위치 = cfgRead(strCfg파일, strCfg기본, "")
        If str위치.Trim = "" Then str위치 = strCfg기본
        ' Characters 9–13 give top, 14–18 left, 5–8 width and 1–4 height.
        F폼조정_독립(Me, drVAL(SUBS(str위치, 9, 5), True), drVAL(SUBS(str위치, 14, 5), True), drVAL(SUBS(str위치, 5, 4), True), drVAL(SUBS(str위치, 1, 4), True), False)

        str위치나머지 = SUBS(str위치, 19, 10000000)

        ' Row order must match the per-extension fields of the status string, because row i pairs
        ' with field 6+i.
        obj내선표 = {{bt200, "200", "Button25", dr지원만춘, 5},
               {bt201, "201", "Button25", dr소중현, 87},
               {bt202, "202", "Button25", dr유입상, 41},
               {bt203, "203", "Button25", dr주일선, 1003},
               {bt204, "204", "Button25", dr나태권, 19},
               {bt205, "205", "Button25", dr조남례, 3},
               {bt206, "206", "Button25", dr이완용, 37},
               {bt207, "207", "Button25", dr성만호, 29},
               {bt208, "208", "Button25", dr지웅수, 1004},
               {bt209, "209", "Button25", dr안기석, 36},
               {bt210, "210", "Button25", dr이철, 73},
               {bt230, "230", "Button25", dr김한습, 7},
               {bt231, "231", "Button25", dr김동옥, 6},
               {bt232, "232", "Button25", dr임종현, 9},
               {bt211, "211", "Button25", dr국현, 62},
               {bt212, "212", "Button25", dr이성재, 60},
               {bt242, "사무실", "Button25", dr사무실, 10},
               {bt213, "213", "Button25", dr백현, 36},
               {bt234, "234", "Button25", dr이종찬, 3},
               {bt233, "233", "Button25", dr조도화, 52},
               {bt236, "236", "Button25", dr김형식, 26},
               {bt237, "237", "Button25", dr이성수, 54},
               {bt238, "238", "Button25", dr최현숙, 78},
               {bt239, "239", "Button25", dr박명애, 61},
               {bt240, "240", "Button25", dr박영실, 91},
               {bt235, "235", "Button25", "", 0},
               {bt241, "241", "Button25", dr이미숙, 92},
               {bt243, "243", "Button25", "", 0}}

        ' ReDim with the upper bound gives one element per table row.
        ReDim bt내선들(obj내선표.GetUpperBound(0)) : ReDim dt갱신시각(0 To bt내선들.Length - 1)
        ReDim str상태(0 To bt내선들.Length - 1) : ReDim str버튼글(0 To bt내선들.Length - 1)
        ReDim n횟수(0 To bt내선들.Length - 1) : ReDim n사원번호(0 To bt내선들.Length - 1) : ReDim str내선번호(0 To bt내선들.Length - 1)
        ReDim str전화번호(0 To bt내선들.Length - 1)
        For nIdx = 0 To obj내선표.GetUpperBound(0)
            bt내선들(nIdx) = obj내선표(nIdx, 0) : str내선번호(nIdx) = obj내선표(nIdx, 1)
            bt내선들(nIdx).Text = obj내선표(nIdx, 2) : str버튼글(nIdx) = obj내선표(nIdx, 2) : str전화번호(nIdx) = obj내선표(nIdx, 3) : n사원번호(nIdx) = obj내선표(nIdx, 4) : n횟수(nIdx) = 0
            str상태(nIdx) = "" : dt갱신시각(nIdx) = Now
        Next

        ' Calling the handler directly makes the first read happen now, rather than after the
        ' first interval.
        tm통화상태.Enabled = True : tm통화상태_Tick(a, b)
    End Sub

    Private Sub bt내선_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt200.Click, bt201.Click, bt202.Click, bt203.Click, bt204.Click, bt205.Click, bt206.Click, bt207.Click, bt208.Click, bt209.Click, bt210.Click, bt230.Click, bt231.Click, bt232.Click, bt211.Click, bt212.Click, bt242.Click, bt213.Click, bt234.Click, bt233.Click, bt236.Click, bt237.Click, bt238.Click, bt239.Click, bt240.Click, bt235.Click, bt241.Click
        Dim btn As Button = CType(a, Button)
        Dim n사원 As Integer
        ' Drops the two-letter prefix, so bt201 gives 201. bt242 gives 242, but its row holds 사무실
        ' in column 1, so clicking it opens nothing.
        Dim str번호 As String = SUBS(btn.Name, 3, 10000000)
        Dim nPos As Integer = Array.IndexOf(str내선번호, str번호)
        If nPos < 0 Then Exit Sub
        n사원 = n사원번호(nPos)
        ' ShowDialog returns only when the history window closes.
        With New SA_HIS(n사원)
            .MinimizeBox = False : .ShowDialog()
        End With
    End Sub


    Private Sub tmBlink고객_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tmBlink고객.Tick
        If is고객대기 Then
            ' Comparing colour names switches between white on orange-red and the system colours
            ' on each one-second tick.
            If bt고객지원부.ForeColor.ToString = SystemColors.ControlText.ToString Then
                bt고객지원부.ForeColor = Color.White : bt고객지원부.BackColor = Color.OrangeRed
            Else
                bt고객지원부.ForeColor = SystemColors.ControlText : bt고객지원부.BackColor = SystemColors.Control
            End If
        Else
            Dim nOneCnt As String : nOneCnt = SUBS(bt고객지원부.Text, 3, 2)
            ' When not flashing, the button returns to system colours unless characters 3 and 4
            ' read as 1; in that case the poll's colour stays.
            If drVAL(nOneCnt, True) <> 1 Then bt고객지원부.ForeColor = SystemColors.ControlText : bt고객지원부.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub tmBlink영업_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tmBlink영업.Tick
        If is영업대기 Then
            If bt영업부.ForeColor.ToString = SystemColors.ControlText.ToString Then
                bt영업부.ForeColor = Color.White : bt영업부.BackColor = Color.OrangeRed
            Else
                bt영업부.ForeColor = SystemColors.ControlText : bt영업부.BackColor = SystemColors.Control
            End If
        Else
            Dim nOneCnt As String : nOneCnt = SUBS(bt영업부.Text, 3, 2)
            ' This applies the same rule as the customer button to the sales button.
            If drVAL(nOneCnt, True) <> 1 Then bt영업부.ForeColor = SystemColors.ControlText : bt영업부.BackColor = SystemColors.Control
        End If
    End Sub

#End Region


End Class
