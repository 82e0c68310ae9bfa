Imports LormeLia.Win32ApiClass
Imports dznet
Imports System.Management
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports System.Web.Mail
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports OpenNETCF.Desktop.Communication
Imports System.Xml.Serialization
Imports ADOX
Imports KTPhoneManager
Imports System.Data.OleDb
Imports System.Web.Services
Imports FarPoint.Excel
Imports System.Net.Json
Imports KTPCBIZLib

Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Argument a is a customer code to select, b is a business number or search text, and c is a
    ''' name; all three are optional.
    ''' </summary>
    Private Sub sub거래처조회(Optional ByVal a As Integer = 0, Optional ByVal b As String = "", Optional ByVal c As String = "")
        '------------------------------------------------------------------------
        '거래처전용 색인번호
        '1.거래처관리
        '2.거래처코드도움창및 거래처선택창
        '------------------------------------------------------------------------
        Me.Text = "거래처관리 : " & tb거래처검색.Text

        Dim mmsg As String, m거래처조건 As String
        Dim HostConn As New OleDbConnection(ConnStr)

        Dim i As Integer, l As Integer, r As DataRowView, M As OleDbDataAdapter
        Dim cmd As OleDbCommand

        ' Timestamped START, DONE and END entries let the log show how long each search step took.
        F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-START", "초기화", False)

        HostConn.Open()
        Try

        Dim DT As New DataTable

        cmd = New OleDbCommand()
        ' The checkbox only chooses which stored procedure runs; both receive the same single
        ' parameter.
        If ck세부.Checked Then
            cmd.CommandText = "PROC_SEL_SEIBU"
        Else
            cmd.CommandText = "PROC_SEL_SIMPLE"
        End If


        ' With both b and c given, the name in c is searched first and the business number in b is
        ' tried only if that finds nothing; the text box is left holding b.
        If b <> "" And c <> "" Then
            '==> 거래처 등록편집창에서 사업자번호,상호로 거래처 정보 조회하는 경우
            tb거래처검색.Text = c
            ' Wildcard and quote characters are taken out of the name before it reaches the
            ' procedure; a name made only of those characters skips the query.
            m거래처조건 = STRT(tb거래처검색.Text.Trim, "*", "")
            m거래처조건 = STRT(m거래처조건, "_", "")
            m거래처조건 = STRT(m거래처조건, "[", "")
            m거래처조건 = STRT(m거래처조건, "]", "")
            m거래처조건 = STRT(m거래처조건, "#", "")
            m거래처조건 = STRT(m거래처조건, "'", "")
            If m거래처조건.Trim.Length > 0 Then
                F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-거래처조건 " & cmd.CommandText, "초기화", False)
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("업태종목", STRT(m거래처조건, "", ""))
                cmd.Connection = HostConn
                cmd.CommandType = CommandType.StoredProcedure
                M = New OleDbDataAdapter(cmd)
                DT = New DataTable
                M.Fill(DT)
            End If
            tb거래처검색.Text = b
            m거래처조건 = STRT(tb거래처검색.Text.Trim, "가온", "")
            m거래처조건 = STRT(m거래처조건, ",", "")
            m거래처조건 = STRT(m거래처조건, "상호", "")
            m거래처조건 = STRT(m거래처조건, "(주)", "")
            m거래처조건 = STRT(m거래처조건, "주식회사", "")
            m거래처조건 = STRT(m거래처조건, "0", "")
            ' The same command is reused for the second query, so its parameters are cleared first
            ' and the 사업자번호 value replaces the name.
            If (DT.Rows.Count = 0) And m거래처조건.Trim.Length > 0 Then
                F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-거래처조건 " & cmd.CommandText, "초기화", False)
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("사업자번호", STRT(m거래처조건, "", ""))
                cmd.Connection = HostConn
                cmd.CommandType = CommandType.StoredProcedure
                M = New OleDbDataAdapter(cmd)
                DT = New DataTable
                M.Fill(DT)
            End If

            F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-DONE", "초기화", False)
        Else

            If b <> "" Then
                tb거래처검색.Text = b
            End If

            Dim m업태종목 As String
            m업태종목 = STRT(tb거래처검색.Text.Trim, "가온", "")
            ' Company-form words, commas and zeros are stripped, so "주식회사 한빛, 상호" is searched as
            ' "한빛".
            m거래처조건 = STRT(tb거래처검색.Text.Trim, "가온", "")
            m거래처조건 = STRT(m거래처조건, ",", "")
            m거래처조건 = STRT(m거래처조건, "상호", "")
            m거래처조건 = STRT(m거래처조건, "(주)", "")
            m거래처조건 = STRT(m거래처조건, "주식회사", "")
            m거래처조건 = STRT(m거래처조건, "0", "")
            ' With no usable text and no code, the grid, label and selection are left as they
            ' were.
            If m거래처조건.Trim.Length = 0 And a = 0 Then
                HostConn.Close()
                Exit Sub
            End If
            ' With empty text but a code in a, the customer table is read directly by that code
            ' instead of through the procedure.
            If m거래처조건.Trim.Length = 0 And a > 0 Then
                mmsg = "거래처코드 = " & CStr(a)
                F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-거래처조건 " & mmsg, "초기화", False)
                M = New OleDbDataAdapter("SELECT * FROM 거래처 WHERE " & mmsg & "", HostConn)
                M.Fill(DT)
                F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-DONE", "초기화", False)
            Else
                Call F거래처TBL초기화(0, m거래처조건)
                F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-거래처조건 " & cmd.CommandText, "초기화", False)
                cmd.Parameters.AddWithValue("업태종목", STRT(m거래처조건, "", ""))
                cmd.Connection = HostConn
                cmd.CommandType = CommandType.StoredProcedure
                M = New OleDbDataAdapter(cmd)
                M.Fill(DT)
                F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-DONE", "초기화", False)
            End If
        End If

        ' An empty result clears the grid and returns early, so m선택거래처코드, m선택거래처명 and the label keep the
        ' previous selection.
        If DT.Rows.Count = 0 Then
            Fp거래처S.RowCount = 0
            HostConn.Close()
            Exit Sub
        End If

        ' Rows are written in DefaultView order, so the grid is sorted by customer name and not by
        ' the order the query returned.
        DT.DefaultView.Sort = "거래처명"

        ' Setting the count to 0 before the real count drops the previous search's cell contents.
        Fp거래처S.RowCount = 0
        Fp거래처S.RowCount = DT.DefaultView.Count

        For i = 0 To DT.DefaultView.Count - 1
            r = DT.DefaultView(i)
            l = CInt(NullToNum(r("거래처코드")))
            ' The code column shows 미등록 for rows whose customer code is null or 0.
            Fp거래처S.Cells(i, m거래처열.pos("코드", True, True)).Text = StrIF(l = 0, "미등록", CStr(l))
            Fp거래처S.Cells(i, m거래처열.pos("거래처", True, True)).Text = CStr(r("거래처명"))  '거래처명
            Fp거래처S.Cells(i, m거래처열.pos("거래처그룹", True, True)).Text = NullToStr(r("거래처그룹")) '거래처그룹
            Fp거래처S.Cells(i, m거래처열.pos("그룹", True, True)).Text = NullToStr(r("그룹")) '소속그룹
            Fp거래처S.Cells(i, m거래처열.pos("유형", True, True)).Text = NullToStr(r("거래처유형")) '거래처유형
            Fp거래처S.Cells(i, m거래처열.pos("영업사원", True, True)).Text = NullToStr(r("영업사원")) '영업사원
            Fp거래처S.Cells(i, m거래처열.pos("약칭", True, True)).Text = NullToStr(r("약칭")) '약칭
            Fp거래처S.Cells(i, m거래처열.pos("사업자번호", True, True)).Text = NullToStr(r("사업자번호")) '사업자번호
            Fp거래처S.Cells(i, m거래처열.pos("업태", True, True)).Text = NullToStr(r("업태")) '업태
            Fp거래처S.Cells(i, m거래처열.pos("종목", True, True)).Text = NullToStr(r("종목")) '종목
            Fp거래처S.Cells(i, m거래처열.pos("대표자", True, True)).Text = NullToStr(r("대표자")) '대표자
            Fp거래처S.Cells(i, m거래처열.pos("전화번호", True, True)).Text = NullToStr(r("전화번호")) '전화번호
            Fp거래처S.Cells(i, m거래처열.pos("주소1", True, True)).Text = NullToStr(r("주소1")) '주소1
            Fp거래처S.Cells(i, m거래처열.pos("전자우편", True, True)).Text = NullToStr(r("전자우편"))  '전자우편
        Next i

        If Fp거래처S.RowCount > 0 Then
            ' The default selection is the first row; a name or type match replaces it, and a code
            ' match in a wins over both because it is checked last.
            Dim schRowIndex As Integer
            schRowIndex = 0
            If m재선택거래처.Trim.Length > 0 Then
                For i = 0 To Fp거래처S.RowCount - 1
                    If Fp거래처S.Cells(i, m거래처열.pos("거래처", True, True)).Text = m재선택거래처 Or _
                        (m재선택유형.Trim.Length > 0 And Fp거래처S.Cells(i, m거래처열.pos("유형", True, True)).Text = m재선택유형) Then
                        schRowIndex = i
                        Exit For
                    End If
                Next
                m재선택거래처 = ""
                m재선택유형 = ""
            End If
            If a > 0 Then
                For i = 0 To Fp거래처S.RowCount - 1
                    If drVAL(Fp거래처S.Cells(i, m거래처열.pos("코드", True, True)).Text, True) = a Then
                        schRowIndex = i
                        Exit For
                    End If
                Next
            End If
            ' Selecting, highlighting and centering the chosen row keeps it visible when the list
            ' is long.
            Fp거래처S.SetActiveCell(schRowIndex, 0)
            Fp거래처S.AddSelection(schRowIndex, 0, 1, 1)
            Fp거래처.ShowRow(0, schRowIndex, VerticalPosition.Center)
            m선택거래처코드 = CInt(Fp거래처S.Cells(schRowIndex, m거래처열.pos("코드", True, True)).Text)
            m선택거래처명 = Fp거래처S.Cells(schRowIndex, m거래처열.pos("업장코드", True, True)).Text
            lb선택거래처.Text = Fp거래처S.Cells(schRowIndex, m거래처열.pos("선택거래처", True, True)).Text
            ' The connection stays open until here because F거래처세부표시 reuses it.
            Call F거래처세부표시(schRowIndex, HostConn)
        Else
            m선택거래처코드 = 0
            m선택거래처명 = ""
            lb선택거래처.Text = "거래처선택"
        End If
        F에러리포트(Format(Now, "yyyy-MM-dd HH:mm:ss.FFF") & "-END", "초기화", False)
        Finally
            HostConn.Close()
        End Try
    End Sub

    ''' <summary>특수업종 정보를 DB에서 읽기</summary>
    ''' <returns>0:특수업종코드,1:시작일,2:종료일,3:특수업종 구분</returns>
    Function F특수업종읽기(ByVal HostConn As OleDbConnection, ByVal p상호 As String, ByVal p사업번호 As String) As String()
        ' "(주)" is removed before matching, so the stored 상호 has to be kept without it for a row
        ' to match.
        p상호 = STRT(p상호, "(주)", "")
        Dim sql As String

        ' OLE DB binds ? placeholders by position, so the parameters below must stay in the order
        ' 상호, then 사업자번호.
        sql = "SELECT 특수적용코드, 시작일, 종료일, 구분 FROM 특수적용거래처" & _
              " WHERE [상호] = ?" & _
              "   AND [사업자번호] = ?"
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim cmd As OleDbCommand

        Try
            cmd = New OleDbCommand(sql, HostConn)
            ' A Nothing argument is sent as an empty string.
            cmd.Parameters.AddWithValue("@상호", If(p상호, ""))
            cmd.Parameters.AddWithValue("@사업자번호", If(p사업번호, ""))
            da = New OleDbDataAdapter(cmd)
            dt = New DataTable()
            da.Fill(dt)
        Catch oEx As Exception
            F에러리포트("Error : [F특수업종읽기]" & oEx.Message, "초기화", False)
            ' A failed query returns the same empty result as a customer with no record, so
            ' callers cannot tell the two apart.
            Return New String() {"", "", "", 1}
        End Try

        ' Only the first matching row is used when several exist.
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow
            dr = dt.Rows(0)

            Dim m종료일, m구분 As String

            m구분 = CInt(NullToNum(dr.Item("구분")))
            m종료일 = NullToStr(dr.Item("종료일"))

            ' The dates are compared as text, so 종료일 must be stored in the same format DTOC4
            ' produces. An end date more than 15 days after the server clock gives 진행중, one from
            ' today up to 15 days ahead gives 만기임박, and anything earlier gives 만료됨.
            If m종료일 > DTOC4(x서버시계.AddDays(15), False) Then
                m종료일 = m종료일 & " - 진행중"
            ElseIf m종료일 >= DTOC4(x서버시계, False) Then
                m종료일 = m종료일 & " - 만기임박"
            Else
                m종료일 = m종료일 & " - 만료됨"
            End If

            ' The stored 특수적용코드 counts from 1, so code 1 reads element 0 of aFWORK; the start date
            ' is wrapped in brackets.
            Return New String() {aFWORK(CInt(NullToNum(dr.Item("특수적용코드")) - 1)), "[" & NullToStr(dr.Item("시작일")) & "]", m종료일, m구분}

        End If

        Return New String() {"", "", "", 1}
    End Function
End Class
