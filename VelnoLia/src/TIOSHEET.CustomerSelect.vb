Imports System.Data.OleDb

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reused by F사원고정처리; each lookup there replaces it with a new command.
    ''' </summary>
    Private cmd공용 As OleDbCommand
    ''' <summary>
    ''' Set to True once the customer confirmation has reached EditMode.
    ''' </summary>
    Private is상호확인완료 As Boolean

    ''' <summary>
    ''' Runs after a customer is picked. The customer passes a fixed-customer rule and a class
    ''' check, then takes a slip number through F거래처라벨표시 when the kind allows. Duplicates for the day
    ''' are offered as continue, cancel or open the existing slip. Control ends either on the 지판
    ''' field or in EditMode, and conn2 is shared by every step.
    ''' </summary>
    Private Sub F상호선택완료()
        Dim acomm1 As OleDbDataAdapter
        Dim conn2 As OleDbConnection
        Dim chkcust As Boolean
        Dim query1 As String
        Dim ds1 As DataTable
        Dim reccount As Int32
        Dim msg As String
        Dim chklast As Int32
        Dim n As Int32
        Dim f2 As Ask중복전표
        Dim twice As Int32

        chkcust = True
        ' For kinds listed in a지점관련전표, the customer must appear in config.OUTARR.
        If mCust > Nothing And ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 Then
            If ASCAN(config.OUTARR, mCust) < 0 Then
                SIGN("기타전표는 [ " & "기타거래처" & " ]으로만 입력하실수 있습니다!")
                chkcust = False
            End If
        End If
        conn2 = New OleDbConnection(config.ConnStr)
        conn2.Open()

        Call F거래처비고알림창(conn2, InWorkKind, mCust, False)

        Dim 거래처구분 As Int32
        ' Only active when the 거래처구분 option is 1. For example, kind 3 with class 2 shows the
        ' prompt, and answering No clears chkcust. Kinds other than 1 to 4 never prompt.
        If cfg숫자("거래처구분") = 1 Then
            거래처구분 = GuraeReadFast(conn2, "거래처구분", mCust, False, False)
            Select Case InWorkKind
                Case 1, 3
                    If 거래처구분 = 2 Then
                        If MsgBox("구분이 [현금거래처]로 설정되어 있습니다.(거래처정보참조)" & vbNewLine & "계속 진행 하시겠습니까?", vbYesNo, "알림") = vbNo Then
                            chkcust = False
                        End If
                    End If
                Case 2, 4
                    If 거래처구분 = 1 Then
                        If MsgBox("구분이 [외상거래처]로 설정되어 있습니다.(거래처정보참조)" & vbNewLine & "계속 진행 하시겠습니까?", vbYesNo, "알림") = vbNo Then
                            chkcust = False
                        End If
                    End If
            End Select
        End If

        ' Rejection clears mCust and reopens the customer text box. conn2 is closed here because
        ' nothing later runs.
        If chkcust = False Then
            conn2.Close()
            mCust = 0
            bt상호.Enabled = True
            tb상호.Visible = True
            lb상호.Visible = False
            tb상호.Focus()
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        Dim someflag As Boolean
        someflag = False

        If ASCAN(New Integer() {20, 22, 23, 26}, InWorkKind) > -1 _
            Or (config.cfgFJUNINP10 = 2 _
            And InWorkKind = 19) Then         '중지계산서는 전표번호중복구분이 되므로..
            GoTo 중복체크추림
        End If

        Call F거래처라벨표시(conn2)
        ' Passed to EditMode as its third argument.
        someflag = True '전표번호를 NEW로 받았는가..@

