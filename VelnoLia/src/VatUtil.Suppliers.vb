Option Explicit On
Option Strict Off

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Collections
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Bitmap
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Web.HttpUtility
Imports System.Data.OleDb
Imports System.Web.Mail

Partial Module VatUtil

    ''' <summary>
    ''' Returns one supplier field, chosen by c항목, from oDr's own supplier record or from a
    ''' substitute record. The substitute source is picked in a fixed order: p사용사업자, then p지점이동공급자,
    ''' then p거래처별_복수공급자, then oDr.복수공급자. An earlier non-blank argument always wins over the later
    ''' ones.
    ''' </summary>
    Public Function sv공급자대체(oDr As Dr_Web, ByVal c항목 As String, Optional ByVal p지점이동공급자 As String = "", Optional ByVal p사용사업자 As String = "", _
                            Optional ByVal is공란삭제 As Boolean = False, Optional ByVal p거래처별_복수공급자 As Integer = 0) As String
        '외부사용시
        Dim a항목테이블 As String()

        ' Holds oDr's default 14 fields. The positions must stay aligned with a기본항목 below, because
        ' the lookup uses the same index in both arrays.
        a항목테이블 = {oDr.svCOMPANY, oDr.svCOMPNO, oDr.svCOMPMAN, oDr.svCOMPUP, oDr.svCOMPJONG, _
                                        oDr.svCOMPJUSO, oDr.svCOMPTEL, oDr.svCOMPFAX, oDr.svCOMPJUSO2, oDr.svCOMPCELL, _
                                        oDr.svCOMPB5, oDr.svCOMPB4, oDr.svCOMPB1, oDr.svCOMPB2}
        Dim s거래처별복수공급자정보 As String = ""
        Dim i복수공급자 As Integer = oDr.복수공급자
        Dim i As Integer, k As Integer

        If p사용사업자.Trim <> "" Then
            ' Rebuilds the list from oDr on every call and compares element 1, the business
            ' number, of each entry. If no entry matches, the default table from oDr stays in
            ' place.
            Call F복수공급자배열작성(oDr)
            For i = 0 To oDr.xl복수공급자.Count - 1
                If oDr.xl복수공급자(i)(1) = p사용사업자 Then ' 복수공급자 사업번호가 있으면
                    For k = 0 To 13
                        a항목테이블(k) = oDr.xl복수공급자(i)(k)
                    Next
                    Exit For
                End If
            Next
        ElseIf p지점이동공급자.Trim <> "" Then
            a항목테이블 = Split(p지점이동공급자, SS_DELIM)
            ' Makes the array exactly 14 elements. A shorter split leaves the missing trailing
            ' fields as Nothing and a longer one drops the extras, so the index lookup below never
            ' runs past the end.
            ReDim Preserve a항목테이블(13)
        Else
            ' Both indexes read oDr.svRCOMPxx directly. A zero or negative value in both leaves
            ' the default table unchanged.
            If p거래처별_복수공급자 > 0 Then
                s거래처별복수공급자정보 = oDr.svRCOMPxx(p거래처별_복수공급자)
                a항목테이블 = Split(s거래처별복수공급자정보, SS_항목)
                ReDim Preserve a항목테이블(13)
            ElseIf i복수공급자 > 0 Then
                s거래처별복수공급자정보 = oDr.svRCOMPxx(i복수공급자)
                a항목테이블 = Split(s거래처별복수공급자정보, SS_항목)
                ReDim Preserve a항목테이블(13)
            End If
        End If

        Dim a기본항목() As String = _
            {SS_사업자, SS_사업자번호, SS_대표자, SS_상호, SS_업태, _
            SS_종목, SS_본점소재지, SS_전화번호, SS_팩스번호, SS_지점소재지, SS_핸드폰, _
            SS_이메일, SS_인터넷주소, SS_사업장코드}
        ' IndexOf returns -1 when c항목 is none of the known keys. For example, SS_상호 gives 3, so
        ' the slot filled from oDr.svCOMPUP in the default table is returned.
        Dim n기본항목 As Integer = System.Array.IndexOf(a기본항목, c항목)

        If n기본항목 > -1 Then
            If is공란삭제 Then
                ' With is공란삭제 set, the value is passed through STRT with SS_분리자 and an empty
                ' string before it is returned.
                Return STRT(a항목테이블(n기본항목), SS_분리자, "")
            Else
                Return a항목테이블(n기본항목)
            End If
        End If

        ' Unknown field keys fall through to SS_구분자미지정.
        Return SS_구분자미지정
    End Function

    ''' <summary>
    ''' Does the same lookup as the oDr overload but reads from config and works with 15 fields. The
    ''' 15th field holds the trimmed SC_복수공급자사용 setting and is reached through SS_담당자.
    ''' </summary>
    Public Function sv공급자대체(ByVal c항목 As String, Optional ByVal p지점이동공급자 As String = "", Optional ByVal p사용사업자 As String = "", _
                            Optional ByVal is공란삭제 As Boolean = False, Optional ByVal p거래처별_복수공급자 As Integer = 0) As String


        Dim s읽기복수공급자 As String
        Dim a항목테이블 As String()
        Dim s거래처별복수공급자정보 As String = ""
        Dim i복수공급자 As Integer
        Dim i As Integer, k As Integer

        s읽기복수공급자 = cfgRead(SC_복수공급자사용, "", "").Trim
        a항목테이블 = {config.svCOMPANY, config.svCOMPNO, config.svCOMPMAN, config.svCOMPUP, config.svCOMPJONG, _
        config.svCOMPJUSO, config.svCOMPTEL, config.svCOMPFAX, config.svCOMPJUSO2, config.svCOMPCELL, _
        config.svCOMPB5, config.svCOMPB4, config.svCOMPB1, config.svCOMPB2, s읽기복수공급자}

        i복수공급자 = Convert.ToInt32(util.cfg숫자(SC_공급자, SC_거래처별_복수공급자, ""))
        ' Keeps the configured index only when VIP유료(False) is true and the index lies between 1
        ' and the upper bound of config.svRCOMPxx; otherwise it becomes 0. Because And does not
        ' short-circuit, VIP유료 is called even for an out-of-range index.
        If VIP유료(False) And i복수공급자 >= 1 And i복수공급자 <= config.svRCOMPxx.GetUpperBound(0) Then
        Else
            i복수공급자 = 0
        End If

        If p사용사업자.Trim <> "" Then
            Call F복수공급자배열작성()
            For i = 0 To config.xl복수공급자.Count - 1
                If config.xl복수공급자(i)(1) = p사용사업자 Then ' 복수공급자 사업번호가 있으면
                    ' Replaces all 15 slots with the matching entry's fields, including the
                    ' setting in index 14.
                    For k = 0 To 14   '지점별 공급자 정보 구하기
                        a항목테이블(k) = config.xl복수공급자(i)(k)
                    Next
                    Exit For
                End If
            Next
        Else
            If p지점이동공급자.Trim <> "" Then
                ' Each branch asks drSPLIT for 15 items, matching the 15 keys in a기본항목.
                a항목테이블 = util.drSPLIT(p지점이동공급자, SS_분리자, 15, 1000)
            ElseIf p거래처별_복수공급자 > 0 Then
                s거래처별복수공급자정보 = config.svRCOMPxx(p거래처별_복수공급자)
                a항목테이블 = util.drSPLIT(s거래처별복수공급자정보, SS_항목, 15, 1000)
            ElseIf i복수공급자 > 0 Then
                s거래처별복수공급자정보 = config.svRCOMPxx(i복수공급자)
                a항목테이블 = util.drSPLIT(s거래처별복수공급자정보, SS_항목, 15, 1000)
            End If
        End If

        Dim a기본항목() As String = _
            {SS_사업자, SS_사업자번호, SS_대표자, SS_상호, SS_업태, _
            SS_종목, SS_본점소재지, SS_전화번호, SS_팩스번호, SS_지점소재지, SS_핸드폰, _
            SS_이메일, SS_인터넷주소, SS_사업장코드, SS_담당자}
        Dim n기본항목 As Integer = System.Array.IndexOf(a기본항목, c항목)

        If n기본항목 > -1 Then
            sv공급자대체 = a항목테이블(n기본항목)
            ' Strips SS_구분자 from the internet address regardless of is공란삭제. The SS_분리자 step below
            ' then applies on top when it is requested.
            If c항목 = SS_인터넷주소 Then sv공급자대체 = STRT(sv공급자대체, SS_구분자, "")
            If is공란삭제 Then
                Return STRT(sv공급자대체, SS_분리자, "")
            Else
                Return sv공급자대체
            End If

        End If

        Return SS_구분자미지정
    End Function

    ''' <summary>
    ''' Resets oDr.xl복수공급자 so that list index 0 is oDr's main supplier and list index n comes from
    ''' oDr.svRCOMPxx(n). Each entry is a new 14-element array whose field 1 is the business number
    ''' that the lookups compare.
    ''' </summary>
    Public Sub F복수공급자배열작성(oDr As Dr_Web)
        Dim i거래처 As Integer
        Dim i복수공급자 As Integer
        Dim a공급자() As String

        oDr.xl복수공급자 = New ArrayList
        ' Stores SS_복수공급자 as the main entry's name when the company name is blank.
        If oDr.svCOMPANY.Trim = "" Then
            oDr.xl복수공급자.Add({SS_복수공급자, oDr.svCOMPNO, oDr.svCOMPMAN, oDr.svCOMPUP, oDr.svCOMPJONG, _
            oDr.svCOMPJUSO, oDr.svCOMPTEL, oDr.svCOMPFAX, oDr.svCOMPJUSO2, oDr.svCOMPCELL, _
            oDr.svCOMPB5, oDr.svCOMPB4, oDr.svCOMPB1, oDr.svCOMPB2})
        Else
            oDr.xl복수공급자.Add({oDr.svCOMPANY, oDr.svCOMPNO, oDr.svCOMPMAN, oDr.svCOMPUP, oDr.svCOMPJONG, _
            oDr.svCOMPJUSO, oDr.svCOMPTEL, oDr.svCOMPFAX, oDr.svCOMPJUSO2, oDr.svCOMPCELL, _
            oDr.svCOMPB5, oDr.svCOMPB4, oDr.svCOMPB1, oDr.svCOMPB2})
        End If

        ' Never reads svRCOMPxx(0): the loop stops at Length - 2 and reads i + 1. With Length 4 it
        ' reads elements 1 to 3, giving 4 list entries; with Length 1 only the main entry exists.
        For i복수공급자 = 0 To oDr.svRCOMPxx.Length - 1 - 1
            a공급자 = Split(oDr.svRCOMPxx(i복수공급자 + 1), Chr(27), -1, CompareMethod.Binary)
            ReDim Preserve a공급자(13)
            For i거래처 = 0 To 13
                ' Passes each field through STRT with Chr(30) and Chr(28) before storing it.
                a공급자(i거래처) = STRT(a공급자(i거래처), Chr(30), Chr(28))
            Next
            oDr.xl복수공급자.Add({a공급자(0), a공급자(1), a공급자(2), a공급자(3), a공급자(4), a공급자(5), _
                              a공급자(6), a공급자(7), a공급자(8), a공급자(9), a공급자(10), a공급자(11), a공급자(12), a공급자(13)})
        Next
    End Sub

    ''' <summary>
    ''' Builds config.xl복수공급자 with 15-field entries; the main entry's 15th field is the SC_복수공급자사용
    ''' setting, untrimmed here. F복수공급자정보 reads this list without rebuilding it, so this must run
    ''' first for its results to be current.
    ''' </summary>
    Public Sub F복수공급자배열작성()
        Dim i거래처 As Integer
        Dim i복수공급자 As Integer
        Dim a공급자() As String

        Dim s읽기복수공급자 As String
        s읽기복수공급자 = cfgRead(SC_복수공급자사용, "", "")

        config.xl복수공급자 = New ArrayList
        If config.svCOMPANY.Trim = "" Then
            config.xl복수공급자.Add({SS_복수공급자, config.svCOMPNO, config.svCOMPMAN, config.svCOMPUP, config.svCOMPJONG, _
            config.svCOMPJUSO, config.svCOMPTEL, config.svCOMPFAX, config.svCOMPJUSO2, config.svCOMPCELL, _
            config.svCOMPB5, config.svCOMPB4, config.svCOMPB1, config.svCOMPB2, s읽기복수공급자})
        Else
            config.xl복수공급자.Add({config.svCOMPANY, config.svCOMPNO, config.svCOMPMAN, config.svCOMPUP, config.svCOMPJONG, _
            config.svCOMPJUSO, config.svCOMPTEL, config.svCOMPFAX, config.svCOMPJUSO2, config.svCOMPCELL, _
            config.svCOMPB5, config.svCOMPB4, config.svCOMPB1, config.svCOMPB2, s읽기복수공급자})
        End If

        ' Uses the same index scheme as the oDr version: list entry n comes from
        ' config.svRCOMPxx(n).
        For i복수공급자 = 0 To config.svRCOMPxx.Length - 1 - 1
            a공급자 = util.drSPLIT(config.svRCOMPxx(i복수공급자 + 1), SS_항목, 15, 1000)
            For i거래처 = 0 To 14
                a공급자(i거래처) = STRT(a공급자(i거래처), SS_구분자, SS_분리자)
            Next
            config.xl복수공급자.Add({a공급자(0), a공급자(1), a공급자(2), a공급자(3), a공급자(4), a공급자(5), _
                              a공급자(6), a공급자(7), a공급자(8), a공급자(9), a공급자(10), a공급자(11), a공급자(12), a공급자(13), a공급자(14)})

        Next
    End Sub

    ''' <summary>
    ''' Returns the business number, a space and the company name of the first entry whose field 1
    ''' equals p사업번호. A blank argument returns an empty string, and an unmatched number comes back
    ''' with " 등록안됨" appended.
    ''' </summary>
    Public Function F복수공급자정보(p사업번호 As String) As String
        Dim i거래처 As Integer

        If p사업번호.Trim = "" Then Return ""
        For i거래처 = 0 To config.xl복수공급자.Count - 1
            If config.xl복수공급자(i거래처)(1) = p사업번호 Then ' 복수공급자 사업번호가 있으면
                Return config.xl복수공급자(i거래처)(1) & " " & config.xl복수공급자(i거래처)(0)
            End If
        Next
        Return p사업번호 & " 등록안됨"

    End Function

    ''' <summary>
    ''' Adds the sent-document counts from the old host DB and the sync DB into n송신건수, then inserts
    ''' the total with autokey into m당월전송서비스변경. Returns True only when both counts and the insert
    ''' succeed.
    ''' </summary>
    Public Function F요금재정산(c사용공급자번호 As String, ByRef n송신건수 As Integer, autokey As Integer) As Boolean
        Dim 쿼리문 As String

        ' Starts the ByRef count at zero. On an early False return it keeps what was counted
        ' before the failure, such as the first DB's count.
        n송신건수 = 0
        '1. 상사의 건수 확인
        Dim conn As New OleDbConnection(config.HostTaxOldConnStr)
        conn.Open()
        Dim oleComm As OleDbCommand = conn.CreateCommand
        ' Both queries skip rows whose vatIndex starts with 6 or contains 세금계산서. This one matches
        ' the supplier number exactly.
        oleComm.CommandText = "Select Count(1) FROM vat5닷넷 Where Not vatIndex Like '6%' and Not vatIndex Like '%세금계산서%' AND 사용공급자번호=?"
        ' OleDb parameters are positional, so only their order against the ? placeholders matters.
        ' A Nothing number is sent as an empty string.
        oleComm.Parameters.AddWithValue("@사용공급자번호", If(c사용공급자번호, ""))
        Try
            Dim n건수 As Integer = oleComm.ExecuteScalar
            n송신건수 += n건수
        Catch ex As Exception
            MsgBox("상사 DB 접근 오류 :", vbCritical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "(" & System.Reflection.MethodInfo.GetCurrentMethod.Name & ")")
            Return False
        Finally
            conn.Close()
        End Try
        '2.싱크서버 건수
        conn = New OleDbConnection(config.HostTax싱크ConnStr)
        conn.Open()
        oleComm = conn.CreateCommand
        oleComm.CommandText = "Select Count(1) FROM vat5닷넷 Where Not vatIndex Like '6%' and Not vatIndex Like '%세금계산서%' AND LEFT(사용공급자번호,6)=?"
        ' Compares the first six characters of the stored number with the given number after STRT
        ' removes SS_구분자.
        oleComm.Parameters.AddWithValue("@사용공급자번호", If(STRT(c사용공급자번호, SS_구분자, ""), ""))
        Try
            Dim n건수 As Integer = oleComm.ExecuteScalar
            n송신건수 += n건수
        Catch ex As Exception
            F에러리포트("싱크DB접근오류" & ex.Message, config.svMEMBID, False)
            MsgBox("상사싱크 DB 접근 오류 :", vbCritical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "(" & System.Reflection.MethodInfo.GetCurrentMethod.Name & ")")
            Return False
        Finally
            conn.Close()
        End Try

        '3. 요금재정산 update query
        쿼리문 = "InSert Into m당월전송서비스변경(전송,BillKey) Values(" & CStr(n송신건수) & "," & CStr(autokey) & ")"
        ' For example, 120 rows from the old DB, 30 from the sync DB and autokey 7 make the insert
        ' carry Values(150,7).
        Dim isOk As Boolean
        Try
            ' Treats an exception from NoneQryHome the same as a False result.
            isOk = NoneQryHome(쿼리문, "")
        Catch ex As Exception
            isOk = False
        End Try
        If Not isOk Then
            MsgBox("요금재정산 re-Save Error", vbCritical, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "(" & System.Reflection.MethodInfo.GetCurrentMethod.Name & ")")
            Return False
        End If
        '3. return
        Return True
    End Function

End Module
