Option Strict Off
Option Explicit On
Imports VelnoLia.util
Imports VelnoLia.config
Imports VelnoLia.MainUt
Partial Class GuraeGet
    Inherits System.Windows.Forms.Form
#Region " FIELD "
    ''' <summary>
    ''' Set to True by 플래그 once any top-level TextBox changes after loading has finished, and
    ''' checked in Form_Unloading to decide whether to ask before closing.
    ''' </summary>
    Private isModified As Boolean       ' 수정된 Data가 있는지 검사...
    ''' <summary>
    ''' Stays False while 메뉴등록 fills the controls, so text changes made during setup do not count as
    ''' user edits.
    ''' </summary>
    Private isView As Boolean       ' 화면 표시가 끝났는지 검사...
    ''' <summary>
    ''' Each DbAppend call points this at a command on that call's own connection and transaction.
    ''' </summary>
    Private CMD9 As OleDb.OleDbCommand
    Private 선수금구분 As String
    Private 화면선택 As Integer
    Private 멀티커넥션 As Integer
    ''' <summary>
    ''' Holds the new-partner settings string from cfgRead. DbAppend and 메뉴등록 both reload it, and
    ''' its fields are read by position through SUBS.
    ''' </summary>
    Private XSESYO As String
    Private 화면옵션 As String
    Private pic As PicEdit
#End Region
#Region " CONTROLS "
#End Region
#Region " Methods "
    ''' <summary>
    ''' whichTab only matters when it is 4: the yearly count value written is then 0.
    ''' </summary>
    Public Function DbAppend(ByVal p거래처명 As String,
                Optional ByVal p전화 As String = "",
                Optional ByVal p관리코드 As String = "",
                Optional ByVal p우편번호 As String = "",
                Optional ByVal p주소 As String = "",
                Optional ByVal p휴대폰 As String = "",
                Optional ByVal p이메일 As String = "",
           Optional ByVal whichTab As Integer = 0) As Integer        ' 새로운 Record를  추가하고, Primary Key값을 돌려준다. 실패하면 0을 리턴한다.

        ' The same value goes into the insert both as the second numeric column and as the
        ' starting value of f로그.
        Dim b2표준마진율 As Integer = Convert.ToInt32(cfg숫자(SYS.구매부가세율))
        XSESYO = cfgRead(화면옵션, SYS.신규거래처설정, "") : If XSESYO = "" Then
            XSESYO = "" & Chr(0) & "" & Chr(0) & "1" & Chr(0) & " 9" & Chr(0) & "발        "
            '매출원가율영업이익율       거래로그        거래년월
        End If

        ' Each setting is read from a fixed position of XSESYO and converted with drVAL, so
        ' changing the string layout shifts every value below.
        Dim d매출원가율 As Integer = CInt(drVAL(SUBS(XSESYO, 1, 1), True))
        Dim d영업이익율 As Integer = CInt(drVAL(SUBS(XSESYO, 2, 1), True))
        Dim f로그 As Integer = b2표준마진율
        Dim f마진율 As Integer = CInt(drVAL(SUBS(XSESYO, 4, 1), True))
        Dim f표준거래 As Integer = CInt(drVAL(SUBS(XSESYO, 5, 2), True))
        Dim f거래처구분 As Integer = CInt(drVAL(SUBS(XSESYO, 7, 1), True))
        Dim g세액 As Integer = CInt(drVAL(SUBS(XSESYO, 8, 3), True))
        Dim h금액 As Integer = CInt(drVAL(SUBS(XSESYO, 11, 6), True))
        Dim i년간건수합계 As Integer = CInt(drVAL(SUBS(XSESYO, 17, 4), True))

        ' For example, a stored count of 12 resets all these values and writes a count of 1, just
        ' like a partner type of 0 does.
        If i년간건수합계 >= 10 Or f거래처구분 = 0 Then d매출원가율 = 0 : d영업이익율 = 0 : f로그 = 0 : f마진율 = 0 : f표준거래 = 6 : g세액 = 0 : h금액 = 0 : i년간건수합계 = 1
        ' This applies after the reset above, so whichTab 4 always writes 0, whatever the stored
        ' count was.
        If whichTab = 4 Then i년간건수합계 = 0

        If f거래처구분 = 0 Then '거래처일때만
            d매출원가율 = 0 : d영업이익율 = 0 : f로그 = 0 : f마진율 = 0 : f표준거래 = 6 : g세액 = 0 : h금액 = 0
        End If

        ' Any zero or negative value falls back to 6, so the insert never gets a value below 1 for
        ' this column.
        If f표준거래 <= 0 Then f표준거래 = 6

        ' In price mode 1, g세액 and h금액 come from xProFile and replace any reset done above.
        If cfg숫자(SYS.단가관리, SYS.단가처리) = 1 Then
            g세액 = CInt(drVAL(SUBS(xProFile, 1, 5), True))
            h금액 = CInt(drVAL(SUBS(xProFile, 6, 5), True))
        End If

        ' Open and BeginTransaction run outside the Try, so a failure there reaches the caller as
        ' an exception instead of returning 0.
        Dim cnA2 As New OleDb.OleDbConnection(ConnStr)          '4.트랜잭션 시연
        cnA2.Open()
        CMD9 = cnA2.CreateCommand
        Dim tnA2 As System.Data.OleDb.OleDbTransaction = cnA2.BeginTransaction
        CMD9.Transaction = tnA2

        Try
            ' Only a message is shown here. The name is rewritten through STRT and the insert goes
            ' ahead without checking again.
            If drAT(SYS.거래처파일, p거래처명, False) > 0 Then
                MsgBox("코드생성오류: 이미 등록됨.  거래처명을 바꿉니다..", MsgBoxStyle.Critical)
                '------------------------------------------------------------------------------------------------(지분)
                p거래처명 = STRT(p거래처명, "()", "")
            End If
            ' Numbers are built straight into the SQL text, and strings go through positional ?
            ' markers. There are 15 values in all (2, 6, 5, 2), and their order must match the
            ' column list 거래처1.
            CMD9.CommandText = "insert into " & 거래처파일 & "(" & 거래처1 & ") values " _
            & "(?,?," _
            & i년간건수합계 & "," & b2표준마진율 & "," _
            & d매출원가율 & "," & d영업이익율 & "," _
            & f마진율 & "," & f표준거래 & "," _
            & "?,?,?,?,?," _
            & g세액 & "," & h금액 & ")"
            ' OLE DB binds markers by position, so these seven calls must stay in the same order
            ' as the ? marks. If() turns Nothing into an empty string.
            CMD9.Parameters.AddWithValue("?", If(p거래처명, ""))
            CMD9.Parameters.AddWithValue("?", If(p관리코드, ""))
            CMD9.Parameters.AddWithValue("?", If(p전화, ""))
            CMD9.Parameters.AddWithValue("?", If(p우편번호, ""))
            CMD9.Parameters.AddWithValue("?", If(p주소, ""))
            CMD9.Parameters.AddWithValue("?", If(p휴대폰, ""))
            CMD9.Parameters.AddWithValue("?", If(p이메일, ""))
            CMD9.ExecuteNonQuery()
            ' The parameters are cleared so the next statement runs with no leftover bindings.
            CMD9.Parameters.Clear()
            ' It runs on the same connection and transaction as the insert, so it returns the key
            ' just created.
            CMD9.CommandText = "SELECT @@IDENTITY" ' Ace / Jet 구문 예제
            ' ExecuteScalar returns an Object; it becomes an Integer here only because Option
            ' Strict is Off.
            DbAppend = CMD9.ExecuteScalar
            ' The commit comes after reading the key, so a failure while reading it also rolls
            ' back the insert.
            tnA2.Commit()
        Catch ex As Exception
            ' Rollback runs in its own Try so a failing rollback is only written to the console
            ' and the method still returns 0.
            Try
                Call MsgBox(ex.Message)
                tnA2.Rollback()
            Catch ex2 As Exception
                If tnA2.Connection IsNot Nothing Then
                    System.Console.WriteLine("An exception of type " & ex.GetType.ToString & " was encountered while attempting to roll back the transaction.")
                End If
                System.Console.WriteLine("An exception was encountered while attempting to roll back the transaction: " & ex2.ToString & ".")
            End Try
            DbAppend = 0
        End Try
        cnA2.Close()
    End Function