중복체크추림:

        ' Looks for slips with the same date, the same AGUBUN, and the same customer in both ACUST
        ' (as text) and AJMATA1 (as a number).
        If config.cfgJUNPO_REP = 1 Then     '동일거래처 일자별 전표중복 체크...
            If InWorkKind = 22 Or _
                InWorkKind = 23 Or _
                (InWorkKind = 19 _
                And config.cfgFJUNINP10 = 2) Then
                query1 = _
                "select * from ioSheet where (Left(AYYMMDD,2 )=?)" & " and (AYYMMDD = ?)" & _
                " and (AGUBUN='" & mJunNo & "') and (ACUST='" & mJi & "')" & " and (AJMATA1=" & mJi & ")"
            Else
                query1 = _
                "select * from ioSheet where (Left(AYYMMDD,2 )=?)" & " and (AYYMMDD = ?)" & _
                " and (AGUBUN='" & mJunNo & "') and (ACUST='" & mCust & "')" & " and (AJMATA1=" & mCust & ")"
            End If

            acomm1 = New OleDbDataAdapter(query1, conn2)
            ' OleDb binds "?" by position, so the two-character prefix must be added before the
            ' full date.
            acomm1.SelectCommand.Parameters.AddWithValue("?", If(drLEFT(mDate, 2), ""))
            acomm1.SelectCommand.Parameters.AddWithValue("?", If(mDate, ""))
            ds1 = New DataTable
            acomm1.Fill(ds1)
            reccount = ds1.Rows.Count
            If reccount > 0 Then
                msg = ""
                ' Taken from the final row returned. It is used in the dialog caption and as the
                ' slip number loaded for choices 3 and 4.
                chklast = CInt(ds1.Rows(ds1.Rows.Count - 1)("ANO"))

                For n = 0 To ds1.Rows.Count - 1
                    msg = msg & mCustName & " " & drSTR(CDec(ds1.Rows(n)("ATOTAL")), 4) & " " & KSTR2(CInt(ds1.Rows(n)("ANO")), 0) & vbLf
                Next
                ' For paid VIP with a branch kind and x지점고정 between 1 and OUTARR2.Length - 1, only
                ' a notice is shown and flow goes to p1 without the dialog. For example, with
                ' OUTARR2 length 5, x지점고정 3 gives the notice; 5 falls through to the dialog.
                If VIP유료(False) Then
                    If ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 Then
                        If config.x지점고정 > 0 Then
                            If config.x지점고정 <= config.OUTARR2.Length - 1 Then
                                MsgBox(msg & vbNewLine & "직배 거래처에 등록된 전표입니다.", vbInformation, "중복전표 : " & YEAR4(mDate))
                                GoTo p1
                            End If
                        End If
                    End If
                End If
                f2 = New Ask중복전표
                f2.lb안내.Text = msg & "그래도 입력하시겠습니까?"
                f2.Text = "중복전표--" & YEAR4(mDate) & "년 " & chklast
                f2.ShowDialog()
                ' nResult is read before Dispose releases the form.
                twice = f2.nResult
                f2.Dispose()
                Select Case twice
                    ' Choice 1 takes no action, so flow continues at p1 and a new slip is entered.
                    Case 1     '다시입력..
                    Case 0, 2
                        mCust = 0
                        bt상호.Enabled = True
                        tb상호.Visible = True
                        lb상호.Visible = False
                        tb상호.Focus()
                        conn2.Close()
                        Cursor = Cursors.Arrow
                        Exit Sub

                    ' Choices 3 and 4 put the existing slip number into UpDownNO. The load steps
                    ' run only if F전표보호 returns True, and conn2 is closed before them since none
                    ' of them receives it.
                    Case 3, 4
                        UpDownNO.Value = chklast
                        mUpdate = False

                        If F전표보호(conn2, False) = False Then
                            conn2.Close()
                            Cursor = Cursors.Arrow

                            Exit Sub
                        Else
                            conn2.Close()
                            Dim sw2 As Boolean = F전표열기(True, False)
                            ' When F전표열기 returns False, cb입력구분_SelectedIndexChanged is invoked as an event handler with a
                            ' fresh sender and args.
                            If sw2 = False Then          '06.23(금)
                                Call cb입력구분_SelectedIndexChanged(New System.Object, New System.EventArgs)
                            End If

                            Call F합계줄표시()
                            Cursor = Cursors.Arrow

                            ' Only choice 3 goes on to bt입출금_Click, and only while bt입출금 is enabled.
                            ' Kinds 1, 3, 22 and 2, 4, 23 both call it; other kinds skip it.
                            If twice = 3 Then          '07.12(목) twice=4 의 다음단계
                                If bt입출금.Enabled Then
                                    Select Case InWorkKind
                                        Case 1, 3, 22
                                            Call bt입출금_Click(New System.Object, New System.EventArgs)
                                        Case 2, 4, 23
                                            Call bt입출금_Click(New System.Object, New System.EventArgs)

                                    End Select
                                End If
                            End If
                            Exit Sub
                        End If
                End Select
            End If
        End If
