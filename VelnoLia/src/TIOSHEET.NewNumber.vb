' Assigns new slip numbers in the JUNPO table and picks the customer for a new slip. F신규번호 builds
' one SQL batch from the configured or per-customer number range and the date-matching rule, runs
' it on the caller's connection, and returns the resulting number; when XDB is "M2000" it hands
' off to F신규번호190212before, which computes the number step by step instead. F상호칸으로 decides how the
' customer is chosen, and bt상호_Click completes a manual choice. Both selection paths set mCust and
' mCustName, then call F상호선택완료.
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

#Region " 변수설정 "
#End Region
#Region " 변수설정 "
    ''' <summary>
    ''' Set to True only when the older numbering query fails, just before the form is closed.
    ''' </summary>
    Private isCancel As Boolean
    Private isCustEdit As Boolean
    Private is운송지정 As Boolean
    ''' <summary>
    ''' Each numbering call replaces this with a new command on the caller's connection, so it only
    ''' ever holds the most recent one.
    ''' </summary>
    Private SelfDB As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Set once the transport-mode dialog in F상호칸으로 returns OK.
    ''' </summary>
    Private is거래추가 As Boolean
    ''' <summary>
    ''' True when F상호칸으로 leaves the customer to be typed in tb상호.
    ''' </summary>
    Private is상호입력 As Boolean
    ''' <summary>
    ''' Filled from the LanlaBex dialog together with m수신코드, and looked up in jemok for the labels.
    ''' </summary>
    Private m발신코드 As Integer
    Private m수신코드 As Integer
