#Region " Imports "

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports VelnoLia.card.KiccVCAT.VCATGlobals

#End Region

Partial Public Class C카드단말기
#Region " DDC441 "

    ''' <summary> PROTOCOL 1;2 - 결제요청 데이터 만들기</summary>
    ''' <param name="card_get">신용카드 결제 완료후의 정보</param>
    ''' <remarks></remarks>
    ''' 
    Private Function f결제요청(Optional ByVal card_get As String = "") As String
        ' If card_get is empty, the code in FCONFIG.RUN_CARDCODE is parsed instead; either way
        ' f결제요청_fdk turns it into a four-row table, so the request string is always built from a
        ' fresh parse.
        Dim Temp_str As String
        Dim dt As DataTable

        If card_get = "" Then
            dt = f결제요청_fdk(FCONFIG.RUN_CARDCODE)
        Else
            dt = f결제요청_fdk(card_get)
        End If

        Temp_str = ""
        Temp_str += GUBUN_schar '상태코드
        Temp_str += GUBUN_schar '금액

        ' Rows are read by position, so this depends on the order f결제요청_fdk adds them: row 0 is
        ' SC1, row 2 is TID and row 3 is TF. Hex turns the row-2 value into hexadecimal text, so a
        ' value of 255 adds "FF".
        Temp_str += Hex(dt.Rows(2).Item("data")) '거래 serial no
        Temp_str += GUBUN_schar '상태코드
        Temp_str += Hex(GUBUN_Pchar) '거래 serial no
        Temp_str += GUBUN_schar

        ' The row-0 value is reduced by 4 before 제어_변환 converts it; for example, a row-0 value of
        ' 20 passes 16.
        Temp_str += 제어_변환(dt.Rows(0).Item("data") - 4) '금액
        ' The row-3 value is appended as it is, with no conversion, so it ends the string.
        Temp_str += dt.Rows(3).Item("data")

        Return Temp_str

    End Function

    '' <summary> PROTOCOL 3 - 결제취소 데이터 만들기</summary>
    '' <remarks></remarks>
    ''
    Private Function f결제취소데이터() As String
        Dim Temp_str As String
        Temp_str = ""
        Temp_str += GUBUN_schar '상태코드
        Temp_str += GUBUN_schar '금액
        Temp_str += GUBUN_schar

        ' This uses the same separator and hex layout as f결제요청 but only fixed GUBUN_ values, so it
        ' needs no card code and makes no call to the library.
        Temp_str += Hex(GUBUN_Pchar) '거래 serial no
        Temp_str += GUBUN_schar
        Temp_str += 제어_변환(GUBUN_Perror) '금액

        Temp_str += "" '중복 체크 문자열
        Return Temp_str
    End Function

#End Region

#Region " DDC451 "

    ''' <summary> PROTOCOL 4 - 결제내용 읽기</summary>
    ''' <param name="Code_str">신용카드 결제 완료후의 암호만 받음</param>
    ''' <remarks></remarks>
    ''' 
    Private Function f결제요청_fdk(ByVal Code_str As String) As System.Data.DataTable
        Dim Temp_dt1 As DataTable
        Try
            Temp_dt1 = New DataTable
            Dim FID1 As Integer
            Dim result1 As Integer = 0
            ' Every later FDK call uses the handle in FID1 until FDK_Destroy releases it.
            FID1 = FirstDataDLL.FDK_Creat()
            Try
            FirstDataDLL.FDK_Input(FID1, "RE", Code_str)
            ' A parameter error or a failed parse is thrown, so the catch below shows it and no
            ' outputs are read or returned; only a successful parse goes on to the table.
            result1 = FirstDataDLL.FDK_Execute(FID1, "DE")
            If 0 = result1 Then
                MsgBox("결제 성공")
            ElseIf -1000 = result1 Then
                Throw New Exception("파라미터에러")
            Else
                Throw New Exception("데이터 분석 실패")
            End If

            ' Callers read this table by row index and the "data" column, so changing the order of
            ' rows changes what f결제요청 builds.
            Temp_dt1.Columns.Add(New DataColumn("Index"))
            Temp_dt1.Columns.Add(New DataColumn("data"))

            Temp_dt1.Rows.Add(New Object() {"전문길이", FirstDataDLL.FDK_OutputSimple(FID1, "SC1")})
            Temp_dt1.Rows.Add(New Object() {"전문구분자", FirstDataDLL.FDK_OutputSimple(FID1, "DC")})
            Temp_dt1.Rows.Add(New Object() {"단말기", FirstDataDLL.FDK_OutputSimple(FID1, "TID")})
            Temp_dt1.Rows.Add(New Object() {"승인No", FirstDataDLL.FDK_OutputSimple(FID1, "TF")})

            Finally
                FirstDataDLL.FDK_Destroy(FID1)
            End Try
            Return Temp_dt1
        Catch ex As Exception
            MsgBox("인화지 문자열 출력의 실패입니다." & ex.ToString)
            Throw ex
        End Try
    End Function

    ''' <summary> PROTOCOL 5 - 결제취소 데이터 만들기</summary>
    ''' <param name="오더번호">신용카드 결제 완료후의 암호만 받음</param>
    ''' <param name="취소금액">신용카드 결제 완료후의 암호만 받음</param>
    ''' <param name="승인번호">신용카드 결제 완료후의 암호만 받음</param>
    ''' <param name="승인일">신용카드 결제 완료후의 암호만 받음</param>
    ''' <remarks></remarks>
    ''' 
    Private Sub f결제취소_fdk(ByVal 오더번호 As Integer, ByVal 취소금액 As Integer, ByVal 승인번호 As Integer, ByVal 승인일 As String)
        Try
            Dim FID1 As Integer
            Dim result1 As Integer = 0
            FID1 = FirstDataDLL.FDK_Creat()
            Try

            ' All four values are passed under the same "RE" key in this order, and then the
            ' request is run with "SO". The result only appears in a message box and is not
            ' returned.
            FirstDataDLL.FDK_Input(FID1, "RE", CStr(오더번호))
            FirstDataDLL.FDK_Input(FID1, "RE", CStr(취소금액))
            FirstDataDLL.FDK_Input(FID1, "RE", CStr(승인번호))
            FirstDataDLL.FDK_Input(FID1, "RE", 승인일)
            result1 = FirstDataDLL.FDK_Execute(FID1, "SO")
            If 0 = result1 Then
                MsgBox("결제취소 성공")
            ElseIf -1000 = result1 Then
                MsgBox("파라미터에러")
            Else
                MsgBox("데이터 분석 실패")
            End If
            Finally
                FirstDataDLL.FDK_Destroy(FID1)
            End Try
        Catch ex As Exception
            MsgBox("인화지 문자열 출력의 실패입니다." & ex.ToString())
            Throw ex
        End Try
    End Sub

#End Region
End Class