p1:
        If ASCAN(New Integer() {20, 22, 23, 26}, InWorkKind) > -1 _
            Or (config.cfgFJUNINP10 = 2 _
            And InWorkKind = 19) Then
            bt지판.Enabled = True
            tb지판.Visible = True
            lb지판.Visible = False
            tb지판.Focus()
        Else
            ' When cfgFJUNINP17 is 2, a salesperson must be resolved first. On False the user is
            ' left on the salesperson box and EditMode is not entered.
            If config.cfgFJUNINP17 = 2 Then
                If F사원고정처리(conn2) = False Then
                    conn2.Close()
                    Exit Sub
                End If
            End If

            Call EditMode(conn2, True, someflag)

            is상호확인완료 = True
        End If
        conn2.Close()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns the first positive salesperson code found, checked in this order: the customer's
    ''' SACODE, config.x사원고정, a cfgFGUR_SA lookup in ioSheet, then the fixed sales code when the
    ''' menu item is checked. Returns True only when a code was found; Exit Function leaves the
    ''' default False.
    ''' </summary>
    Public Function F사원고정처리(ByVal ParamConn As OleDbConnection) As Boolean
        Dim savecode As Int32
        ' Cleared first so that only a code found for this customer survives.
        mSa = 0
        If mCust > Nothing Then
            savecode = GuraeReadFast(ParamConn, "SACODE", mCust, False, False)     '동일거래처 사원코드.....
        End If

        If savecode > 0 Then       '거래처 식별코드가 존재 하면....
            mSa = savecode
            GoTo p1
        End If

        If config.x사원고정 > Nothing Then
            mSa = config.x사원고정
            GoTo p1
        End If

        ' The three modes differ only in which customer field must be non-empty. Each reads SACODE
        ' from ATONG slips for the customer's MJI, and ExecuteScalar returns the newest by
        ' ACREDATE, except mode 2, which returns the oldest. Mode 3 reaches p1 by falling through.
        If config.cfgFGUR_SA = 1 AndAlso mCust > Nothing AndAlso GuraeReadFast(ParamConn, "SAYYMMDD", mCust, False, False) <> "" Then      '동일거래처 최근그랍..
            ' Opens the connection when the caller passes a closed one.
            If ParamConn.State <> ConnectionState.Open Then ParamConn.Open()
            cmd공용 = ParamConn.CreateCommand
            cmd공용.CommandText = "SELECT SACODE from ioSheet where ATONG = True and ACUST=" & GuraeReadFast(ParamConn, "MJI", mCust, False, False) & " ORDER BY ACREDATE DESC"
            mSa = NullToNum(cmd공용.ExecuteScalar())
            GoTo p1
        ElseIf config.cfgFGUR_SA = 2 AndAlso mCust > Nothing AndAlso GuraeReadFast(ParamConn, "checkdate ", mCust, False, False) <> "" Then      '동일거래처 최초그랍..
            If ParamConn.State <> ConnectionState.Open Then ParamConn.Open()
            cmd공용 = ParamConn.CreateCommand
            cmd공용.CommandText = "SELECT SACODE from ioSheet where ATONG = True and ACUST=" & GuraeReadFast(ParamConn, "MJI", mCust, False, False) & " ORDER BY ACREDATE ASC"
            mSa = NullToNum(cmd공용.ExecuteScalar())
            GoTo p1
        ElseIf config.cfgFGUR_SA = 3 AndAlso mCust > Nothing AndAlso GuraeReadFast(ParamConn, "poldcode ", mCust, False, False) <> "" Then
            If ParamConn.State <> ConnectionState.Open Then ParamConn.Open()
            cmd공용 = ParamConn.CreateCommand
            cmd공용.CommandText = "SELECT SACODE from ioSheet where ATONG = True and ACUST=" & GuraeReadFast(ParamConn, "MJI", mCust, False, False) & " ORDER BY ACREDATE DESC"
            mSa = NullToNum(cmd공용.ExecuteScalar())
        ElseIf ctm영업란고정.Checked Then
            mSa = config.cfg영업고정코드
        End If
p1:
        ' A found code locks the button and shows the name as a label; otherwise the text box is
        ' reopened for manual entry.
        If mSa > Nothing Then
            mSaName = SaReadFast(ParamConn, "NAME", mSa, True)
            bt사원.Enabled = False
            tb사원.Visible = False
            lb사원.Visible = True
            tb사원.Text = mSaName
            lb사원.Text = mSaName
        Else
            bt사원.Enabled = True
            tb사원.Visible = True
            lb사원.Visible = False
            tb사원.Focus()
            Cursor = Cursors.Arrow
            Exit Function
        End If
        Return True
    End Function

    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        Dim ACONN As OleDbConnection

        Cursor = Cursors.WaitCursor
        ' ar(0) holds the code and ar(1) the name. A positive code assigns that salesperson, -1
        ' means an explicit "no salesperson", and any other value cancels.
        Dim ar() As String = S_EDIT(mSa, tb사원.Text, True, False)
        Select Case ar(0)
            Case Is > 0
                mSa = ar(0)
                bt사원.Enabled = False
                tb사원.Visible = False
                lb사원.Visible = True
                tb사원.Text = ar(1)
                lb사원.Text = ar(1)

                ' Saving the choice as cfg영업고정코드 feeds the last fallback in F사원고정처리.
                If ctm영업란고정.Checked = True Then
                    config.cfg영업고정코드 = mSa
                    cfg("영업고정코드", mSa)
                End If
            Case -1
                mSa = 0
                bt사원.Enabled = False
                tb사원.Visible = False
                lb사원.Visible = True
                tb사원.Text = ""
                lb사원.Text = "*사원미지정*"
            Case Else
                tb사원.Focus()
                mSa = 0
                Cursor = Cursors.Arrow
                Exit Sub
        End Select

        ACONN = New OleDbConnection(config.ConnStr)
        ACONN.Open()
        ' Passes False because no new slip number was taken here.
        Call EditMode(ACONN, True, False)
        ACONN.Close()
        Cursor = Cursors.Arrow
    End Sub

End Class
