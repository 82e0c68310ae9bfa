Imports System.Data.OleDb

Partial Module MainUt
    ''' <summary>
    ''' Returns True at once unless svFJEGO is 1. Otherwise it lists five-character item prefixes
    ''' whose MISU balances up to the year end of TodayYY() sum to zero. It may run a full
    ''' settlement first, then hands the list to frmMisuJego. The result is True when nothing is
    ''' listed or when the form ends with OK, and False on a query error or any other form result.
    ''' </summary>
    Public Function JEGOCHECK(Optional ByVal al처리품목 As ArrayList = Nothing, Optional ByVal al처리지점 As ArrayList = Nothing) As Boolean
        If svFJEGO <> 1 Then Return True
        Dim Conn = New OleDbConnection(ConnStr)
        Dim MSQL As String

        Dim Adtr As OleDbDataAdapter
        ' Rows are grouped on LEFT(품목코드,5), so every detail code sharing the same five-character
        ' prefix adds into one 잔액 sum.
        MSQL = "  SELECT  LEFT(MISU.품목코드,5) AS L품목코드 ,SUM(MISU.잔액) AS 잔액" & _
               "  FROM MISU where misu.mdate <='" & TodayYY() & "-12-31'  GROUP BY  LEFT(MISU.품목코드,5)"
        Dim DT As DataTable
        If True Then
            Try
                Adtr = New OleDbDataAdapter(MSQL, Conn)
                DT = New DataTable
                ' Fill opens the closed connection and closes it again afterwards, so Conn is
                ' never left open by this method.
                Adtr.Fill(DT)
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        End If

        Dim frmMisuJego = New frmMisuJego
        Dim I As Integer
        For I = 0 To DT.Rows.Count - 1
            With DT.Rows(I)
                ' A null sum passes through NullToNum, so a group with no amounts counts the same
                ' as one that nets to zero.
                If NullToNum(.Item("잔액")) = 0 Then
                    Dim str품목코드 As String
                    str품목코드 = .Item("L품목코드")

                    ' A prefix is kept only when StrASCAN reports a match (an index above -1) for
                    ' "jd" plus the code's first two characters in x전체테이블.
                    If StrASCAN(x전체테이블, "jd" & drLEFT(str품목코드, 2)) > -1 Then arrStrADD(frmMisuJego.aMisuStat, drLEFT(str품목코드, 5))
                End If
            End With
        Next
        ' The prompt appears only when three or more prefixes are pending; one or two go straight
        ' to the form below.
        If frmMisuJego.aMisuStat.Length >= 3 Then
            '금일 진행하지 않고 창을 닫은 경우 자료를 처리시킴
            Dim MISU_PRT As String = cfgRead("misu_prt", "", "")
            ' misu_prt and DTOC4 are compared as strings. Once today's value is stored, the
            ' question is not asked again while the stored text is not less than today's.
            If MISU_PRT < DTOC4(x가상시계, False) AndAlso MsgBox("종료시 자동으로 [총결산-전체품목]을 실행합니다." & Chr(13) & Chr(13) &
                          "총결산후  종료하겠습니까? ", MsgBoxStyle.YesNo,
                          "[판매처리] 및 [조정처리]가 완료되지않은 품목이 " & frmMisuJego.aMisuStat.Length & "개 있습니다.") = MsgBoxResult.Yes Then
                ' Passing a String first argument selects the OleDbConnection overload of
                ' MISUCHECK, which opens its own connection from ConnStr.
                MISUCHECK("총결산", MONTHCH2(DTOC(x가상시계, False, 0), ""), Nothing)

                If True Then
                    Try
                        Adtr = New OleDbDataAdapter(MSQL, Conn)
                        DT = New DataTable
                        Adtr.Fill(DT)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Return False
                    End Try
                End If
                ' A fresh form discards the earlier list, and the rebuilt list applies the same
                ' x전체테이블 test as the first pass.
                frmMisuJego = New frmMisuJego
                For I = 0 To DT.Rows.Count - 1
                    If NullToNum(DT.Rows(I).Item("잔액")) = 0 AndAlso StrASCAN(x전체테이블, "jd" & drLEFT(DT.Rows(I).Item("L품목코드"), 2)) > -1 Then arrStrADD(frmMisuJego.aMisuStat, drLEFT(DT.Rows(I).Item("L품목코드"), 5))
                Next
            Else
                ' Reached when the user answers No or the prompt is suppressed. Either way today
                ' is recorded so the question stays away for the rest of the day.
                cfg("misu_prt", DTOC4(x가상시계, False))
            End If
        End If
        If frmMisuJego.aMisuStat.Length > 0 Then
            ' The caller may omit the list; the form always receives an ArrayList object rather
            ' than Nothing.
            If al처리품목 Is Nothing Then al처리품목 = New ArrayList()
            If al처리지점 Is Nothing Then al처리지점 = New ArrayList()
            frmMisuJego.al처리품목 = al처리품목
            ' When cfgFITEM_PR_G is 0 the work runs through F무화면실행 with no visible dialog, and the
            ' same DialogResult check decides the return value.
            If cfgFITEM_PR_G = 0 Then
                frmMisuJego.F무화면실행()
            Else
                frmMisuJego.ShowDialog()
            End If
            If frmMisuJego.DialogResult = Windows.Forms.DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Works on oDr.Conn, which must already be open because the reader and commands run on it
    ''' directly. With WORK "총결산" it collects eligible item prefixes into a frmMisu_Web and returns
    ''' OutSideExe's result. Otherwise, for an eight-character MDATE, it rebuilds the MISU rows for
    ''' that prefix from JAN.
    ''' </summary>
    Public Function MISUCHECK(ByVal oDr As Dr_Web, Optional ByVal WORK As String = "", Optional ByVal MDATE As String = "") As Boolean
        Dim cCMD As OleDbCommand
        Dim cDR As OleDbDataReader
        Dim T_item As String
        Dim K As Integer
        Dim Misu As frmMisu_Web

        cCMD = oDr.Conn.CreateCommand
        cCMD.CommandTimeout = 1000
        '자동총괄처리에는 월이후의 총 결산데이타는 없다는 전제로
        If WORK = "총결산" Then
            If MDATE = "" Then
                ' With no MDATE, every JAN code from the current two-digit year (cYY) onward is a
                ' candidate.
                cCMD.CommandText = "SELECT DISTINCT JAN.품목코드 FROM JAN WHERE LEFT(JAN.품목코드,2) >= " & cYY(Today.Year) & " ORDER BY JAN.품목코드"
            Else
                ' Dates whose year, expanded by YEAR4 from the first two characters, lies before
                ' oDr.svSTARTYEAR are treated as done, and the method reports success.
                If Val(YEAR4(drLEFT(MDATE, 2))) < oDr.svSTARTYEAR Then Return True
                cCMD.CommandText = "SELECT DISTINCT JAN.품목코드 FROM JAN WHERE LEFT(JAN.품목코드,5)  in (?)" & _
                                    " and LEFT(JAN.품목코드,2) = ?" & _
                                    " ORDER BY JAN.품목코드"
                ' OleDb binds "?" markers by position, so these two AddWithValue calls must stay
                ' in the order of the markers in the SQL.
                cCMD.Parameters.AddWithValue("?", drLEFT(MDATE, 5))
                cCMD.Parameters.AddWithValue("?", drLEFT(MDATE, 2))
            End If
            cDR = cCMD.ExecuteReader

            Misu = New frmMisu_Web
            Misu.oDr = oDr
            ' The jump lands on the Read call, so the first row is read before NEXTDR uses it and
            ' an empty result skips straight to Close.
            GoTo NEXTDR2
