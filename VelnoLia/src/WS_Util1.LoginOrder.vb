' Checks a remote order login in stages and answers with a three-column DataTable whose column
' names and fixed texts come from eaFkVdCf4 lookups with numeric keys. dtLoginOrder splits the
' key, compares the pass key and gets the company connection string from SupConStr. It then
' requires a host record for WebID with an unexpired date and a nonzero limit, an open company
' database, a connection count within that limit, and exactly one match for the ID and password. A
' failing stage adds one error row and ends the call; success returns three rows after the Dr_Web
' common-settings read.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports system.Convert

Partial Module WS_Util1
	
	'============================================================================
	'원격공제에 로그인
	'
	
    Public Function dtLoginOrder(ByVal key As String) As DataTable
		
        Dim PassKey As String
        Dim WebID As String
        Dim key암 As String
        Dim 아이디 As String
        Dim 암호 As String
        Dim CPUID As String
		
		
        Dim conn As OleDbConnection
        Dim conn_web As OleDbConnection
		
		
        Dim cmd As OleDbCommand
		
		
        Dim 접속공제 As Integer
		
		
        Dim str As String
		
        Dim DrWEB As Dr_Web
        Dim LoginConnStr As String
		
		
        Dim rtn As DataTable
		
        Dim err_msg As String
		
        Dim dr As DataRow
		
		
        ' The separator, like every column name, query and message in this file, comes from an
        ' eaFkVdCf4 lookup; the fields are then read by position, with WebID upper-cased.
        Dim aSplit() As String = drSPLIT(key, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3724900), 10, 1000)
        '01.9.27 추가/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '파라메타에서 인식하고 있는 아이디 암호, cpuid 등.
        PassKey = aSplit(0)
        WebID = aSplit(1).ToUpper
        아이디 = aSplit(2)
        암호 = aSplit(3)
        CPUID = aSplit(4)
		
        '스트링 인식후 =====================================================================================================================================================================
        err_msg = ""
        LoginConnStr = ""
		
		
        rtn = New DataTable
        rtn.TableName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3724906) '리턴 테이블
		
        Dim col As DataColumn
		
        ' Each row added later fills these same three looked-up columns, each time naming them
        ' through separate lookups.
        col = New DataColumn
        col.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3724920))
        col.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3724950) '에러명
        rtn.Columns.Add(col)
		
        col = New DataColumn
        col.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3724962))
        col.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3724992) '키값?
        rtn.Columns.Add(col)
		
        col = New DataColumn
        col.DataType = System.Type.GetType(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725008))
        col.ColumnName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725038) '내용
        rtn.Columns.Add(col)
		
        'PassKey
        If PassKey <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725054) Then
            '패스워드 key가 정확하지 않습니다.
            dr = rtn.NewRow
            ' A pass key that differs from the looked-up value yields one error row echoing the
            ' received key in the third column, and the call ends before any database is opened.
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725078)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725090) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725100)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725116)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725130)) = PassKey
            rtn.Rows.Add(dr)
            ' Exit Function returns whatever was last assigned to the function name, which is why
            ' rtn is assigned just before each exit.
            dtLoginOrder = rtn
            Exit Function
        End If
		
        '업체 Connection 문자열 관리주체 key
        LoginConnStr = SupConStr(err_msg, WebID, 아이디, True)
        ' SupConStr sets err_msg only on its failure paths; here its first six characters are
        ' compared with a looked-up prefix, and a match ends the call with err_msg in the third
        ' column.
        If drLEFT(err_msg, 6) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725146) Then
            '접속 문자열을 확인 할 수 없습니다.
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725162)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725174) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725196)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725212)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725226)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End If
		
        ' conn_web is never opened explicitly: the data adapter opens it for Fill and closes it
        ' again afterwards.
        conn_web = New OleDbConnection(HostConnStr)
		
        Dim aDap As OleDbDataAdapter
        Dim aDt As DataTable
		
        '09.06.11 수정/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        str = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725242) & WebID.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725362)
        aDap = New OleDb.OleDbDataAdapter(str, conn_web)
        '09.06.11 수정/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
		
        aDt = New DataTable
		
        Try
            aDap.Fill(aDt)
        Catch ex As Exception
            err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725410)
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725448)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725460) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725478)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725494)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725508)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End Try
		
        ' No host row for WebID is an error; when several rows match, only the first is read
        ' below.
        If aDt.Rows.Count = 0 Then
            err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725524)
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725554)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725566) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725584)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725600)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725614)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End If
		
        Dim aIsToDate As String
		
        aIsToDate = NullToStr(aDt.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725630)))
		
        ' This is a string comparison, so it orders dates correctly only when the stored value and
        ' the DTOC4 result share one fixed-width format; a value earlier than today ends the call.
        If aIsToDate < DTOC4(Now, False) Then
            err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725646)
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725678)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725690) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725708)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725724)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725738)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End If
		
        '////////////////////////////////////////////////////////////////////
        '초장기대비 추가
        Dim ia과금여부 As Integer
        ' ia과금여부 has two roles: zero rejects the login outright, and any other value becomes the
        ' ceiling for counted connections below. The column passes through NullToNum before
        ' conversion.
        ia과금여부 = Convert.ToInt32(NullToNum(aDt.Rows(0).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725754))))
		
        If ia과금여부 = 0 Then 'Web DrWEB을 사용하지 않을 경우
            err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725780)
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725814)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725826) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725844)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725860)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725874)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End If
		
        '////////////////////////////////////////////////////////////////////
		
		
        conn = New OleDbConnection(LoginConnStr)
		
        ' The company database is opened with the string from SupConStr, and a failed open becomes
        ' an error row rather than an exception.
        Try
            conn.Open()
        Catch ex As Exception
            Call conn.Close()
            err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725890)
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725924)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725936) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725954)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725970)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3725984)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End Try
		

        Try
            ' Each row of the looked-up query counts toward n접속건수, which starts at 0, except rows
            ' whose looked-up column begins with the looked-up character.
            aDap = New OleDb.OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726000), conn)
            aDt = New DataTable
            aDap.Fill(aDt)
            Dim n접속건수 As Integer
            If aDt.DefaultView.Count > 0 Then
                Dim aVIEW As DataRowView
                Dim aInt As Integer
                Dim str아이디 As String
                For aInt = 0 To aDt.DefaultView.Count - 1
                    aVIEW = aDt.DefaultView.Item(aInt)
                    str아이디 = NullToStr(aVIEW.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726094)))
                    If drLEFT(str아이디, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726114) Then
                        'TOUCHpost 사용하는 접속자는 로그인 건수에서 제외
                    Else
                        n접속건수 = n접속건수 + 1
                    End If
                Next
            End If
            '21.02.22
            If n접속건수 > ia과금여부 Then
                err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726120)
                dr = rtn.NewRow
                dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726156)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726168) '에러
                dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726198)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726214)
                dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726228)) = err_msg
                rtn.Rows.Add(dr)
                dtLoginOrder = rtn
                Exit Function
            End If
        Catch ex As Exception
            Call conn.Close()
            err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726244)
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726274)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726286) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726316)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726332)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726346)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End Try
		
		
        Try
            cmd = conn.CreateCommand
            ' OleDb binds parameters by position, so these two must be added in the order their
            ' placeholders appear in the looked-up query; both values are upper-cased and sent as
            ' VarWChar with size 255.
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726362), OleDbType.VarWChar, 255)
            cmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726384), OleDbType.VarWChar, 255)
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726408)).Value = 아이디.ToUpper
            cmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726430)).Value = 암호.ToUpper
			
            str = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726454)
			
            cmd.CommandText = str
			
            Dim r As OleDbDataReader
            r = cmd.ExecuteReader
			
            ' Exactly one matching row is required: none gives an error whose text includes the ID
            ' and password as received, and a second row gives an error with 접속공제 set to -1.
            If r.Read Then
                '아이디 인식
                접속공제 = r.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726568))
                If r.Read Then
                    r.Close()
                    err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726580)
                    접속공제 = -1 '//21.02.18 추가
                    dr = rtn.NewRow
                    dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726618)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726630) '에러
                    dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726658)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726674)
                    dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726688)) = err_msg
                    rtn.Rows.Add(dr)
                    dtLoginOrder = rtn
                    Exit Function
                Else
                    r.Close()
                End If
            Else
                '아이디 미인식
                err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726704) & 아이디 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726754) & 암호
                dr = rtn.NewRow
                dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726760)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726772) '에러
                dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726800)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726816)
                dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726830)) = err_msg
                rtn.Rows.Add(dr)
                dtLoginOrder = rtn
                Exit Function
            End If
        Catch ex As Exception
            err_msg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726846)
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726880)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726892) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726920)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726936)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726950)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        Finally
            ' Finally closes conn on every exit from the Try, including the Exit Function paths.
            Call conn.Close()
        End Try
		
		
        '//////////////////////////////////
        DrWEB = New Dr_Web
		
        DrWEB.ConnStr = LoginConnStr
        ' This session uses a looked-up ID and an empty password rather than the credentials just
        ' checked, together with the same connection string.
        DrWEB.xID = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726966)
        DrWEB.xPASSWORD = ""
        DrWEB.xCPU = CPUID
        DrWEB.ini = New Dr_ini_Web
		
        DrWEB.Conn = New OleDb.OleDbConnection(DrWEB.ConnStr)
        '20190414
        DrWEB.ParamConn = DrWEB.Conn
        ' Open is outside any Try, so a failure here propagates to the caller instead of producing
        ' an error row.
        DrWEB.Conn.Open()
		
        '=======================================================================================
        '공통처리
        '=======================================================================================
		
        err_msg = DrWEB.ini.F공통처리초기화읽기(DrWEB)
        ' The connection is closed before the result is tested, so both outcomes leave it closed;
        ' an empty message means the common read succeeded.
        DrWEB.Conn.Close()
        If err_msg <> "" Then
            dr = rtn.NewRow
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726980)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3726992) '에러
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727006)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727022)
            dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727036)) = err_msg
            rtn.Rows.Add(dr)
            dtLoginOrder = rtn
            Exit Function
        End If
		
        Dim Order_Key As String = ""
        Dim Order_Connstr As String = ""
		
		
        DrWEB.ini.dt.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727052)
		
        ' The returned key is FEncry.F암호걸기 applied to WebID followed by a looked-up suffix.
        key암 = FEncry.F암호걸기((WebID & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727066)), False)
		
        ' On success the table holds exactly three rows in fixed order: the encrypted key, 접속공제
        ' and the company connection string, each tagged by looked-up texts.
        dr = rtn.NewRow
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727092)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727104)
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727124)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727140)
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727148)) = key암
        rtn.Rows.Add(dr)
		
        dr = rtn.NewRow
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727164)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727176)
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727200)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727216)
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727224)) = 접속공제
        rtn.Rows.Add(dr)
		
        dr = rtn.NewRow
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727240)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727252)
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727270)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727286)
        dr.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727294)) = LoginConnStr
        rtn.Rows.Add(dr)
		
        dtLoginOrder = rtn
	End Function
	
    ''' <summary>
    ''' SupConStr builds the company connection string from the SMART database and reports problems
    ''' through cErrMsg; when no usable record is found it returns the empty string set at its
    ''' start, so callers read failures from cErrMsg.
    ''' </summary>
    Public Function SupConStr(ByRef cErrMsg As String, ByVal cWEBID As String, ByVal c아이디 As String, ByVal is최근접속기록 As Boolean) As String
		
        Dim key암 As String
		
        Dim uConn As OleDbConnection
		
        Dim uCmd As OleDbCommand
		
		
        Dim 회원사상태 As Integer
		
		
        Dim 접속건수 As Integer
		
        Dim uR As OleDbDataReader
		
        Dim str, 암호, 아이디 As String
		
        SupConStr = ""
		
        uConn = New OleDbConnection(SMARTconnStr)
		
        Try
            uConn.Open()
			
            uCmd = uConn.CreateCommand
            ' The single parameter carries cWEBID as VarWChar with size 20 and binds by position
            ' to the looked-up query.
            uCmd.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727310), OleDbType.VarWChar, 20)
            uCmd.Parameters.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727328)).Value = cWEBID
			
            str = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727346)
            uCmd.CommandText = str
            uR = uCmd.ExecuteReader
			
            '접속정보 읽기
            If uR.Read = False Then
                '회원사 접속관리에 아이디 미등록
                uR.Close()
                ' No row for cWEBID sets the error and returns the empty string assigned at the
                ' start.
                cErrMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727484)
                Exit Function
            Else
                '접속정보 인식
                If NullToStr(uR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727418))) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727434) Then
					
                    '접속정보를 문자열 연산
                    아이디 = uR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727528)).ToString.ToUpper
                    암호 = uR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727550)).ToString.ToUpper
                    ' The string is built only when the status column matches the looked-up value:
                    ' four stored columns, three upper-cased and one decoded with FEncry.F디코드, are
                    ' spliced between looked-up fragments.
                    key암 = uR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727574)).ToString.ToUpper
                    Dim 접속정보_암호 As String = uR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727588))
                    SupConStr = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727604) & 아이디 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727776) & 암호 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727800) & key암 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727814) & FEncry.F디코드(접속정보_암호)
                    회원사상태 = uR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727828))
                    접속건수 = Convert.ToInt32(NullToNum(uR.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727846))))
                    ' The reader is closed before the same connection runs the update, since an
                    ' open OleDbDataReader keeps the connection busy.
                    uR.Close()
                    If is최근접속기록 = True Then
                        ' The update text appends the current time in a looked-up format, c아이디
                        ' upper-cased with quotes doubled, 접속건수 + 1 and 회원사상태; because + binds
                        ' tighter than &, a stored count of 4 is written as 5.
                        uCmd.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727860) & Format(Now, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727912)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727954) & c아이디.ToUpper.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727960) & 접속건수 + 1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727980) & 회원사상태
                        uCmd.ExecuteNonQuery()
                    End If
                Else
                    '접속 정보 미인식
                    cErrMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3727440)
                    Exit Function
                End If
            End If
        Catch ex As Exception
            ' An exception after the string was built, for example in the update, still returns
            ' that string alongside the error message, so the return value alone does not show
            ' success.
            cErrMsg = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3728014)
            Exit Function
        Finally
            ' Finally closes uConn on every path, including the early Exit Function returns.
            uConn.Close()
        End Try
		
    End Function
	
End Module
