Imports System.Text
Imports System.IO

''' <summary>
''' Writes one account statement as a text file and fills the caller's Collection with the
''' header fields and totals for the report. The constructor takes the rows, the optional
''' GuraeInfo setter supplies a separate header row, and PrintGurae does the rest in order: it
''' opens the file through InitPrt, adds the header values, writes one space-separated line per
''' matching row while summing amounts, adds the totals and closes the writer through PrintEnd.
''' Row 0 supplies the header and selects which rows are listed, so the table must hold at least
''' one row.
''' </summary>
Public Class clsGuraePrt
    Private m_dt As DataTable
    ''' <summary>
    ''' Both are created by InitPrt. PrintEnd closes only the writer, and closing a StreamWriter
    ''' also closes the stream under it.
    ''' </summary>
    Private m_fs As FileStream
    Private m_sr As StreamWriter
    Private m_drGuraeInfo As DataRow
    ''' <summary>
    ''' Only the GuraeInfo setter sets this, and nothing clears it, so it stays set for the life
    ''' of the instance.
    ''' </summary>
    Private m_bGuraeInfo As Boolean = False

    Sub New(ByVal dt As DataTable)
        m_dt = dt
    End Sub

    ''' <summary>
    ''' Once set, the seven name and address fields come from this row instead of row 0.
    ''' juminNumber and ippoomja still come from row 0.
    ''' </summary>
    Public WriteOnly Property GuraeInfo() As DataRow
        Set(ByVal Value As DataRow)
            m_bGuraeInfo = True
            m_drGuraeInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns False only when the file cannot be created, and then nothing has been added to
    ''' Prtdata. Collection.Add throws on a key that already exists, so Prtdata must not already
    ''' hold any of the keys added here.
    ''' </summary>
    Function PrintGurae(ByVal Prtdata As Collection) As Boolean
        Dim BefCarry As Decimal
        Dim strSangtae As String
        Dim sZumLine As String
        Dim strJanJa As String
        Dim strPrtLine As String
        Dim j As Integer
        Dim r_JanAmt As Decimal
        Dim nGaeSu As Integer
        Dim nBubAmt As Decimal
        Dim nBohunAmt As Decimal
        Dim nGeumAmt As Decimal
        Dim nChaBubAmt As Decimal
        Dim nChaGeumAmt As Decimal
        Dim nJungGeoJum As Integer

        Dim nEleva1_BohunAmt As Decimal
        Dim nEleva2_BohunAmt As Decimal

        Dim npBef_Eleva1 As Decimal
        Dim npBef_Eleva2 As Decimal
        Dim nBef_CarrayJanAmt As Decimal
        Dim nPoongeopjangKind As Integer

        npBef_Eleva1 = 0
        npBef_Eleva2 = 0
        nBef_CarrayJanAmt = 0
        nBohunAmt = 0
        nEleva1_BohunAmt = 0
        nEleva2_BohunAmt = 0
        nGeumAmt = 0
        nBubAmt = 0
        nChaGeumAmt = 0
        nChaBubAmt = 0

        strJanJa = ""
        strPrtLine = ""
        ' Starts as "0", which matches none of the status codes tested below.
        strSangtae = "0"
        nJungGeoJum = 1
        nGaeSu = 0

        '출력파일 생성
        If InitPrt() = False Then Return False
        Try

        ' Row 0's Gubun is later compared with each row's HyungTaeCode. For example, if row 0
        ' has Gubun 3, only rows with HyungTaeCode 3 are printed, counted and summed.
        nPoongeopjangKind = CInt(m_dt.Rows(0)("Gubun"))

        ' When PrtJan is off, BefCarry keeps the Decimal default of 0, so the closing balance
        ' is just this statement's net.
        If SetInfo.PrtJan Then
            Dim dbm As New clsDbDrJunJan
            ' For the 지점외출 kind the first argument is ippoomja, otherwise sugeumJuyun. Row 0's
            ' HyungTaeCode and ChulgeumIlja are used in both cases.
            If m_dt.Rows(0)("Gubun") = clsSetInfo.eKindOfJunpo.지점외출 Then '지점외출
                BefCarry = dbm.CalcJunJan(CInt(m_dt.Rows(0)("ippoomja")), CInt(m_dt.Rows(0)("HyungTaeCode")), CDate(m_dt.Rows(0)("ChulgeumIlja")), False)
            Else
                BefCarry = dbm.CalcJunJan(CInt(m_dt.Rows(0)("sugeumJuyun")), CInt(m_dt.Rows(0)("HyungTaeCode")), CDate(m_dt.Rows(0)("ChulgeumIlja")), False)
            End If
        End If

        Prtdata.Add(m_dt.Rows(0)("juminNumber"), "juminNumber")            '사업자번호

        If m_bGuraeInfo Then
            Prtdata.Add(m_drGuraeInfo("sangho"), "sangho")          '상호명
            Prtdata.Add(m_drGuraeInfo("Daepyoja"), "Daepyoja")  '대표자명
            Prtdata.Add(m_drGuraeInfo("post1"), "post1") '우편번호
            Prtdata.Add(m_drGuraeInfo("address1"), "address1")   '주소
            Prtdata.Add(m_drGuraeInfo("address2"), "address2")      '건물호수
            Prtdata.Add(m_drGuraeInfo("Uptae"), "Uptae")
            Prtdata.Add(m_drGuraeInfo("UpJong"), "UpJong")
        Else
            Prtdata.Add(m_dt.Rows(0)("sangho"), "sangho")          '상호명
            Prtdata.Add(m_dt.Rows(0)("Daepyoja"), "Daepyoja")  '대표자명
            Prtdata.Add(m_dt.Rows(0)("post1"), "post1")   '우편번호
            Prtdata.Add(m_dt.Rows(0)("address1"), "address1")   '주소
            Prtdata.Add(m_dt.Rows(0)("address2"), "address2")      '건물호수
            Prtdata.Add(m_dt.Rows(0)("Uptae"), "Uptae")
            Prtdata.Add(m_dt.Rows(0)("UpJong"), "UpJong")
        End If

        Prtdata.Add(m_dt.Rows(0)("ippoomja"), "ippoomja")  '지점명 

        Prtdata.Add(BefCarry, "BefCarry")   '이월잔액
        Prtdata.Add(nPoongeopjangKind, "Gubun")   '구분

        npBef_Eleva1 = 0
        npBef_Eleva2 = 0
        nBef_CarrayJanAmt = 0
        nEleva1_BohunAmt = 0
        nEleva2_BohunAmt = 0
        nGeumAmt = 0
        nBubAmt = 0
        nChaGeumAmt = 0
        r_JanAmt = 0
        sZumLine = ""

        ' The marker pair depends on row 0's Gubun. 외상매출 and the three receipt kinds get the
        ' same pair, 지점외출 gets that pair swapped, and any other kind gets the first string in
        ' both places.
        If m_dt.Rows(0)("Gubun") = clsSetInfo.eKindOfJunpo.현금매출 Then
            Prtdata.Add("□مஜ", "JongByul1")   '종별구분(방향)증빙방향
            Prtdata.Add("√مகی", "JongByul2")   '종별구분(방향)증빙방향
        ElseIf m_dt.Rows(0)("Gubun") = clsSetInfo.eKindOfJunpo.외상매출 Then '외상매출금
            Prtdata.Add("□مக", "JongByul1")   '종별구분(방향)증빙방향
            Prtdata.Add("√مஜி", "JongByul2")   '종별구분(방향)증빙방향
        ElseIf m_dt.Rows(0)("Gubun") = clsSetInfo.eKindOfJunpo.현금입금 Or m_dt.Rows(0)("Gubun") = clsSetInfo.eKindOfJunpo.대체입금 Or m_dt.Rows(0)("Gubun") = clsSetInfo.eKindOfJunpo.지점수금 Then '현금입금
            Prtdata.Add("□مக", "JongByul1")   '종별구분(방향)증빙방향
            Prtdata.Add("√مஜி", "JongByul2")   '종별구분(방향)증빙방향
        ElseIf m_dt.Rows(0)("Gubun") = clsSetInfo.eKindOfJunpo.지점외출 Then '지점외출
            Prtdata.Add("√مஜி", "JongByul1")   '종별구분(방향)증빙방향
            Prtdata.Add("□مக", "JongByul2")   '종별구분(방향)증빙방향
        Else
            Prtdata.Add("□مக", "JongByul1")   '종별구분(방향)증빙방향
            Prtdata.Add("□مக", "JongByul2")   '종별구분(방향)증빙방향
        End If

        '------------------------------
        '매출내역
        '------------------------------

        For j = 0 To m_dt.Rows.Count - 1
            If m_dt.Rows(j)("HyungTaeCode") = nPoongeopjangKind Then

                '건수 증가
                nGaeSu += 1

                '현금매출 또는 외상매출 또는 지점외출일 경우
                If m_dt.Rows(j)("Gubun") = clsSetInfo.eKindOfJunpo.현금매출 Or m_dt.Rows(j)("Gubun") = clsSetInfo.eKindOfJunpo.외상매출 Or m_dt.Rows(j)("Gubun") = clsSetInfo.eKindOfJunpo.지점외출 Then
                    ' A null goodsid gives "00", and Sangtae 0 or 1 gives "10" or "20". Any
                    ' other Sangtae leaves strSangtae as the previous row set it, because the
                    ' variable is carried across loop passes.
                    If IsDBNull(m_dt.Rows(j)("goodsid")) Then
                        strSangtae = "00"  '상태
                    ElseIf m_dt.Rows(j)("Sangtae") = 0 Then
                        strSangtae = "10"
                    ElseIf m_dt.Rows(j)("Sangtae") = 1 Then
                        strSangtae = "20"
                    End If

                    ' strJanJa is rebuilt only for "00" and "10". For "20" it keeps the text
                    ' from the last row that set it.
                    If strSangtae = "00" Then
                        strJanJa = "  " & m_dt.Rows(j)("goodsid")     '잔고자리
                    ElseIf strSangtae = "10" Then
                        strJanJa = " " & util.SPACE(1) & m_dt.Rows(j)("goodsid")     '잔고자리
                    End If

                    ' Fields are written in a fixed order, each followed by SPC, so their
                    ' position in the line is what identifies them.
                    Call PrtByGue("□مصف")
                    Call PrtByGue(strJanJa)      '잔고자리
                    Call PrtByGue(CStr(IIf(IsDBNull(m_dt.Rows(j)("KaeNo")), "", m_dt.Rows(j)("KaeNo"))))      '계약번호
                    Call PrtByGue(CStr(IIf(IsDBNull(m_dt.Rows(j)("InsuName")), "", m_dt.Rows(j)("InsuName"))))  '보험사명
                    ' CusName is an optional column. Writing an empty field when it is absent
                    ' keeps the later fields in the same positions.
                    If m_dt.Columns.IndexOf("CusName") >= 0 Then
                        Call PrtByGue(CStr(IIf(IsDBNull(m_dt.Rows(j)("CusName")), "", m_dt.Rows(j)("CusName"))))    '계약자명
                    Else
                        Call PrtByGue("")
                    End If

                    Call PrtByGue(CStr(IIf(IsDBNull(m_dt.Rows(j)("Gum21")), "", m_dt.Rows(j)("Gum21"))))    '증권번호
                    ' Null values in these fields are written as "0" rather than left empty.
                    Call PrtByGue(If(IsDBNull(m_dt.Rows(j)("ChooleInfo")), "0", CStr(m_dt.Rows(j)("ChooleInfo"))))

                    '대변금액 합계
                    nBohunAmt += m_dt.Rows(j)("BohunMonAmt")

                    Call PrtByGue(If(IsDBNull(m_dt.Rows(j)("Change_BohunMon")), "0", CStr(m_dt.Rows(j)("Change_BohunMon"))))        '새대변금액 
                    Call PrtByGue(If(IsDBNull(m_dt.Rows(j)("Change_BohunGigan")), "0", CStr(m_dt.Rows(j)("Change_BohunGigan"))))    '새대변기간
                    Call PrtByGue(If(IsDBNull(m_dt.Rows(j)("Change_BubInwol")), "0", CStr(m_dt.Rows(j)("Change_BubInwol"))))        '기존법인월

                    ' A "10" row adds Yubal1Nam plus Yubal2Nam to the charges and splits them
                    ' into two totals. Any other row adds JanGeumPriceIn instead and resets
                    ' strSangtae to "00".
                    If strSangtae = "10" Then
                        npBef_Eleva2 += m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")
                        nEleva1_BohunAmt += m_dt.Rows(j)("Yubal1Nam")
                        nEleva2_BohunAmt += m_dt.Rows(j)("Yubal2Nam")
                    Else
                        strSangtae = "00"
                        npBef_Eleva1 += m_dt.Rows(j)("JanGeumPriceIn")
                    End If

                    ' A cash sale is counted both as a charge and as cash received. For
                    ' example, a "10" sale with 100 and 50 adds 150 to npBef_Eleva2 and 150 to
                    ' nGeumAmt, so it nets to 0 in the balance.
                    If m_dt.Rows(j)("Gubun") = clsSetInfo.eKindOfJunpo.현금매출 Then
                        nGeumAmt += m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam") '금액
                    End If
                ElseIf m_dt.Rows(j)("Gubun") = clsSetInfo.eKindOfJunpo.현금입금 Or m_dt.Rows(j)("Gubun") = clsSetInfo.eKindOfJunpo.지점수금 Then
                    nGeumAmt += m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")
                    Call PrtByGue("□ئمஜي")
                    Call PrtByGue(CStr(m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")))

                ElseIf m_dt.Rows(j)("Gubun") = clsSetInfo.eKindOfJunpo.대체입금 Then
                    ' BankGubun chooses the total. Cards go to nBubAmt, ordinary deposits go
                    ' to nChaGeumAmt, and any other value goes to nChaBubAmt.
                    If m_dt.Rows(j)("BankGubun") = clsSetInfo.eGaeJong.받을카드 Then  '카드
                        Call PrtByGue(CStr("  " & "◀" & m_dt.Rows(j)("BankName") & "■"))
                        Call PrtByGue(CStr(m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")))
                        nBubAmt += m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")
                    ElseIf m_dt.Rows(j)("BankGubun") = clsSetInfo.eGaeJong.보통예금 Then '통장
                        Call PrtByGue(CStr("□ئ" & "◀" & m_dt.Rows(j)("BankName") & "■"))
                        Call PrtByGue(CStr(m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")))
                        nChaGeumAmt += m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")
                    Else '상품권분
                        Call PrtByGue(CStr("■" & "◀" & m_dt.Rows(j)("BankName") & "■"))
                        Call PrtByGue(CStr(m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")))
                        nChaBubAmt += m_dt.Rows(j)("Yubal1Nam") + m_dt.Rows(j)("Yubal2Nam")
                    End If
                End If

                ' Every matching row ends its line, so a row whose Gubun matches none of the
                ' branches above still produces an empty line.
                Call PrtEnter()
            End If
        Next

        '마지막에 합계 출력
        Prtdata.Add(npBef_Eleva2 + npBef_Eleva1, "JunkiIwol")    '전기이월
        ' HapGeum sums cash, card and bank totals only, while nChaBubAmt is reported
        ' separately under EtcAmt.
        Prtdata.Add(nGeumAmt + nBubAmt + nChaGeumAmt, "HapGeum")   '총금액

        Prtdata.Add(nBohunAmt, "BohunAmt")    '총금액

        ' The result is charges minus all four receipt totals. For example, charges of 1000
        ' with cash 300, card 200, bank 100 and other 50 give 350, and JanAmt is then BefCarry
        ' plus 350.
        r_JanAmt = npBef_Eleva2 + npBef_Eleva1 - nGeumAmt - nBubAmt - nChaGeumAmt - nChaBubAmt

        Prtdata.Add(nGeumAmt, "GeumAmt")   '대변금액
        Prtdata.Add(nBubAmt, "CardAmt")   '대변금액
        Prtdata.Add(nChaGeumAmt, "BankAmt")  '차변금액
        Prtdata.Add(nChaBubAmt, "EtcAmt")   '차변금액

        Prtdata.Add(BefCarry + r_JanAmt, "JanAmt")    '잔고액

        ' The key comes from the SetInfo.SawonTitleName setting, not a fixed string, so
        ' readers of Prtdata must look it up the same way.
        Prtdata.Add(m_dt.Rows(0)("AdminName"), SetInfo.SawonTitleName)           '출력자

        Prtdata.Add(config.x가상시계.ToString, "PrtTime")              '출력일시

        Prtdata.Add(nGaeSu, "GaeSu")              '건수

        ' Closing flushes the text the writer has buffered. Without this call the file could
        ' be left incomplete and locked.
        Finally
            Call PrintEnd()        '프린트 종료
        End Try

        Return True
    End Function

#Region "출력에 필요한 공용로직"
    ''' <summary>
    ''' Every field, including the last one on a line, is followed by SPC.
    ''' </summary>
    Private Sub PrtByGue(ByVal a As String)
        m_sr.Write(a & SPC)
    End Sub

    Private Sub PrtEnter()
        m_sr.WriteLine("")
    End Sub

    ''' <summary>
    ''' Writes a single field followed by a line break.
    ''' </summary>
    Private Sub PrtByGubun(ByVal a As String)
        PrtByGue(a)
        PrtEnter()
    End Sub

    '출력끝
    Private Sub PrintEnd()
        m_sr.Close()
    End Sub

    Private Function InitPrt() As Boolean
        Try
            ' The file goes in the application's startup folder. FileMode.Create replaces any
            ' existing file, and FileShare.None blocks other opens until the writer is closed.
            m_fs = New FileStream(Application.StartupPath & SLASH & PrtFile, System.IO.FileMode.Create, FileAccess.Write, FileShare.None)
            ' Encoding.Unicode writes UTF-16 little-endian text with a byte-order mark.
            Dim enc As Encoding = Encoding.Unicode
            m_sr = New StreamWriter(m_fs, enc)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region
End Class
