Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Web
Partial Module MainUt
    ''' <summary>
    ''' Carries out year-end work on the yearly tables named in config.x전체테이블, which are picked by
    ''' name pattern, and on a fixed set of code tables. YEAR_미수감축 and YEAR_Extender take the
    ''' caller's open OleDb connection. They send UPDATE or ALTER TABLE statements through one
    ''' command with a 1000-second timeout. They close and reopen that connection on their normal
    ''' path. F특수품목코드복구 opens its own OleDb or SqlClient connection. Errors are passed to F에러리포트 and
    ''' are not rethrown.
    ''' </summary>
    Public Sub YEAR_미수감축(ByVal connUpdate As OleDbConnection, ByVal is전체미수처리 As Boolean)

        Dim ArrList As New ArrayList
        Dim TableName As String

        Dim strPreEndAll As String

        Dim daTemp As OleDbDataAdapter
        Dim dtTemp(0) As DataTable
        Dim sqlUp As String

        strPreEndAll = ""
        Dim i As Integer
        Dim cmd As OleDbCommand = connUpdate.CreateCommand()
        cmd.CommandTimeout = 1000
        ' Builds the SET list once and reuses it for every table. For each index from 0 to 12 it
        ' adds D, p, q and T entries named with STRZERO(i, 2). A final assignment then derives
        ' 지난년월 from the first six characters of 년월 with '02' appended.
        For i = 0 To 12
            strPreEndAll = strPreEndAll & "D" & STRZERO(i, 2) & vbCrLf
            strPreEndAll = strPreEndAll & "p" & STRZERO(i, 2) & " end ," & vbCrLf
            strPreEndAll = strPreEndAll & "q" & STRZERO(i, 2) & " end ," & vbCrLf
            strPreEndAll = strPreEndAll & "T" & STRZERO(i, 2) & " end ," & vbCrLf
        Next i
        strPreEndAll = strPreEndAll & "지난년월 = left( cdate(left(년월,6) & '02'),6)" & vbCrLf
        Dim II As Integer
        Dim tName As String
        '전체테이블 해당연도가 포함된것만 거른다
        For II = 0 To config.x전체테이블.Length - 1
            tName = config.x전체테이블(II).ToUpper
            ' And binds tighter than Or, so a name is kept when it passes the MEST test at length
            ' 6 or the IO test at length 4. Names are uppercased first, so case is ignored.
            If drLEFT(tName, 4) = "MEST" And (tName.Length = 6) Or drLEFT(tName, 2) = "IO" And (tName.Length = 4) Then
                ArrList.Add(tName)
            End If
        Next
        ' In whole-receivable mode, every table's own schema decides whether that table is
        ' updated. In the other mode, only the first matching table's schema decides for all of
        ' them.
        If is전체미수처리 Then
            ReDim dtTemp(ArrList.Count - 1)
            For i = 0 To ArrList.Count - 1
                sqlUp = "select * from " & ArrList(i)
                daTemp = New OleDbDataAdapter(sqlUp, connUpdate)
                dtTemp(i) = New DataTable
                daTemp.FillSchema(dtTemp(i), SchemaType.Source)
            Next

            ' All updates share one transaction. A failure on any table rolls back the tables
            ' already updated, and the sub returns with the connection closed.
            Dim tran As OleDbTransaction = connUpdate.BeginTransaction()
            cmd.Transaction = tran
            For i = 0 To ArrList.Count - 1
                If dtTemp(i).Columns.IndexOf("지난년월") > -1 Then
                    Try
                        TableName = ArrList(i)
                        cmd.CommandText = "update " & TableName & " set " & strPreEndAll
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        tran.Rollback()
                        connUpdate.Close()
                        F에러리포트(ex.Message & vbCrLf & sqlUp, , False)
                        Exit Sub
                    End Try
                End If
            Next
            tran.Commit()
            connUpdate.Close()
            connUpdate.Open()
            Exit Sub
        End If
        If ArrList.Count = 0 Then
            Exit Sub
        End If
        sqlUp = "select * from " & ArrList(0)
        daTemp = New OleDbDataAdapter(sqlUp, connUpdate)
        dtTemp(0) = New DataTable
        daTemp.FillSchema(dtTemp(0), SchemaType.Source)
        ' The first table alone decides. An error on any table rolls back the whole batch, and the
        ' connection is reopened in either case.
        If dtTemp(0).Columns.IndexOf("지난년월") > -1 Then
            Dim TRAN1 As OleDbTransaction = connUpdate.BeginTransaction()
            cmd.Transaction = TRAN1
            Try
                For i = 0 To ArrList.Count - 1
                    TableName = ArrList(i)
                    cmd.CommandText = "update " & TableName & " set " & strPreEndAll
                    cmd.ExecuteNonQuery()
                Next
                TRAN1.Commit()
            Catch ex As Exception
                TRAN1.Rollback()
                F에러리포트(ex.Message & vbCrLf & sqlUp, , False)
            Finally
                connUpdate.Close()
            End Try
            connUpdate.Open()
        End If


    End Sub
    ''' <summary>
    ''' Each ALTER TABLE runs on its own, with no transaction, so changes made before an error stay
    ''' applied.
    ''' </summary>
    Public Sub YEAR_Extender(ByVal connUpdate As OleDbConnection)

        Dim ArrList As New ArrayList

        Dim daTemp As OleDbDataAdapter
        Dim dtTemp() As DataTable
        Dim sqlUp As String

        Dim cmd As OleDbCommand
        Dim tblCnt As Integer
        Dim chkFlag As Boolean
        Dim fldFlag As Boolean
        Dim fldType As String
        Dim sFldLength As Integer
        Dim tblIdx As Integer

        chkFlag = False
        fldFlag = False
        fldType = ""
        'ArrList 테이블이름,필드이름,길이,type
        Dim ArrTname As New ArrayList 'TName
        Dim i As Integer
        Dim tName As String

        For i = 0 To config.x전체테이블.Length - 1
            tName = config.x전체테이블(i).ToUpper
            If drLEFT(tName, 2) = "MS" And LEN(tName) = 4 Then
                ArrTname.Add(tName)

                ' The fourth value sets the type: -1 is char(length), 0 is numeric, 999 is memo,
                ' and any other value is the decimal scale. Existing decimal columns change only
                ' when the scale is positive.
                ArrList.Add(New Object() {tName, "년월", 255, -1})
                ArrList.Add(New Object() {tName, "거래처", 50, -1})
                ArrList.Add(New Object() {tName, "검사종류", 30, 0})
            End If
        Next

        If Today.Year < 2017 Then
            MsgBox("시스템 날짜를 확인하세요.", MsgBoxStyle.Critical, Today.Year & "년 맞지요?")
        ElseIf ArrTname.Count > (Today.Year - 2000 + 2) Then  ' 2000년부터시작해서 금년포함+1(년초에 임시로 내년temp도 확장요구되므로)
            MsgBox("경고 : " & Util.DTOC4(Today, False) & "년이후 테이블은 확장금지!!", MsgBoxStyle.Critical, ArrTname.Count)
        End If

        ReDim dtTemp(ArrTname.Count - 1)
        cmd = connUpdate.CreateCommand()
        cmd.CommandTimeout = 1000

        'conn을 close하지않으면 alter table후 check sql처리도중 table lock으로 error발생.
        connUpdate.Close()
        connUpdate.Open()

        Dim sqlChk As String = ""
        Dim startIdxTemp As Integer = -1
        ' dtTemp is indexed like ArrTname. If FillSchema fails, the table keeps the empty
        ' DataTable created just before the call.
        For i = 0 To ArrTname.Count - 1
            tName = ArrTname(i)
            Try
                sqlChk = "select * from " + tName
                daTemp = New OleDbDataAdapter(sqlChk, connUpdate)
                dtTemp(i) = New DataTable
                daTemp.FillSchema(dtTemp(i), SchemaType.Source)
            Catch ex As Exception
                startIdxTemp = i
                F에러리포트("테이블확인 : " & i & "번째에러" & vbCrLf & sqlChk, "연장스크립트 테이블확인", False)
            End Try
        Next
        startIdxTemp = -1
        For i = 0 To ArrList.Count - 1
            tName = ArrList(i)(0)
            Dim FldName As String = ArrList(i)(1)
            tblCnt = ArrList(i)(2)
            Dim idxOrder As Integer = ArrList(i)(3)
            chkFlag = False
            tblIdx = ArrTname.IndexOf(tName)
            ' End stops the whole application. Every name in ArrList was also added to ArrTname,
            ' so IndexOf finds it.
            If tblIdx = -1 Then
                MsgBox(tName + "테이블이 존재하지 않습니다. ")
                End
            End If
            Dim FIELDS As DataTable = dtTemp(tblIdx)
            ' This skips tables whose schema could not be read above.
            If FIELDS.Columns.Count = 0 Then
                Continue For
            End If

            Dim j As Integer
            For j = 0 To FIELDS.Columns.Count - 1
                ' fldType and sFldLength are read only when chkFlag is set here, so values left
                ' from an earlier row never decide anything.
                If (FIELDS.Columns(j).ColumnName.ToUpper = FldName.ToUpper) Then
                    chkFlag = True
                    sFldLength = FIELDS.Columns(j).MaxLength
                    fldType = FIELDS.Columns(j).DataType.ToString.ToUpper
                    Exit For
                End If
            Next

            FIELDS = Nothing
            sqlUp = ""
            Try
                If chkFlag Then
                    ' For example, an existing 거래처 string with MaxLength 40 produces ALTER COLUMN
                    ' 거래처 char(50). A missing 검사종류 falls to Case 0 and is added as numeric.
                    If fldType = "SYSTEM.STRING" AndAlso sFldLength <> tblCnt Then
                        sqlUp = "ALTER TABLE " + tName + " ALTER COLUMN " + FldName + " char(" & tblCnt & ")"
                    ElseIf fldType = "SYSTEM.DECIMAL" AndAlso idxOrder > 0 Then
                        sqlUp = "ALTER TABLE " + tName + " ALTER COLUMN " + FldName + " decimal(" & tblCnt & "," & idxOrder & ")"
                    End If
                Else
                    Select Case idxOrder
                        Case 999
                            sqlUp = "ALTER TABLE " + tName + " ADD " + FldName + " memo"
                        Case -1
                            sqlUp = "ALTER TABLE " + tName + " ADD " + FldName + " char(" & tblCnt & ")"
                        Case 0
                            sqlUp = "ALTER TABLE " + tName + " ADD " + FldName + " numeric"
                        Case Else
                            sqlUp = "ALTER TABLE " + tName + " ADD " + FldName + " decimal(" & tblCnt & "," & idxOrder & ")"
                    End Select
                End If
                If sqlUp <> "" Then
                    cmd.CommandText = sqlUp
                    cmd.ExecuteNonQuery()
                End If

            Catch ex As Exception
                ' The failed statement is reported with its index, and the loop moves on to the
                ' next column.
                startIdxTemp = i
                F에러리포트("연장처리 : " & i & "번째에러" & vbCrLf & sqlUp, "연장처리시 에러", False)
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Inserts a row only when the count query returns 0, so tables that already have rows are left
    ''' untouched.
    ''' </summary>
    Public Sub F특수품목코드복구()
        Dim connSpc As OleDbConnection
        Dim cmdSpc As OleDbCommand
        Dim ArrList As ArrayList
        '기초(카탈로그,거래처,사원,품목),
        '{구분, 테이블이름, 키자리수}
        ArrList = New ArrayList()
        ArrList.Add(New Object() {96, "C1", 0})
        ArrList.Add(New Object() {97, "C2", 0})
        ArrList.Add(New Object() {98, "C3", 0})
        ArrList.Add(New Object() {99, "C4", 0})
        ArrList.Add(New Object() {91, "C5", 0})
        ArrList.Add(New Object() {92, "C6", 3})
        ArrList.Add(New Object() {93, "C7", 3})
        ArrList.Add(New Object() {94, "C8", 1})
        ArrList.Add(New Object() {95, "C9", 1})

        Dim iii As Integer
        ' Any XDB value other than "A" takes the SQL Server path, whose insert also fills rc with
        ' getdate().
        If config.XDB = "A" Then
            connSpc = New OleDbConnection(config.ConnStr)
            Try
                connSpc.Open()
                cmdSpc = connSpc.CreateCommand()
                cmdSpc.CommandTimeout = 1000
                For iii = 0 To ArrList.Count - 1
                    cmdSpc.CommandText = "select count(*) from " & ArrList(iii)(1)
                    If cmdSpc.ExecuteScalar = 0 Then
                        cmdSpc.CommandText = "insert into %1 (p1,p0) values ('" & ArrList(iii)(0) & "','" & ArrList(iii)(1) & "','" & ArrList(iii)(2) & "' )"
                        cmdSpc.ExecuteNonQuery()
                    End If
                Next
            Catch ex As Exception
                F에러리포트(ex.Message, , False)
            Finally
                connSpc.Close()
            End Try
        Else


            Dim conn As SqlClient.SqlConnection
            Dim cmd As SqlClient.SqlCommand
            conn = New SqlClient.SqlConnection(config.ConnStrSQL)
            Try
                conn.Open()
                cmd = conn.CreateCommand()
                cmd.CommandTimeout = 1000

                ' With ANSI_WARNINGS off, SQL Server truncates over-long strings instead of failing
                ' the insert. The setting is restored before the connection closes.
                cmd.CommandText = "SET ANSI_WARNINGS OFF"
                cmd.ExecuteNonQuery()
                For iii = 0 To ArrList.Count - 1
                    cmd.CommandText = "select count(*) from " & ArrList(iii)(1)
                    If cmd.ExecuteScalar = 0 Then
                        cmd.CommandText = "insert into %1 (p1,p0,rc) values ('" & ArrList(iii)(0) & "','" & ArrList(iii)(1) & "','" & ArrList(iii)(2) & "', getdate() )"
                        cmd.ExecuteNonQuery()
                    End If
                Next
            Catch ex As Exception
                F에러리포트(ex.Message, , False)
            Finally
                If conn.State = ConnectionState.Open Then
                    cmd.CommandText = "SET ANSI_WARNINGS ON"
                    cmd.ExecuteNonQuery()
                End If
                conn.Close()
            End Try
        End If

    End Sub
End Module