#End Region
#Region " 변수설정 "
#End Region
    ''' <summary>
    ''' IL91 defaults to the first two characters of mdate. 주문번호TAG, when non-empty, skips the
    ''' per-customer range. JUNPO테이블Insert여부 controls whether a JUNPO row is inserted in the same
    ''' batch.
    ''' </summary>
    Public Function F신규번호(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal mdate As String, Optional ByVal IL91 As String = "", Optional ByVal 주문번호TAG As String = "", Optional ByVal JUNPO테이블Insert여부 As Boolean = True) As Integer
        If XDB = "M2000" Then
            Return F신규번호190212before(ParamConn, mdate)
        End If
        SelfDB = ParamConn.CreateCommand
        If IL91 = "" Then IL91 = "" & drLEFT(mdate, 2)
        Dim SqlStr As String
        Dim inumJunn, inumJunn2 As Integer
        inumJunn = cfgFCODE_JUNN
        inumJunn2 = cfgFCODE_JUN2

        If 주문번호TAG = "" Then
            Dim Sg20 As String = ""
            ' Any failure while reading or parsing 전표메모 is swallowed, which keeps the configured
            ' cfgFCODE range.
            Try
                Sg20 = GuraeReadFast(ParamConn, "select 전표메모 from 거래처 where code = ", mCust, False, False)
                If Sg20.Length > 0 Then
                    If drAT("/", Sg20, False) > 0 Then
                        Dim 전표로더블first As Integer = drVAL(Split(Sg20, "/")(0), True)
                        Dim 전표로더블last As Integer = drVAL(Split(Sg20, "/")(1), True)
                        ' A memo of "100/199" gives the range 100 to 199. "199/100" or a memo
                        ' without "/" leaves the configured range unchanged.
                        If 전표로더블first < 전표로더블last Then
                            inumJunn = 전표로더블first
                            inumJunn2 = 전표로더블last
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        End If


        Dim Href As String = ""
        Dim Href2 As String = ""
        ' Without a valid range, gcode1 is compared with the literal CodeMax. With one, it is
        ' compared with the range start.
        Dim SqlStr3 As String = "CodeMax"
        SqlStr = "date like" & Qid1 & mdate & Qid1

        ' With a valid range the date always matches mdate exactly. Only the no-range case uses
        ' svJUNNO: 1 matches on the first five characters, 2 on the first two, and any other value
        ' matches the exact date.
        If inumJunn < inumJunn2 And inumJunn > 0 And inumJunn2 > 0 Then
            SqlStr3 = "" & inumJunn
            Href = "和篇 skeur janpo WHERE a전표번호 BETWEEN " & inumJunn & " and " & inumJunn2 & " "
            Href2 = "和 the janpo WHERE a전표번호 BETWEEN " & inumJunn & " and " & inumJunn2 & " "
        Else
            Select Case svJUNNO
                Case 1
                    SqlStr = "date like" & Qid1 & drLEFT(mdate, 5) & "%" & Qid1
                Case 2
                    SqlStr = "date like" & Qid1 & drLEFT(mdate, 2) & "%" & Qid1
                Case Else
            End Select
        End If
        Dim SqlStr2 As String
        SqlStr2 = "select max(code) from JUNPO"
        SqlStr2 &= " where"
        SqlStr2 &= " "
        SqlStr2 &= " "
        SqlStr2 &= " "
        SqlStr2 &= " "
        SqlStr2 = SqlStr2 & " gcode2 = " & ID폼 & " "
        SqlStr2 = SqlStr2 & " and gcode1 = " & SqlStr3 & " "
        ' IL91 is placed into the WHERE clause as-is, so its text determines the condition that
        ' joins the range filter.
        SqlStr2 = SqlStr2 & " " & IL91 & " and " & SqlStr & Href & " "
        ' The second, union-ed maximum ignores gcode2, so it spans slips of every form that share
        ' the same gcode1 and date rule.
        If IL91 <> "IL91" Then
            SqlStr2 = SqlStr2 & " union all select max(code) from JUNPO where gcode1 = " & SqlStr3 & " "
            SqlStr2 = SqlStr2 & " and " & SqlStr & Href2 & " "
        End If
        SqlStr2 &= " order by 1 desc"
        SqlStr2 &= " "
        SqlStr2 &= " "
        SqlStr2 &= " "
        ' The insert records the form, date, customer, mJi, mSa, user and host name, with memo1
        ' set to '0'.
        If IL91 <> "IL91" Then
            If JUNPO테이블Insert여부 Then
                SqlStr2 &= "INSERT INTO JUNPO (gcode2, date, gcode5, gcode4, gcode3, gcode9, worker, memo1) "
                SqlStr2 &= "VALUES(" & ID폼 & ",'" & mdate & "', " & mCust & ", " & mJi & ", " & mSa & ", '" & xID & "', '" & Net.Dns.GetHostName() & "', '0');"
            End If
        End If

        SqlStr2 &= " select @@identity"
        Dim Returnnum As Integer
        Try
            SelfDB.CommandText = SqlStr2
            ' The whole batch runs in a single ExecuteScalar call. On an exception the result is 0
            ' and the error goes to F에러리포트, so callers must treat 0 as a failure.
            Returnnum = NullToNum(SelfDB.ExecuteScalar())
        Catch ex As Exception
            Returnnum = 0
            F에러리포트("신규번호:" & ex.Message, "", False)
        End Try
        DebugToFile("신규번호순서 " & Returnnum & " " & SqlStr2, False)
        Return Returnnum
    End Function
    ''' <summary>
    ''' Works in separate queries rather than one batch. It returns -1 after closing the form when
    ''' the first query fails, and never returns more than 99999.
    ''' </summary>
    Public Function F신규번호190212before(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal mdate As String) As Integer
        SelfDB = ParamConn.CreateCommand
#Region " 원래 쿼리문 "
        '##신규전표번호
        Dim inumJunn, inumJunn2 As Integer
        ' A range applies only when both bounds are between 1 and 99999 and the first bound is
        ' below the second.
        If cfgFCODE_JUNN < cfgFCODE_JUN2 And cfgFCODE_JUNN > 0 And cfgFCODE_JUN2 > 0 And cfgFCODE_JUNN <= 99999 And cfgFCODE_JUN2 <= 99999 Then
            SelfDB.CommandText = "select max(code) from JUNPO where gcode1 = " & drLEFT(mdate, 2) & " and date = '" & mdate & "' and gcode1 >= " & cfgFCODE_JUNN & " and gcode1 <=" & cfgFCODE_JUN2
            inumJunn = NullToNum(SelfDB.ExecuteScalar())
            ' With range 100 to 199 and no existing code, the result starts at 100. If this form's
            ' highest gcode1 is 150, the next check raises it to 151.
            If inumJunn = 0 Then
                inumJunn = cfgFCODE_JUNN
            Else
                inumJunn = inumJunn + 1
            End If
            SelfDB.CommandText = "select max(gcode1) from JUNPO where date = '" & mdate & "' and gcode2 = " & ID폼 & " and gcode1 >=" & cfgFCODE_JUNN & " and gcode1 <=" & cfgFCODE_JUN2
            inumJunn2 = NullToNum(SelfDB.ExecuteScalar())
            If inumJunn2 > 0 And inumJunn2 >= inumJunn Then
                inumJunn = inumJunn2 + 1
            End If
            ' A result outside the range is pinned to the upper bound rather than wrapping around,
            ' so once the range is full every new slip receives cfgFCODE_JUN2.
            If inumJunn < cfgFCODE_JUNN Or inumJunn > cfgFCODE_JUN2 Then
                inumJunn = cfgFCODE_JUN2
            End If
        Else
            Dim SqlStr As String
            ' Uses the same svJUNNO date rule as F신규번호, but here it applies whenever no range is
            ' configured.
            Select Case svJUNNO
                Case 1
                    SqlStr = "date like" & Qid1 & drLEFT(mdate, 5) & "%" & Qid1
                Case 2
                    SqlStr = "date like" & Qid1 & drLEFT(mdate, 2) & "%" & Qid1
                Case Else
                    SqlStr = "date like" & Qid1 & mdate & Qid1
            End Select
            Dim SqlStr1 As String
            SqlStr1 = "select max(code) from JUNPO where gcode1 = " & drLEFT(mdate, 2) & " and " & SqlStr
            Dim mMyData1 As New System.Data.OleDb.OleDbDataAdapter(SqlStr1, ParamConn)


            Dim mTbl1 As New System.Data.DataTable
            Try
                mMyData1.Fill(mTbl1)
            Catch ex As Exception
                MsgBox("원접속 이상 : " & ex.Message)
                isCancel = True
                ' Sets isCancel before closing, then returns -1 so the caller can stop.
                Me.Close()
                F신규번호190212before = -1
                Exit Function
            End Try
            If mTbl1.Rows.Count > 0 Then
                If NullToNum(mTbl1.Rows(0)(0)) > 0 Then
                    inumJunn = NullToNum(mTbl1.Rows(0)(0)) + 1 '예전부터 전표마지막에 +1이었따.
                Else
                    inumJunn = 1
                End If
            Else
                inumJunn = 1
            End If


            SqlStr1 = "select max(gcode1) from JUNPO where gcode2 = " & ID폼 & " and " & SqlStr
            Dim mMyData2 As New System.Data.OleDb.OleDbDataAdapter(SqlStr1, ParamConn)

            Dim mTbl2 As New System.Data.DataTable
            mMyData2.Fill(mTbl2)

            ' The number has to exceed both the highest code for this date and this form's highest
            ' gcode1. Highest code 7 and gcode1 9 give 10.
            If mTbl2.Rows.Count > 0 Then
                If NullToNum(mTbl2.Rows(0)(0)) >= inumJunn Then
                    inumJunn = NullToNum(mTbl2.Rows(0)(0)) + 1
                End If
            Else
                inumJunn = 1
            End If
        End If
        '원래 쿼리문 끌
#End Region
        ' Caps the result to five digits whichever branch produced it.
        If inumJunn > 99999 Then
            inumJunn = 99999
        End If

        F신규번호190212before = inumJunn
    End Function
    ''' <summary>
    ''' Checks the branches in a fixed order: transport dialog, fixed-staff kinds, the configured
    ''' fixed branch, the class-based fixed branch, the constructor customer, and finally manual
    ''' entry.
    ''' </summary>
    Public Sub F상호칸으로(ByVal ParamConn As System.Data.OleDb.OleDbConnection, Optional ByVal is신규버튼클릭 As Boolean = False)
