Partial Module Initial
    ''' <summary>
    ''' Reads 300 numbered settings through util.cfg숫자 into OUTARR(1..300), then keeps the positive
    ''' ones, in index order, in OUTARR2 from slot 1 and sets xxJIEA to the highest index holding a
    ''' positive value. For example, if only settings 2 and 7 hold 5 and 3, OUTARR2(1)=5,
    ''' OUTARR2(2)=3 and xxJIEA=7. If none is positive, OUTARR2 and xxJIEA keep their earlier
    ''' values.
    ''' </summary>
    Public Sub cfgF지점환경()
        Dim II As Integer, INX As Integer
        For II = 1 To 300
            OUTARR(II) = CInt(util.cfg숫자("F지점환경" & util.STRZERO(II, 3), "DF", ""))
            If OUTARR(II) > 0 Then
                INX = INX + 1
                ' The first positive value resizes OUTARR2 to one slot, so entries from an earlier
                ' call beyond the new count are dropped.
                ReDim Preserve OUTARR2(INX)
                OUTARR2(INX) = OUTARR(II)
            End If
        Next
        ' Scans downward so the first hit is the largest qualifying index.
        For II = 300 To 1 Step -1
            If OUTARR(II) > 0 Then
                xxJIEA = II : Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Passes each default to util.cfg while x초기화프로세스 holds this routine's name. If a call throws,
    ''' the marker is not cleared.
    ''' </summary>
    Public Sub Make기본환경()
        x초기화프로세스 = "Make기본환경"
        util.cfg("F가능휴가초기화", "1.1")
        util.cfg("F가능포괄초기화", "1.0")
        util.cfg("F연월일시분", "YYYY.MM.DD HH:NN")
        util.cfg("F연월일", "YYYY.MM.DD")
        util.cfg("F매월PNS초기화", "9999.99")
        util.cfg("F내선동작시간", "1")
        util.cfg("F회사쁠금", "0.00")
        util.cfg("F문자발송월말공제", "1")
        util.cfg("F문자발송지출결의", "1")
        util.cfg("F문자발송지출전표", "1")
        util.cfg("F통합계정코드", "0")
        util.cfg("F인증번호저장", "1")
        util.cfg("F통화권설정옵션", "1")
        util.cfg("F통화모니터대기", "None")
        util.cfg("F업로드옵션", "1")
        x초기화프로세스 = ""
    End Sub

    ''' <summary>
    ''' Returns 비고 for the key. A missing key gets a new row with an empty 비고, written through the
    ''' adapter, then an optional reload through ini.F공통처리초기화읽기, and "" is returned.
    ''' </summary>
    Public Function svRead(ByVal ParaConn As OleDb.OleDbConnection, ByVal cField As String, ByVal is재로딩 As Boolean) As String
        Dim svDA As OleDb.OleDbDataAdapter
        Dim svCB As OleDb.OleDbCommandBuilder
        Dim svDT As DataTable
        Dim svDR As DataRow
        ' Every sv routine cuts the key with drLEFT(…,10) in the same way, so reads, writes and
        ' deletes address the same row.
        cField = drLEFT(cField, 10)
        svDA = New OleDb.OleDbDataAdapter("SELECT 구분명,비고 FROM 회사설정자료  where 구분명=?", ParaConn)
        svDA.SelectCommand.Parameters.AddWithValue("@구분명", cField)
        ' The command builder supplies the INSERT that svDA.Update needs for the added row.
        svCB = New OleDb.OleDbCommandBuilder(svDA)
        svDT = New DataTable()
        svDA.Fill(svDT)
        If svDT.Rows.Count > 0 Then
            Return util.NullToStr(svDT.Rows(0).Item("비고"))
        Else
            svDR = svDT.NewRow()
        End If
        svDR("구분명") = cField
        svDR("비고") = ""
        svDT.Rows.Add(svDR)
        svDA.Update(svDT)
        If is재로딩 Then Call ini.F공통처리초기화읽기("", True)
        Return ""
    End Function
    ''' <summary>
    ''' Same as the overload above, but on a connection built from ConnStr. Fill and Update open and
    ''' close a closed connection themselves.
    ''' </summary>
    Public Function svRead(ByVal cField As String, ByVal is재로딩 As Boolean) As String
        Dim svDA As OleDb.OleDbDataAdapter
        Dim svCB As OleDb.OleDbCommandBuilder
        Dim svDT As DataTable
        Dim svConn As OleDb.OleDbConnection
        Dim svDR As DataRow
        cField = drLEFT(cField, 10)
        svConn = New OleDb.OleDbConnection(ConnStr)
        svDA = New OleDb.OleDbDataAdapter("SELECT 구분명,비고 FROM 회사설정자료  where 구분명=?", svConn)
        svDA.SelectCommand.Parameters.AddWithValue("@구분명", cField)
        svCB = New OleDb.OleDbCommandBuilder(svDA)
        svDT = New DataTable()
        svDA.Fill(svDT)
        If svDT.Rows.Count > 0 Then
            Return util.NullToStr(svDT.Rows(0).Item("비고"))
        Else
            svDR = svDT.NewRow()
        End If
        svDR("구분명") = cField
        svDR("비고") = ""
        svDT.Rows.Add(svDR)
        svDA.Update(svDT)
        If is재로딩 Then Call ini.F공통처리초기화읽기("", True)
        Return ""
    End Function

    ''' <summary>
    ''' Numeric read of a setting. The query appends '.00' before Val, so a stored "12" comes back
    ''' as 12 and "12.5" as 12.5.
    ''' </summary>
    Public Function svRead숫자(ByVal ParaConn As OleDb.OleDbConnection, ByVal cField As String, ByVal is재로딩 As Boolean) As Decimal
        Dim svDA As OleDb.OleDbDataAdapter
        Dim svDT As DataTable
        Dim svDR As DataRow
        cField = drLEFT(cField, 10)
        svDA = New OleDb.OleDbDataAdapter("SELECT 구분명,Val(비고+'.00') as 금액 FROM 회사설정자료  where 구분명=?", ParaConn)
        svDA.SelectCommand.Parameters.AddWithValue("@구분명", cField)
        svDT = New DataTable()
        svDA.Fill(svDT)
        ' util.NullToNum turns a null 금액 into a number for the caller.
        If svDT.Rows.Count > 0 Then
            Return util.NullToNum(svDT.Rows(0).Item("금액"))
        Else
            svDA.SelectCommand.CommandText = "SELECT 구분명,비고 FROM 회사설정자료  where 구분명=?"
            Dim svCB As New OleDb.OleDbCommandBuilder(svDA)
            svDT = New DataTable()
            svDA.Fill(svDT)
            svDR = svDT.NewRow()
            svDR("구분명") = cField
        End If
        svDR("비고") = "0"
        svDT.Rows.Add(svDR)
        svDA.Update(svDT)
        If is재로딩 Then Call ini.F공통처리초기화읽기("", True)
        Return 0
    End Function
    ''' <summary>
    ''' Numeric read on a connection built from ConnStr rather than one passed in.
    ''' </summary>
    Public Function svRead숫자(ByVal cField As String, ByVal is재로딩 As Boolean) As Decimal
        Dim svDA As OleDb.OleDbDataAdapter
        Dim svDT As DataTable
        Dim svDR As DataRow
        Dim svConn As OleDb.OleDbConnection
        cField = drLEFT(cField, 10)
        svConn = New OleDb.OleDbConnection(ConnStr)
        svDA = New OleDb.OleDbDataAdapter("SELECT 구분명,Val(비고+'.00') as 금액 FROM 회사설정자료  where 구분명=?", svConn)
        svDA.SelectCommand.Parameters.AddWithValue("@구분명", cField)
        svDT = New DataTable()
        svDA.Fill(svDT)
        If svDT.Rows.Count > 0 Then
            Return util.NullToNum(svDT.Rows(0).Item("금액"))
        Else
            svDA.SelectCommand.CommandText = "SELECT 구분명,비고 FROM 회사설정자료  where 구분명=?"
            Dim svCB As New OleDb.OleDbCommandBuilder(svDA)
            svDT = New DataTable()
            svDA.Fill(svDT)
            svDR = svDT.NewRow()
        End If
        svDR("구분명") = cField
        svDR("비고") = "0"
        svDT.Rows.Add(svDR)
        svDA.Update(svDT)
        If is재로딩 Then Call ini.F공통처리초기화읽기("", True)
        Return 0
    End Function

    ''' <summary>
    ''' Inserts or updates the 비고 of a key. When the stored text already equals newData, it returns
    ''' early with no database write and no reload.
    ''' </summary>
    Public Function svWrite(ByVal ParaConn As OleDb.OleDbConnection, ByVal cField As String, ByVal newData As String, ByVal is재로딩 As Boolean, Optional cID As String = "") As String
        Dim svDA As OleDb.OleDbDataAdapter
        Dim svCB As OleDb.OleDbCommandBuilder
        Dim svDT As DataTable
        Dim svDR As DataRow

        cField = drLEFT(cField, 10)
        ' A non-empty cID is added after the cut as "_WRITE_ID_" plus cID, so per-ID keys can run
        ' past 10 characters. For example, cID "3" gives the cut key followed by "_WRITE_ID_3".
        If cID <> "" Then cField &= "_WRITE_ID_" & cID
        ' Selecting every column lets the command builder form UPDATE and INSERT statements over
        ' the whole row.
        svDA = New OleDb.OleDbDataAdapter("SELECT * FROM 회사설정자료  where 구분명=?", ParaConn)
        svDA.SelectCommand.Parameters.AddWithValue("@구분명", cField)
        svCB = New OleDb.OleDbCommandBuilder(svDA)
        svDT = New DataTable()
        svDA.Fill(svDT)
        If svDT.Rows.Count > 0 Then
            If util.NullToStr(svDT.Rows(0).Item("비고")) <> newData Then
                svDT.Rows(0).Item("비고") = newData
            Else
                Return newData
            End If
        Else
            svDR = svDT.NewRow()
            svDR("구분명") = cField
            svDR("비고") = newData
            svDT.Rows.Add(svDR)
        End If
        svDA.Update(svDT)
        If is재로딩 Then Call ini.F공통처리초기화읽기("", True)
    End Function

    ''' <summary>
    ''' Opens one connection for both the fill and the update in the overload above, then closes it.
    ''' That overload's result is discarded here.
    ''' </summary>
    Public Function svWrite(ByVal cField As String, ByVal newData As String, ByVal is재로딩 As Boolean, Optional cID As String = "") As String
        Dim ParaConn As OleDb.OleDbConnection
        ParaConn = New OleDb.OleDbConnection(ConnStr)
        ParaConn.Open()

        Call svWrite(ParaConn, cField, newData, is재로딩, cID)

        ParaConn.Close()
    End Function

    ''' <summary>
    ''' Deletes one key, or with is유사삭제 every key that begins with the cut key, for example every
    ''' key starting with F지점 when given F지점. It always reloads afterwards, even when no row
    ''' matched.
    ''' </summary>
    Public Sub svRemove(ByVal cField As String, Optional ByVal is유사삭제 As Boolean = False)
        cField = drLEFT(cField, 10)
        Dim con As New OleDb.OleDbConnection(ConnStr)
        Dim cmd As OleDb.OleDbCommand
        con.Open()
        cmd = con.CreateCommand()
        If is유사삭제 Then
            cmd.CommandText = "DELETE FROM 회사설정자료 where 구분명 like ?"
            cmd.Parameters.AddWithValue("@구분명", cField & "%")
        Else
            cmd.CommandText = "DELETE FROM 회사설정자료 where 구분명=?"
            cmd.Parameters.AddWithValue("@구분명", cField)
        End If
        cmd.ExecuteNonQuery()
        con.Close()
        ini.F공통처리초기화읽기("", True)
    End Sub

    ''' <summary>
    ''' Builds the in-memory account name arrays once. xGEJONG is set before the query, so any later
    ''' call returns True at once, even if this load failed partway.
    ''' </summary>
    Public Function GEJONG_READ(ByVal ParaConn As OleDb.OleDbConnection) As Boolean
        x초기화프로세스 = "F계정명칭일괄읽기"
        If xGEJONG = True Then
            x초기화프로세스 = ""
            Return True
        End If
        SOS2.RGUR_LOAD() '<-- 계정명칭로딩
        ' When cfgFWORK is 38, entry 45 is overridden after the base load and before names are
        ' merged.
        If cfgFWORK = 38 Then
            GURARR(45) = "2114002" '계정코딩
        End If
        xGEJONG = True
        Dim aGejongC As Integer
        Dim aGejongName As String

        Dim da As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim sql As String
        ' Indexes are sorted descending within each code, and each row overwrites the array slot
        ' for its index, so the row read last for an index wins.
        sql = "SELECT 계정코드,계정명칭,계정인덱스 From 기장처리계정명칭            order by 계정코드,계정인덱스 desc"
        da = New OleDb.OleDbDataAdapter(sql, ParaConn)
        dt = New DataTable()
        da.Fill(dt)
        For isTmp As Integer = 0 To dt.Rows.Count - 1
            aGejongC = dt.Rows(isTmp).Item("계정인덱스")
            aGejongName = NullToStr(dt.Rows(isTmp).Item("계정명칭"))
            ' Indexes outside 1..x계정최대인덱스 are skipped, which keeps the array subscripts in range.
            If aGejongC < 1 OrElse aGejongC > x계정최대인덱스 Then Continue For
            ' For 당사, only indexes 1 to 10 and expense accounts take the database name. The name
            ' is placed between SUBS(…,1,5) and drRIGHT(…,1) of the loaded entry, and the kind
            ' checks below are skipped.
            If MAINWORK = "당사" Then
                If (aGejongC >= 1 And aGejongC <= 10) Then
                    '기장처리계정에이름이 있으면서
                    GURARR(aGejongC) = SUBS(GURARR(aGejongC), 1, 5) + aGejongName + drRIGHT(GURARR(aGejongC), 1)
                End If
                If is경비계정(aGejongC) Then
                    BIARR(BI계정변환(aGejongC, True)) = drSTR(BI계정변환(aGejongC, True), 3) & "," & aGejongName
                    GURARR(aGejongC) = SUBS(GURARR(aGejongC), 1, 5) + aGejongName + drRIGHT(GURARR(aGejongC), 1)
                End If
                GoTo pSAVE
            End If
            If is경비계정(aGejongC) Then
                BIARR(BI계정변환(aGejongC, True)) = drSTR(BI계정변환(aGejongC, True), 3) & "," & aGejongName
            End If
            ' With svCH_GURKIND 1, the whole entry is rebuilt as drSTR(index,4), a comma, the name
            ' and six spaces, which drops the loaded surrounding parts.
            If svCH_GURKIND = 1 Then
                GURARR(aGejongC) = drSTR(aGejongC, 4) & "," & aGejongName & "      "
            ElseIf GURSTR_Int2(aGejongC, 22, 1) = "보" Or aGejongC = 173 Or aGejongC = 194 Then
                If is경비계정(aGejongC) Then
                    BIARR(BI계정변환(aGejongC, True)) = drSTR(BI계정변환(aGejongC, True), 3) & "," & prtSUBS(GURARR(aGejongC), 6, 16)
                End If
            ElseIf GURSTR_Int2(aGejongC, 22, 1) = "단" Then
                GURARR(aGejongC) = SUBS(GURARR(aGejongC), 1, 5) + aGejongName + drRIGHT(GURARR(aGejongC), 1)
            Else
                GURARR(aGejongC) = SUBS(GURARR(aGejongC), 1, 5) + aGejongName + drRIGHT(GURARR(aGejongC), 1)
            End If
pSAVE:
        Next
        x초기화프로세스 = ""
        Return True
    End Function

End Module