#End Region
    ''' <summary>
    ''' Drops the form's reference to the PicEdit helper when the form has closed.
    ''' </summary>
    Private Sub Form_Unload(ByVal a As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        pic = Nothing
    End Sub
    Private Sub Form_Unloading(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' If 이메일체크 fails, the form always stays open before any question about unsaved changes.
        If 이메일체크() = False Then b.Cancel = True : Exit Sub
        ' A close with DialogResult OK skips the question even when data was changed.
        If isModified = True And DialogResult <> Windows.Forms.DialogResult.OK Then
            If MsgBox("변경되었음! 무시할까?", MsgBoxStyle.YesNo, "저장버튼 클릭") = vbNo Then b.Cancel = True : Exit Sub
        End If

    End Sub
    Private Sub 메뉴등록(ByVal a As Object, ByVal b As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Each load of this form adds one to the shared modal-window counter.
        x모달창카운트 = x모달창카운트 + 1
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색 '사용자설정.
            Call F버튼색상처리(Me.BackColor, bt구분찾기, bt기타, bt연간거래, bt우편번호찾기1, bt우편번호찾기2, bt저장, bt중복검사, bt취소)
        End If

        '이메일 콤보...
        cb이메일.SelectedIndex = 0
        cb디엠.DataSource = New String() {"유", "무", "간헐"}
        cb디엠발송지.DataSource = New String() {"거래처", "우편번호"}
        cb부가세입력.DataSource = a부가세구분
        cb발수주처리.DataSource = New String() {"단순수주", "전표재고"}
        cb단가등급.DataSource = a단가등급

        ' The list is rebuilt from empty so a repeated load does not add the entries twice.
        cb단가처리법.Items.Clear()
        cb단가처리법.Items.Add("단순비례배율")
        ' The longer list from a단가처리법 is used only when 특수업종 5 and price mode 1 are both true;
        ' otherwise there are exactly two choices.
        If F특수업종(5) = True AndAlso cfg숫자(SYS.단가관리, SYS.단가처리) = 1 Then
            For 자바 As Integer = 0 To a단가처리법.Length - 1
                cb단가처리법.Items.Add(a단가처리법(자바))
            Next
        Else
            cb단가처리법.Items.Add("고정+정율")
        End If

        cb선결재.DataSource = New String() {"절대 안함", "항상요구", "업체선택시만", "무조건"}

        bt관리카드.Visible = F특수업종(11)

        ' The credit boxes are shown only when 외상관리 is 0.
        tb황외상.Visible = BooIF(cfg숫자(SYS.외상관리) = 0, True, False)
        tb적외상.Visible = BooIF(cfg숫자(SYS.외상관리) = 0, True, False)

        ' This is visible only when the credit boxes are shown and at least one of the two 거래처입력
        ' screen settings is not blank.
        cb선결재.Visible = tb적외상.Visible And BooIF(cfgRead(화면설정.거래처입력, "", "").Trim + cfgRead(화면설정.거래처입력2, "", "").Trim <> "", True, False)

        ' The same default as in DbAppend, so the form and the insert read the same layout.
        XSESYO = cfgRead(화면옵션, SYS.신규거래처설정, "") : If XSESYO = "" Then
            XSESYO = "" & Chr(0) & "" & Chr(0) & "1" & Chr(0) & " 9" & Chr(0) & "발        "
        End If

        ck선택사항기억.Checked = BooIF(SUBS(XSESYO, 7, 1) = "선", True, False)

        ' Settings 1 and 2 both select road-name search; any other value selects lot-number
        ' search.
        If cfg숫자(SYS.주소찾기) = 1 Then
            rd도로명검색5.Checked = True
        ElseIf cfg숫자(SYS.주소찾기) = 2 Then
            rd도로명검색5.Checked = True
        Else
            rd지번검색.Checked = True
        End If

        If 멀티커넥션 > 0 Then
            Me.Text = "" & 선수금구분 & "[" & 화면선택 & "]" _
            & STRZERO(멀티커넥션, 2) & " " & al멀티커넥션(멀티커넥션)(2)
        Else
            Me.Text = "" & 선수금구분 & "[" & 화면선택 & "]"
        End If


        초기화1()
        gb직원.Visible = False

        F필드명표시()
        tex()

        If cfg숫자("", "거래관리카드팝업", "") = 1 Then If F특수업종(11) Then ctm거래관리카드팝업_Click(a, b)

        Dim c As Control
        ' Only direct children of the form are walked, so text boxes inside containers such as
        ' group boxes do not set the modified flag.
        For Each c In Me.Controls
            If TypeOf c Is TextBox Then
                AddHandler c.TextChanged, AddressOf 플래그
            End If
        Next
        ' This is set last so that everything filled in above leaves isModified False.
        isView = True
    End Sub
    Private Sub 플래그(ByVal a As Object, ByVal b As System.EventArgs)
        If isView = False Then Exit Sub
        isModified = True
    End Sub

End Class