#Region " 초기화 설정 "
        ' In this mode only a click on the new-slip button opens the dialog. Every other call
        ' returns without choosing a customer.
        If cfgFWORK = 8 And (InWorkKind = 1 Or InWorkKind = 3) Then
            If is신규버튼클릭 = False Then Exit Sub
            Dim mChoose As New LanlaBex
            mChoose.pkind = InWorkKind
            mChoose.gb계정선택.Enabled = False
            ' The billing code becomes mCust, and its name, read through lb사원, becomes mCustName.
            If mChoose.ShowDialog = DialogResult.OK Then
                m발신코드 = mChoose.p발신
                m수신코드 = mChoose.p수신
                mCust = mChoose.p청구
                lb상호.Text = Label_Amp_And(GuraeRead("select code,a상호 from jemok where code = ", m발신코드, False, False))
                lb지판.Text = GuraeRead("select code,a상호 from jemok where code = ", m수신코드, False, False)
                lb사원.Text = GuraeRead("select code,a상호 from jemok where code = ", mCust, False, False)
                mCustName = lb사원.Text
                is운송지정 = True
                EditMode(ParamConn, True, False)
                is거래추가 = True
            End If
            Exit Sub
        End If
        Dim clsJIJum As New C지점고정
        ' These kinds skip customer selection and go straight into edit mode, unless fixed-staff
        ' handling returns False.
        If InWorkKind = 10 Or InWorkKind = 15 Or InWorkKind = 7 Or InWorkKind = 8 Then
            If cfgFJUNINP17 = 2 Then
                If F사원고정처리(ParamConn) = False Then Exit Sub
            End If
            Me.EditMode(ParamConn, True, False)
        ElseIf (VIP유료(False) AndAlso ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 AndAlso ctm지점고정.Checked) And util.ASCAN(OUTARR2, cfg지점고정코드) > 0 Then
            F상호초기화()
            mCust = cfg지점고정코드
            mCustName = GuraeReadFast(ParamConn, "select JIJUM FROM TRADER where CODE = ", mCust, False, False)
            tb상호.Text = mCustName
            lb상호.Text = Label_Amp_And(mCustName)
            ctm전체찾기.Enabled = False
            F상호선택완료()
        ElseIf (VIP유료(False) AndAlso ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 AndAlso clsJIJum.F지점고정거래처코드(x지점고정) > 0) Then
            F상호초기화()
            mCust = clsJIJum.F지점고정거래처코드(x지점고정)
            mCustName = GuraeReadFast(ParamConn, "select JIJUM FROM TRADER where CODE = ", mCust, False, False)
            tb상호.Text = mCustName
            lb상호.Text = Label_Amp_And(mCustName)
            ctm전체찾기.Enabled = False
            F상호선택완료()
        ElseIf initmCust > 0 Then
            F상호초기화()
            mCust = initmCust
            initmCust = 0
            mCustName = GuraeReadFast(ParamConn, "select JIJUM FROM TRADER where CODE = ", mCust, False, False)
            tb상호.Text = mCustName
            lb상호.Text = Label_Amp_And(mCustName)
            ctm전체찾기.Enabled = False
            F상호선택완료()
        Else
            ' Shows the text box instead of the label so a name can be typed, then submitted
            ' through bt상호_Click.
            F상호초기화()

            bt상호.Enabled = True
            tb상호.Visible = bt상호.Enabled
            lb상호.Visible = Not bt상호.Enabled
            tb상호.Text = ""
            tb상호.Focus()
            is상호입력 = True
        End If
