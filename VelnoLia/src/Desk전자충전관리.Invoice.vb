Imports System
Imports System.Data
Imports System.Data.OleDb
Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only ipn(0) is read, as the prefix of the first line item's 품목 text.
    ''' </summary>
    Private ipn As List(Of String)
    Private ipp As List(Of Integer)
    ''' <summary>
    ''' The method checks that ipq has at least one entry before it reads ipq(0); ipp(0) is read
    ''' with it to form the supply amount.
    ''' </summary>
    Private ipq As List(Of Integer)
    ''' <summary>
    ''' Supply amount, set to ipp(0) * ipq(0) once all checks pass.
    ''' </summary>
    Private ipr As Decimal
    ''' <summary>
    ''' Tax, set to ipr * 0.1 with no rounding, so a supply of 12,345 gives a tax of 1,234.5.
    ''' </summary>
    Private ips As Decimal
    ''' <summary>
    ''' Returns True only after the row is inserted and its identity is read back. The checks run in
    ''' a fixed order: grid not empty, row selected and ipq not empty, customer code non-zero,
    ''' business number present, deposit date present, dNo non-zero, and no existing invoice. The
    ''' first check that fails decides the message.
    ''' </summary>
    Private Function 계산서작성() As Boolean
        If Me.fpS.RowCount = 0 Then Return False
        Dim i As Object
        Dim strSQL As String
        Dim VatTbl As DataTable
        Dim strBizNo As String
        Dim Row As Integer = fpS.ActiveRowIndex
        Dim b거래처코드 As Integer
        Dim n구분 As Integer
        ' The active row counts as selected only if cell column 0 of that row is selected. This
        ' case reports through the util.SIGN dialog instead of ipv.
        If ipq.Count = 0 Or fpS.IsSelected(Row, 0) = False Then
            util.SIGN("품목 혹은 금액을 찾을수 없습니다", 2, "확인", True, False, True)
            Return False
        End If
        strBizNo = read거래처정보("사업자번호")
        b거래처코드 = read거래처정보("코드")
        ' A customer code of 0 is treated as no customer found. This check comes before the
        ' business-number check, so that message takes priority.
        If b거래처코드 = 0 Then
            ipv = "적정 거래처를 찾지 못했습니다."
            Return False
        End If

        If strBizNo = "" Then
            ipv = "거래처에 사업자등록번호가 입력되어야 합니다.거래처 관리에서 입력하십시요."
            Return False
        End If
        If 현재주문.입금일자 = "" Then
            ipv = "기준 입금일을 알수가 없습니다. 다시 선택하십시요."
            Return False
        End If
        If 현재주문.dNo = 0 Then
            ipv = "당일 매출건 기준번호가 없습니다."
            Return False
        End If

        ' Worked example: with ipp(0)=30000 and ipq(0)=2, ipr is 60000 and ips is 6000.
        ipr = ipp(0) * ipq(0) : ips = ipr * 0.1
        '먼저 기존에 존재하나 체크
        Dim cnn As New OleDbConnection(config.ConnStr)
        ' From this point every exit closes cnn itself: the duplicate exit, the Catch block and
        ' the normal end.
        cnn.Open()
        Try

        ' A duplicate is any existing T전자계산서 row whose VAT번호 equals the current 현재주문.VAT. The
        ' message reports the 상태 of the first matching row through VatUtil.P전자계산서상태.
        strSQL = "select * from T전자계산서 where VAT번호=" & 현재주문.VAT

        Dim da As New OleDbDataAdapter(strSQL, cnn)
        VatTbl = New DataTable
        da.Fill(VatTbl)
        If VatTbl.Rows.Count > 0 Then
            cnn.Close()
            ipv = "당일건 " & 현재주문.입금일자4자리DOT & "건에 로그기록번호 " & 현재주문.dNo & "자료는 이미 작성했던 자료입니다" & vbCr & "이 자료는 현재 " & VatUtil.P전자계산서상태(VatTbl.Rows(0)("상태").ToString, False)
            Return False
        End If
        Dim sCMD As OleDbCommand = cnn.CreateCommand

        ' OLE DB binds these parameters by the order they are added, not by name. Reordering these
        ' Add calls changes which value goes into which placeholder of the INSERT.
        sCMD.Parameters.Add("@사업자번호", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@구분", OleDbType.Integer)
        sCMD.Parameters.Add("@순번", OleDbType.VarChar, 10)
        sCMD.Parameters.Add("@담당자코드", OleDbType.Integer)
        sCMD.Parameters.Add("@거래처코드", OleDbType.Integer)
        sCMD.Parameters.Add("@합계금액", OleDbType.Decimal)
        sCMD.Parameters.Add("@세액", OleDbType.Decimal)
        sCMD.Parameters.Add("@비고", OleDbType.VarChar, 5)
        sCMD.Parameters.Add("@품목", OleDbType.VarChar, 5)
        sCMD.Parameters.Add("@규격", OleDbType.VarChar, 13)
        sCMD.Parameters.Add("@수량", OleDbType.Integer)
        sCMD.Parameters.Add("@단가", OleDbType.VarChar, 70)
        sCMD.Parameters.Add("@금액", OleDbType.VarChar, 20)
        sCMD.Parameters.Add("@세액정보", OleDbType.VarChar, 40)
        sCMD.Parameters.Add("@거래처사업자등록번호", OleDbType.VarChar, 40)
        sCMD.Parameters.Add("@거래처상호", OleDbType.VarChar, 150)
        sCMD.Parameters.Add("@거래처대표자성명", OleDbType.VarChar, 40)
        sCMD.Parameters.Add("@공급자종사업장번호", OleDbType.Integer)

        sCMD.Parameters.Add("@거래처메일주소", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@거래처상호2", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@거래처사업자등록번호2", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@거래처주소", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@거래처주소2", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@거래처품목명", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@거래처업태", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@공급자사업자등록번호", OleDbType.VarChar, 255)

        sCMD.Parameters.Add("@공급자대표자명", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@공급자로그인ID", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@작성년", OleDbType.VarChar, 255)
        sCMD.Parameters.Add("@작성월", OleDbType.VarChar, 255)

        ' Four line-item slots are added. Each has eight parameters whose names end in
        ' util.PSTR(i). The same suffix must be used later when the values are assigned.
        For i = 1 To 4
            sCMD.Parameters.Add("@작성년" & util.PSTR(i), OleDbType.VarChar, 10)
            sCMD.Parameters.Add("@품목" & util.PSTR(i), OleDbType.VarChar, 50)
            sCMD.Parameters.Add("@규격" & util.PSTR(i), OleDbType.VarChar, 30)
            sCMD.Parameters.Add("@수량" & util.PSTR(i), OleDbType.Decimal)
            sCMD.Parameters.Add("@단가" & util.PSTR(i), OleDbType.Decimal)
            sCMD.Parameters.Add("@금액" & util.PSTR(i), OleDbType.Decimal)
            sCMD.Parameters.Add("@세액" & util.PSTR(i), OleDbType.Decimal)
            sCMD.Parameters.Add("@비고" & util.PSTR(i), OleDbType.VarChar, 4)
        Next


        ' These four are added without a size. They are filled at the end with the grand total and
        ' zeros.
        sCMD.Parameters.Add("@담당자 부서", OleDbType.VarChar)
        sCMD.Parameters.Add("@담당자 이름", OleDbType.VarChar)
        sCMD.Parameters.Add("@담당자 전화번호", OleDbType.VarChar)
        sCMD.Parameters.Add("@담당자 이메일주소", OleDbType.VarChar)
        sCMD.Parameters.Add("@결제방법", OleDbType.VarChar, 255)
        Dim COMPNO As String = config.svCOMPNO
        ' Values are assigned by parameter name. A name that was not added above throws when it is
        ' looked up.
        sCMD.Parameters("@사업자번호").Value = VatUtil.sv공급자대체("사업자번호", "", COMPNO, False, Nothing)
        sCMD.Parameters("@구분").Value = 현재주문.dNo
        sCMD.Parameters("@순번").Value = 현재주문.입금일자4자리DOT
        sCMD.Parameters("@담당자코드").Value = 현재주문.V고객코드
        ' With n구분 set to 3, the first Case applies and @거래처코드 becomes 1. The values 2, 4 and 23
        ' would give 2.
        n구분 = 3
        Select Case n구분
            Case 1, 3, 22
                sCMD.Parameters("@거래처코드").Value = 1
            Case 2, 4, 23
                sCMD.Parameters("@거래처코드").Value = 2
        End Select
        sCMD.Parameters("@합계금액").Value = ipr
        sCMD.Parameters("@세액").Value = ips
        sCMD.Parameters("@비고").Value = ""
        sCMD.Parameters("@품목").Value = ""
        sCMD.Parameters("@규격").Value = ""
        sCMD.Parameters("@수량").Value = 0
        ' Each read거래처정보 call fetches one customer field by key. The results fill the following
        ' parameters in this order.
        sCMD.Parameters("@단가").Value = read거래처정보("상호")
        sCMD.Parameters("@금액").Value = strBizNo
        sCMD.Parameters("@세액정보").Value = read거래처정보("대표자")
        sCMD.Parameters("@거래처사업자등록번호").Value = read거래처정보("메일")
        sCMD.Parameters("@거래처상호").Value = read거래처정보("주소")
        sCMD.Parameters("@거래처대표자성명").Value = read거래처정보("주소2")

        sCMD.Parameters("@공급자종사업장번호").Value = 1
        sCMD.Parameters("@거래처메일주소").Value = ""

        sCMD.Parameters("@거래처상호2").Value = util.prtSUBS(read거래처정보("대표자"), 1, 20)
        sCMD.Parameters("@거래처사업자등록번호2").Value = util.prtSUBS(read거래처정보("상호"), 1, 40)
        sCMD.Parameters("@거래처주소").Value = ""
        sCMD.Parameters("@거래처주소2").Value = ""
        sCMD.Parameters("@거래처품목명").Value = ""
        sCMD.Parameters("@거래처업태").Value = ""
        ' Supplier values come from VatUtil.sv공급자대체, keyed by the company number taken from
        ' config.svCOMPNO.
        sCMD.Parameters("@공급자사업자등록번호").Value = VatUtil.sv공급자대체("사업자번호", "", COMPNO, False, Nothing)
        sCMD.Parameters("@공급자대표자명").Value = VatUtil.sv공급자대체("대표자성명", "", COMPNO, False, Nothing)
        sCMD.Parameters("@공급자로그인ID").Value = ""
        sCMD.Parameters("@작성년").Value = ""
        sCMD.Parameters("@작성월").Value = ""


        ' Only slot 1 carries data: the deposit date, ipn(0) with "전산유지비", the amount ipr and the
        ' tax ips. Quantity and unit price stay 0.
        i = 1
        sCMD.Parameters("@작성년" & util.PSTR(i)).Value = 현재주문.입금일자4자리DOT
        sCMD.Parameters("@품목" & util.PSTR(i)).Value = ipn(0) & "전산유지비"
        sCMD.Parameters("@규격" & util.PSTR(i)).Value = ""
        sCMD.Parameters("@수량" & util.PSTR(i)).Value = 0
        sCMD.Parameters("@단가" & util.PSTR(i)).Value = 0
        sCMD.Parameters("@금액" & util.PSTR(i)).Value = ipr
        sCMD.Parameters("@세액" & util.PSTR(i)).Value = ips
        sCMD.Parameters("@비고" & util.PSTR(i)).Value = ""
        ' Slots 2 to 4 get empty strings and zeros, so every added parameter has a value before
        ' the command runs.
        For i = 2 To 4
            sCMD.Parameters("@작성년" & util.PSTR(i)).Value = ""
            sCMD.Parameters("@품목" & util.PSTR(i)).Value = ""
            sCMD.Parameters("@규격" & util.PSTR(i)).Value = ""
            sCMD.Parameters("@수량" & util.PSTR(i)).Value = 0
            sCMD.Parameters("@단가" & util.PSTR(i)).Value = 0
            sCMD.Parameters("@금액" & util.PSTR(i)).Value = 0
            sCMD.Parameters("@세액" & util.PSTR(i)).Value = 0
            sCMD.Parameters("@비고" & util.PSTR(i)).Value = ""
        Next

        ' Receives the grand total. With the example above, 60000 + 6000 = 66000.
        sCMD.Parameters("@담당자 부서").Value = ipr + ips
        sCMD.Parameters("@담당자 이름").Value = 0
        sCMD.Parameters("@담당자 전화번호").Value = 0
        sCMD.Parameters("@담당자 이메일주소").Value = 0
        sCMD.Parameters("@결제방법").Value = VatUtil.sv공급자대체("담당자", "", COMPNO, True, Nothing)
            sCMD.CommandText = "INSERT INTO `T전자계산서` (`공급자사업자등록번호`,`@순번`,`@작성년`,`@작성월`,`@작성일`,`@구분`,`@담당자코드`,`@거래처코드`,`@합계금액`,`@세액`,`@비고`,`@거래처사업자등록번호`,`@거래처사업자등록번호2`,`@거래처상호2`," &
                "`@거래처대표자성명`,`@거래처업태`,`@거래처품목명`,`@거래처주소`,`@거래처주소2`,`@거래처메일주소`,`@공급자대표자명`,`@공급자종사업장번호`,`@공급자로그인ID`" &
                ",`@거래처상호`,`@품목1`,`@규격1`,`@수량1`,`@단가1`,`@금액1`,`@세액1`,`@비고1`,`@세액정보1`,`@품목2`,`@규격2`,`@수량2`,`@단가2`,`@금액2`,`@세액2`,`@비고2`,`@세액정보2`,`@품목3`,`@규격3`,`@수량3`,`@단가3`,`@금액3`" &
                ",`@세액3`,`@비고3`,`@세액정보3`,`@품목4`,`@규격4`,`@수량4`,`@단가4`,`@금액4`,`@세액4`,`@비고4`,`@세액정보4`,`@거래처종목명`)VALUES (@사업자번호,@순번,@작성년,@작성월,@작성일,@구분,@담당자코드,@거래처코드,@합계금액,@세액,@비고,@거래처사업자등록번호,@거래처사업자등록번호2,@거래처상호2,@거래처대표자성명,@거래처업태,@거래처품목명,@거래처주소" &
                ",@거래처주소2,@거래처메일주소,@공급자대표자명,@공급자종사업장번호,@공급자로그인ID,@거래처상호,@품목1,@규격1,@수량1,@단가1,@금액1,@세액1,@비고1,@세액정보1,@품목2,@규격2,@수량2,@단가2,@금액2,@세액2,@비고2,@세액정보2,@품목3,@규격3,@수량3,@단가3,@금액3,@세액3,@비고3,@세액정보3,@품목4" &
                ",@규격4,@수량4,@단가4,@금액4,@세액4,@비고4,@세액정보4,@거래처종목명)"
            sCMD.ExecuteNonQuery()
            ' @@IDENTITY is read on the same open connection right after the insert, so it returns
            ' the key that insert generated. It must run before cnn is closed.
            sCMD.CommandText = "SELECT @@IDENTITY"
            현재주문.VAT = sCMD.ExecuteScalar()
        Catch ex As Exception
            cnn.Close()
            ipv = "문제발생:" & ex.Message
            Return False
        End Try
        cnn.Close()
        ipv = "당일건 " & 현재주문.입금일자4자리DOT & "건에 대한 전산계산서작성을 완료 VAT번호=" & 현재주문.VAT
        ' Runs only after the connection is closed and the new number is in 현재주문.VAT. The number is
        ' passed to isv under the key "VAT번호".
        isv("VAT번호", 현재주문.VAT, True)
        Return True
    End Function
End Class