NEXTDR:
            T_item = cDR("품목코드")
            ' Only codes of trimmed length 8 with SUBS(T_item,3,1) equal to "1" are added, each as
            ' its five-character prefix; K counts how many were added.
            If SUBS(T_item, 3, 1) = "1" Then
                If T_item.Trim.Length = 8 Then
                    arrStrADD(Misu.aMisuStat, drLEFT(T_item, 5))
                    K = K + 1
                End If
            End If
NEXTDR2:
            If cDR.Read = True Then GoTo NEXTDR
            cDR.Close()
            ' With no qualifying code, the form is never run and the method returns True.
            If K > 0 Then
                Return Misu.OutSideExe
            End If

        ElseIf SUBS(MDATE, 3, 1) = "1" And MDATE.Trim.Length = 8 Then
            cCMD.CommandText = "DELETE FROM MISU WHERE  LEFT(MISU.품목코드,5) IN (?)"
            cCMD.Parameters.AddWithValue("?", drLEFT(MDATE, 5))
            ' When the DELETE's ExecuteScalar result equals 0, the JAN rows sharing the
            ' five-character prefix are copied in. Otherwise existing MISU rows take REFERENCE, 잔액
            ' and VAT from JAN rows sharing the five-character prefix.
            If cCMD.ExecuteScalar = 0 Then
                ' A new command is built because the old one still carries the DELETE text and its
                ' parameter.
                cCMD = oDr.Conn.CreateCommand
                cCMD.CommandTimeout = 1000
                ' SELECT * into MISU needs MISU and JAN to have the same columns in the same
                ' order.
                cCMD.CommandText = "INSERT INTO MISU SELECT * FROM JAN WHERE LEFT(JAN.품목코드,5) = ?"
                cCMD.Parameters.AddWithValue("?", drLEFT(MDATE, 5))
                cCMD.ExecuteNonQuery()
            Else
                cCMD = oDr.Conn.CreateCommand
                cCMD.CommandTimeout = 1000
                cCMD.CommandText = "UPDATE MISU SET REFERENCE=JAN.REFERENCE,  잔액=JAN.금액합,VAT=JAN.VAT합 " & _
                                   "FROM MISU,JAN WHERE LEFT(MISU.품목코드,5)=LEFT(JAN.품목코드,5) AND LEFT(MISU.품목코드,5) in (?)"
                cCMD.Parameters.AddWithValue("?", drLEFT(MDATE, 5))
                cCMD.ExecuteNonQuery()
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Uses conn원격 when given, otherwise a new connection from ConnStr. The "총결산" path opens and
    ''' closes Conn itself, so a supplied connection must be closed on entry there and is left
    ''' closed. The rebuild path expects a supplied connection to be open and leaves it open.
    ''' </summary>
    Public Function MISUCHECK(Optional ByVal WORK As String = "", Optional ByVal MDATE As String = "", Optional ByVal conn원격 As OleDbConnection = Nothing) As Boolean
        Dim Conn As OleDbConnection
        Dim MSQL As String

        Dim Adtr As OleDbDataAdapter
        Dim oCmd As OleDbCommand
        Dim DT As DataTable

        Conn = New OleDbConnection(ConnStr)
        If conn원격 IsNot Nothing Then Conn = conn원격

        '자동총괄처리에는 월이후의 총 결산데이타는 없다는 전제로
        If WORK = "총결산" Then
            Conn.Open()

            ' All JAN codes are loaded once. Narrowing happens in memory through the DataView
            ' filter, not in SQL.
            MSQL = "SELECT JAN.품목코드 FROM JAN GROUP BY JAN.품목코드 ORDER BY JAN.품목코드"

            Adtr = New OleDbDataAdapter(MSQL, Conn)
            DT = New DataTable
            Adtr.Fill(DT)
            If x전체테이블.Length = 0 Then Dim DT2 As DataTable = F전체테이블(Conn)
            Conn.Close()

            If MDATE = "" Then
                ' With no MDATE, only eight-character codes passing the SUBSTRING test from the
                ' current year (TodayYY) onward stay in the view.
                DT.DefaultView.RowFilter = "SUBSTRING(품목코드,3,1)='1' and len(품목코드)=8 and SUBSTRING(품목코드,1,2) >='" & TodayYY() & "'"
            Else
                ' Years before svSTARTYEAR count as already settled, so the method returns True
                ' without showing anything.
                If Val(YEAR4(drLEFT(MDATE, 2))) < svSTARTYEAR Then Return True
                DT.DefaultView.RowFilter = "SUBSTRING(품목코드,3,1)='1' and len(품목코드)=8 and  SUBSTRING(품목코드,1,5)  in ('" & _
                                    drLEFT(MDATE, 5) & "') and SUBSTRING(품목코드,1,2) ='" & drLEFT(MDATE, 2) & "'"
            End If
            DT.DefaultView.Sort = "품목코드"

            Dim Misu = New frmMisu
            Dim I As Integer

            Dim J As String
            For I = 0 To DT.DefaultView.Count - 1

                J = DT.DefaultView(I).Item("품목코드")

                ' The loop repeats the filter's tests and also requires "jd" plus the code's first
                ' two characters to be found in x전체테이블.
                If SUBS(J, 3, 1) = "1" AndAlso J.Trim.Length = 8 Then
                    If StrASCAN(x전체테이블, "jd" & drLEFT(J, 2)) > -1 Then arrStrADD(Misu.aMisuStat, drLEFT(J, 5))
                End If
            Next
            ' The choice uses the view's row count, not aMisuStat's length, so the dialog opens
            ' whenever a row passed the filter. It opens even if every row then failed the x전체테이블
            ' test.
            If DT.DefaultView.Count > 0 Then
                Misu.is강제총결산 = True
                Misu.ShowDialog()
                If Misu.DialogResult = Windows.Forms.DialogResult.OK Then Return True Else Return False
            Else
                Misu.Dispose()
            End If
            ' The jump keeps a "총결산" call from falling into the single-item rebuild below when
            ' MDATE also has eight characters.
            GoTo NEXTDR22
        End If

        If SUBS(MDATE, 3, 1) = "1" And MDATE.Trim.Length = 8 Then
            ' Only a connection created here is opened and later closed; a caller's conn원격 is used
            ' as it is.
            If conn원격 Is Nothing Then Conn.Open()
            oCmd = Conn.CreateCommand
            oCmd.CommandTimeout = 1000
            oCmd.CommandText = "DELETE FROM MISU WHERE  LEFT(MISU.품목코드,5) IN (?)"
            oCmd.Parameters.AddWithValue("?", drLEFT(MDATE, 5))
            If oCmd.ExecuteScalar = 0 Then
                oCmd = Conn.CreateCommand
                oCmd.CommandTimeout = 1000
                oCmd.CommandText = "INSERT INTO MISU SELECT * FROM JAN WHERE LEFT(JAN.품목코드,5) = ?"
                oCmd.Parameters.AddWithValue("?", drLEFT(MDATE, 5))
                oCmd.ExecuteNonQuery()
            Else
                oCmd = Conn.CreateCommand
                oCmd.CommandTimeout = 1000
                oCmd.CommandText = "UPDATE MISU SET REFERENCE=JAN.REFERENCE,  잔액=JAN.금액합,VAT=JAN.VAT합 " & _
                                   "FROM MISU,JAN WHERE LEFT(MISU.품목코드,5)=LEFT(JAN.품목코드,5) AND LEFT(MISU.품목코드,5) in (?)"
                oCmd.Parameters.AddWithValue("?", drLEFT(MDATE, 5))
                oCmd.ExecuteNonQuery()
            End If

            If conn원격 Is Nothing Then Conn.Close()

            '작년 마감
            If YEAR4(drLEFT(MDATE, 2)) = drLEFT(DTOC4(x서버시계.AddYears(-1), False), 4) Then F작년전표수정체크(Conn, True, MDATE)
        End If
NEXTDR22:
        Return True
    End Function
    ''' <summary>
    ''' Reads (is기록 False) or writes (is기록 True) the "작년이월패널표시" setting. Either way x작년이월패널표시
    ''' becomes True exactly when the resulting MDATE text has non-blank content. MDATE is ByVal, so
    ''' reading only replaces the local copy.
    ''' </summary>
    Public Sub F작년전표수정체크(ByVal conn As OleDbConnection, ByVal is기록 As Boolean, ByVal MDATE As String)
        If conn Is Nothing Then conn = New OleDbConnection(ConnStr)
        If is기록 = False Then
            MDATE = svRead(conn, "작년이월패널표시", False)
            x작년이월패널표시 = BooIF(MDATE.TrimEnd.Length > 0, True, False)
        Else
            svWrite(conn, "작년이월패널표시", MDATE, True, "")
            x작년이월패널표시 = BooIF(MDATE.TrimEnd.Length > 0, True, False)
        End If
    End Sub

    Public Function GURSTR_Int2(ByVal SEL As Integer, ByVal SUBS_1 As Integer, ByVal SUBS_2 As Integer) As String
        ' GURARR is used from index 1 up to its upper bound. Index 0 or anything outside that
        ' range yields an empty string in all the GURSTR helpers.
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then
            Return ""
        Else
            GURSTR_Int2 = prtSUBS(GURARR(SEL), SUBS_1, SUBS_2)
        End If
    End Function
    Public Function GURSTR_Int_Str(ByVal SEL As Integer, ByVal SUBS_1 As Integer, ByVal SUBS_2 As String) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then
            Return ""
        Else
            ' Any non-empty SUBS_2 acts only as a switch: its content is ignored and the text is
            ' taken from SUBS_1 with length 1000. An empty SUBS_2 returns the last SUBS_1
            ' characters instead.
            If SUBS_2 = "" Then
                Return Right(GURARR(SEL), SUBS_1)
            Else
                Return prtSUBS(GURARR(SEL), SUBS_1, 1000)
            End If
        End If
    End Function
    Public Function GURSTR_Int(ByVal SEL As Integer, ByVal SUBS_1 As Integer) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then
            Return ""
        Else
            Dim G As String

            G = prtSUBS(GURARR(SEL), SUBS_1, 1000)
            ' Carriage returns and line feeds are stripped anywhere in the text and trailing
            ' spaces trimmed, so multi-line entries come back as one line.
            G = STRT(G, Chr(13), "")
            G = STRT(G, Chr(10), "").TrimEnd
            Return G
        End If
    End Function
    Public Function GURSTR_Full(ByVal SEL As Integer) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then
            Return ""
        Else
            Dim G As String

            ' Returns what SUBS takes from 6 onward with a length large enough to reach the end,
            ' cleaned of CR, LF and trailing spaces.
            G = SUBS(GURARR(SEL), 6, 10000000)
            G = STRT(G, Chr(13), "")
            G = STRT(G, Chr(10), "").TrimEnd
            Return G
        End If
    End Function
    Public Function GURSTR(ByVal SEL As Integer) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then
            Return ""
        Else
            Dim G As String
            G = GURARR(SEL)
            G = STRT(G, Chr(13), "")
            G = STRT(G, Chr(10), "").TrimEnd
            Return G
        End If
    End Function
    ''' <summary>
    ''' VB's And binds tighter than Or. The test therefore reads as (the three leading SUBS checks
    ''' combined with Or) And the suffix test, Or (the "3" check And the suffix test). i indexes
    ''' GURARR directly, so unlike the GURSTR helpers an out-of-range i throws.
    ''' </summary>
    Public Function isCHA(ByVal i As Integer) As Boolean
        '현금,예금,미지급금,채무,가수금
        If (SUBS(GURARR(i), 1, 1) = "1" Or SUBS(GURARR(i), 1, 1) = "2" Or SUBS(GURARR(i), 1, 4) = "2110") And GURSTR_Int_Str(i, 2, "") <> "91" Or
            SUBS(GURARR(i), 1, 1) = "3" And GURSTR_Int_Str(i, 2, "") = "91" Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function PANVAT(ByVal A As Decimal, ByVal B As Decimal) As Decimal
        ' Example: A 1000 and B 100 give 1100 when svFPANVAT is 2, and 1000 for any other setting.
        If svFPANVAT = 2 Then PANVAT = A + B Else PANVAT = A
    End Function
    ''' <summary>
    ''' Gives the signed balance change for the customer side of a voucher kind. Example: kind 4
    ''' with 1000 and VAT 100 gives -1100, and kind 31 gives -1000. Kinds not listed, and kind 24 or
    ''' 16/20 when their setting does not match, give 0.
    ''' </summary>
    Public Function DAECHAF(ByVal MKIND As Integer, ByVal MDAECHE As Integer, ByVal MGUM As Decimal, ByVal MVAT As Decimal) As Decimal
        Dim MAK As Decimal = 0

        Select Case MKIND
            Case 3
                MAK = MGUM + MVAT
            Case 4, 5, 8, 11, 30
                MAK = -(MGUM + MVAT)
            Case 31
                MAK = -(MGUM)
            Case 6, 9, 12, 28, 29
                MAK = (MGUM)
            Case 24
                If cfgFWORK = 31 Then
                    MAK = MGUM + MVAT
                End If
            Case 16, 20
                If svHAJO_JAN = 1 Then
                    MAK = -(MGUM + MVAT)     '마이너스 금액
                End If
        End Select
        ' These tests run after the Select and override it. For example, kind 19 with svFJIJAN 0
        ' or 1 gives 1000 - 100 = 900; with svFJIJAN 2, kind 26 gives -900.
        If (MKIND = 17) And (svFJIJAN = 2) Then
            MAK = (MGUM - MVAT)
        ElseIf ((MKIND = 18) Or (MKIND = 26)) And (svFJIJAN = 2) Then
            MAK = -(MGUM - MVAT)
        ElseIf (MKIND = 19) And (svFJIJAN <= 1) Then
            MAK = (MGUM - MVAT)
        End If
        DAECHAF = MAK
    End Function
    ''' <summary>
    ''' Signed balance change for the counter side (daeche) of a voucher; kinds not listed give 0.
    ''' Kind 26 counts only when svFJIJAN is 2, as MGUM minus MVAT.
    ''' </summary>
    Public Function DAECHAF2(ByVal MKIND As Integer, ByVal MGUM As Decimal, ByVal MVAT As Decimal) As Decimal
        Dim MAK As Decimal = 0

        Select Case MKIND
            Case 11
                MAK = (MGUM)
            Case 12
                MAK = -(MGUM + MVAT)
            Case 22
                MAK = +(MGUM + MVAT)
            Case 23
                MAK = -(MGUM + MVAT)
            Case 28
                MAK = -(MGUM)
            Case 31
                MAK = (MGUM)
        End Select
        If MKIND = 26 And svFJIJAN = 2 Then
            MAK = (MGUM - MVAT)
        End If
        Return MAK
    End Function

    ''' <summary>
    ''' Adds one voucher's effect into caller-held ByRef totals, so callers start them at zero and
    ''' call once per row. Customer and counter sides are added independently when both cust and
    ''' daeche are positive. Example: kind 12 with 1000 and VAT 100 adds 1000 via DAECHAF, then
    ''' -1100 via DAECHAF2, for a net 잔액 change of -100.
    ''' </summary>
    Public Sub MISU가상(ByVal kind As Integer, ByVal cust As Integer,
                        ByVal daeche As Integer, ByVal gum As Decimal, ByVal vat As Decimal,
                        ByRef 잔액 As Decimal,
                        ByRef 매출 As Decimal, ByRef 매입 As Decimal, ByRef 출금 As Decimal, ByRef 입금 As Decimal)
        ' A cust of zero or below leaves every total untouched on the customer side.
        If cust > 0 Then
            잔액 = 잔액 + DAECHAF(kind, daeche, gum, vat)
            Select Case kind
                Case 1, 5
                    입금 = 입금 + (gum + vat)
                Case 2, 6, 7
                    출금 = 출금 + (gum + vat)
                Case 11
                    입금 = 입금 + (gum + vat)
                ' Kind 12 adds only the amount to 출금 here, while the counter side below adds
                ' amount plus VAT to 입금.
                Case 12
                    출금 = 출금 + (gum)
                Case 28
                    출금 = 출금 + gum
                Case 31
                    입금 = 입금 + gum
                Case 29
                    출금 = 출금 + (gum)
                Case 30
                    입금 = 입금 + (gum)
            End Select
            Select Case kind
                ' Sales and purchases go through PANVAT, so whether VAT is included follows
                ' svFPANVAT; kind 19 always adds the bare amount.
                Case 1, 3   '매출
                    매출 = 매출 + PANVAT(gum, vat)
                Case 2, 4, 7   '매입
                    매입 = 매입 + PANVAT(gum, vat)
                Case 19
                    매출 = 매출 + gum
                Case 16, 20
                    If svHAJO_JAN = 1 Then
                        매입 = 매입 + PANVAT(gum, vat)
                    End If
            End Select
        End If
        ' The counter side changes 잔액 only through DAECHAF2 and adds flows only for kinds 11, 12,
        ' 28 and 31.
        If daeche > 0 Then
            잔액 = 잔액 + DAECHAF2(kind, gum, vat)
            Select Case kind
                Case 11
                    출금 = 출금 + gum
                Case 12
                    입금 = 입금 + gum + vat
                Case 28
                    입금 = 입금 + gum
                Case 31
                    출금 = 출금 + gum
            End Select
            Select Case kind
                Case 22     '매출'대체등
                    매출 = 매출 + PANVAT(gum, vat)
                Case 23
                    매입 = 매입 + PANVAT(gum, vat)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Unlike MISU가상 there is no customer or counter test, and every sum includes VAT regardless of
    ''' svFPANVAT.
    ''' </summary>
    Public Sub SA가상(ByVal kind As Integer,
                        ByVal gum As Decimal, ByVal vat As Decimal,
                        ByRef 잔액 As Decimal, ByRef 매출 As Decimal, ByRef 매입 As Decimal, ByRef 출금 As Decimal, ByRef 입금 As Decimal)
        ' Kind 7 lands in both 출금 here and 매입 below. Example: 1000 with VAT 100 adds 1100 to each.
        If kind = 1 Or kind = 5 Or kind = 11 Then
            입금 = 입금 + gum + vat
        ElseIf kind = 7 Or kind = 8 Or kind = 12 Then
            출금 = 출금 + gum + vat
        End If

        Select Case kind
            Case 1, 3, 22   '매출
                매출 = 매출 + gum + vat
            Case 2, 4, 7, 23    '매입
                매입 = 매입 + gum + vat
            Case 19
                매출 = 매출 + gum + vat
            Case 16, 20
                If svHAJO_JAN = 1 Then
                    매입 = 매입 + gum + vat
                End If
        End Select
    End Sub
End Module