#End Region

    End Sub
    ''' <summary>
    ''' A positive code in the first element of the G_EDIT result means a customer was chosen.
    ''' Anything else clears the customer and refocuses the text box.
    ''' </summary>
    Private Sub bt상호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt상호.Click
        Cursor = Cursors.WaitCursor
        Dim mya() As String = G_EDIT(mCust, tb상호.Text, True, isCustEdit, False, False)
        ' After the first search the flag stays True, and it is passed to every later G_EDIT call.
        isCustEdit = True
        If mya(0) > 0 Then
            mCust = mya(0)
            mCustName = CStr(mya(1))
            bt상호.Enabled = False
            tb상호.Visible = False
            lb상호.Visible = True
            tb상호.Text = mCustName
            lb상호.Text = Label_Amp_And(mCustName)
            ' With the branch-fixed option checked, the chosen customer is also saved as the fixed
            ' branch code, both in memory and in the JUNPO지점고정 setting.
            If util.ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 AndAlso ctm지점고정.Checked Then
                cfg지점고정코드 = mCust
                util.cfg("JUNPO지점고정", CStr(mCust))
            End If
            If InWorkKind = 1 Or InWorkKind = 3 Or InWorkKind = 14 Or InWorkKind = 21 Then
                If cfg숫자("전표체인사용유무", "단순호환", "") = 1 Then
                    Dim chainPopup As New ValraTraPopUp
                    chainPopup.p거래처코드 = mCust
                    chainPopup.ShowDialog()
                End If
            End If
        Else
            ' Exits without calling F상호선택완료, so the slip stays waiting for a customer.
            mCust = 0
            mCustName = ""
            tb상호.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        F상호선택완료()
        Cursor = Cursors.Arrow
    End Sub
End Class
