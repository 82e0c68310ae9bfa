Partial Module VatUtil
    ''' <summary>
    ''' Sends one sheet row as an electronic invoice and returns True when the row was sent, or when
    ''' it had already been recorded and nothing was sent; on every stop before that it returns
    ''' False. The steps are: record the item locally on C, check the send count for sales, open the
    ''' host connection chosen by config.xTaxWay, write the header, line items and optional
    ''' attachment in one host transaction, then link the slip and write a work log on C. paraSEQ is
    ''' set only at the very end.
    ''' </summary>
    Public Function P전자계산서발송(ByVal FpS As FarPoint.Win.Spread.SheetView, ByVal f As fp유틸, ByVal is매입 As Boolean, ByVal pRow As Integer, ByRef paraSEQ As Integer, ByVal is전자계산서거래명세표포함 As Boolean,
                               ByVal mamaVATITEM As Integer, ByVal al실거래전표 As ArrayList) As Boolean

        Dim i건수, iSEQ, iCNT As Integer

        Dim dcmd As OleDb.OleDbCommand
        Dim conn2 As OleDb.OleDbConnection
        Dim xSuno As Integer
        Dim s전번 As String
        Dim mamaVATItem1 As Integer
        Dim skpl As Decimal
        Dim SVAT As Decimal
        Dim d공급가, d세액 As Decimal
        Dim drVat As OleDb.OleDbTransaction

        Dim iVAT, i As Integer
        Dim bOK1, bOK2 As Boolean
        Dim sddm, sSVAT As String
        Dim tt, sTmp As String
        Dim sKEXTRA As String
        Dim s사업자번호 As String
        Dim s예비 As String
        Dim s건수구분 As String
        Dim s품목, s첫품목 As String
        Dim sValues As String
        Dim sr슬냅오류번 As String
        Dim s소야 As String
        Dim aVAT() As String
        Dim 대응세금계산서번호() As String
        Dim sGGG As String

        대응세금계산서번호 = {"您的瀰殊法人税法計算書發行抜本賞贖_번어",
                 "您的瀰殊法入税法計算書入力抜本賞贖_번어",
                 "您的瀰殊法人税法実務手引書發行規定_번어",
                 "您的瀰殊法人税法実務手引書入力規定_번어"}

        ' The item number comes from the row's own "번어" column. The mamaVATITEM argument appears
        ' only in the message text below. A zero item stops the method before any connection is
        ' opened.
        mamaVATItem1 = CInt(drVAL(FpS.Cells(pRow, f.pos("번어", True, True)).Text, True))
        If mamaVATItem1 = 0 Then
            sGGG = "번어등록침망틀번홀[_]" & pRow & "침　_circa[_]" & mamaVATITEM
            MsgBox(sGGG, MsgBoxStyle.Critical, "索牙回암")
            F에러리포트(sGGG, "谿첼購", False)
            Return False
        End If

        ' C is the local database connection. It stays open through the host send because the slip
        ' update and the work log at the end run on cmd1 and C.
        Dim C As New OleDb.OleDbConnection(config.ConnStr)
        C.Open()
        Dim cmd1 = C.CreateCommand
        ' mamaVATItem1 is an Integer, so only digits are joined into this SQL text.
        cmd1.CommandText = "select count(*) from" & " 樓貸架照鄶슬냅때接지 where 번어=" & mamaVATItem1

        ' A count of zero means the item has not been recorded yet, so a marker row is inserted
        ' and the send goes on. Any other count takes the Else branch: C is closed, SIGN is called
        ' and True is returned with no invoice written, which keeps a repeated call from sending
        ' the same item twice. The marker row is written on C outside the host transaction, so it
        ' stays in place when a later step fails.
        If NullToNum(cmd1.ExecuteScalar) = 0 Then
            Try
                ' The marker's time value is formatted from config.x서버시계, not from the local
                ' clock.
                cmd1.CommandText = "insert into 樓貸架照鄶슬냅때接지(번어, 衍벤)" & " values(" & mamaVATItem1 & ",'" & Format(config.x서버시계, "年期범도") & "')"
                cmd1.ExecuteNonQuery()
            Catch exx As Exception
                F에러리포트(" 樓貸어제 취빈效: " & exx.Message &
                            "_접속_명령" & cmd1.CommandText, "적제에샅밥", False)

                MsgBox(" 樓貸어제_번어 슬냅때접 레제껸삔", MsgBoxStyle.Critical, " 樓貸어제_번어 슬냅때接꽉슬냅때__" & mamaVATItem1)
                C.Close()
                Return False
            End Try

        Else
            C.Close()
            SIGN(" 樓貸어제_번어 슬냅때接지", 1, "", True, False, True)
            Return True
        End If

        ' s전번 holds the first 12 characters of the "전" column. It is the key for every sv공급자대체
        ' supplier lookup below and for the send-count check.
        s전번 = drLEFT(FpS.Cells(pRow, f.pos("전", True, True)).Text, 12)
        ' Only sales rows (is매입 False) must pass P전자계산서송신건수(1, 0, s전번). Purchase rows skip this
        ' check.
        If Not is매입 AndAlso Not P전자계산서송신건수(1, 0, s전번) Then
            C.Close()
            F에러리포트("楠겉失槨첼購", "發送제접 접럿", False)
            Return False
        End If


        ' config.xTaxWay = 1 selects the new host connection string; any other value selects the
        ' old one. The same setting is read again into strSS1, strSS2 and the later variables, and
        ' each is compared with 1, so all the branches below follow the same host layout.
        Dim strSS = config.xTaxWay
        If strSS = 1 Then
            conn2 = New OleDb.OleDbConnection(config.HostTaxNewConnStr)
        Else
            conn2 = New OleDb.OleDbConnection(config.HostTaxOldConnStr)

        End If

        conn2.Open()

        ' Every host write (header, line items, attachment) runs on dcmd under this one
        ' transaction. They are committed together or rolled back together.
        drVat = conn2.BeginTransaction()

        dcmd = conn2.CreateCommand
        dcmd.Transaction = drVat

        ' On the new host the invoice number comes from the stored procedure seq_tb_vat_code, and
        ' a result of 0 aborts. On the old host xSuno stays 0 here, and the number is read from
        ' the sequence after the header insert.
        Dim strSS1 = config.xTaxWay
        If strSS1 = 1 Then
            Try
                dcmd.CommandType = CommandType.StoredProcedure
                dcmd.CommandText = "seq_tb_vat_code"
                xSuno = dcmd.ExecuteScalar
                If xSuno = 0 Then
                    MsgBox("番了警속번어찮槨0", MsgBoxStyle.Critical, "_젯샴샘뇟")
                    drVat.Rollback()
                    conn2.Close()
                    C.Close()
                    Return False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "토綾렷")
                drVat.Rollback()
                conn2.Close()
                C.Close()
                Return False
            End Try
        End If
        ' dcmd is switched back to text and its parameters are cleared before the header
        ' parameters are built. OleDb binds "?" placeholders by position, not by name, so the
        ' order of the Add calls below must match the column order of the insert. The xTaxWay
        ' branches add different parameters and sizes to fit each host's layout.
        dcmd.CommandType = CommandType.Text
        dcmd.Parameters.Clear()

        Dim strSS2 = config.xTaxWay
        If strSS2 = 1 Then
            dcmd.Parameters.Add("@suno", OleDb.OleDbType.Integer)
        End If

        dcmd.Parameters.Add("@s전???", OleDb.OleDbType.VarChar, 24)
        dcmd.Parameters.Add("@idig_cd", OleDb.OleDbType.VarChar, 3)
        dcmd.Parameters.Add("@idig_area", OleDb.OleDbType.VarChar, 3)
        dcmd.Parameters.Add("@keason", OleDb.OleDbType.VarChar, 3)
        dcmd.Parameters.Add("@b_tax_id", OleDb.OleDbType.VarChar, 3)
        dcmd.Parameters.Add("@s_date", OleDb.OleDbType.VarChar, 8)
        dcmd.Parameters.Add("@e_date", OleDb.OleDbType.VarChar, 8)
        dcmd.Parameters.Add("@co_type", OleDb.OleDbType.VarChar, 10)
        If strSS1 = 1 Then
            dcmd.Parameters.Add("@gj_saup_cd", OleDb.OleDbType.VarChar, 3)
        Else
            dcmd.Parameters.Add("@gj_saup_cd", OleDb.OleDbType.VarChar, 16)
        End If
        dcmd.Parameters.Add("@saup_cd", OleDb.OleDbType.VarChar, 13)
        dcmd.Parameters.Add("@s_name", OleDb.OleDbType.VarChar, 70)
        dcmd.Parameters.Add("@juesin", OleDb.OleDbType.VarChar, 30)
        dcmd.Parameters.Add("@s_address", OleDb.OleDbType.VarChar, 150)
        dcmd.Parameters.Add("@s_type", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@s_kind", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@gita", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@gj_name", OleDb.OleDbType.VarChar, 30)
        dcmd.Parameters.Add("@gj_mail", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@up_name", OleDb.OleDbType.VarChar, 20)
        If strSS2 = 1 Then
            dcmd.Parameters.Add("@j_saup_cd", OleDb.OleDbType.VarChar, 3)
            dcmd.Parameters.Add("@j_tel_no", OleDb.OleDbType.VarChar, 4)
            dcmd.Parameters.Add("@j_mail", OleDb.OleDbType.VarChar, 4)
        Else
            dcmd.Parameters.Add("@j_saup_cd", OleDb.OleDbType.VarChar, 3)
            dcmd.Parameters.Add("@j_mail", OleDb.OleDbType.VarChar, 16)
        End If

        dcmd.Parameters.Add("@tot_a", OleDb.OleDbType.VarChar, 13)
        dcmd.Parameters.Add("@su_name", OleDb.OleDbType.VarChar, 70)
        dcmd.Parameters.Add("@su_juesin", OleDb.OleDbType.VarChar, 30)
        dcmd.Parameters.Add("@su_address", OleDb.OleDbType.VarChar, 150)
        dcmd.Parameters.Add("@su_type", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@su_kind", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@su_mail", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@mu_name", OleDb.OleDbType.VarChar, 32)
        dcmd.Parameters.Add("@mu_mail", OleDb.OleDbType.VarChar, 40)
        dcmd.Parameters.Add("@m_tel_no", OleDb.OleDbType.VarChar, 20)
        If strSS2 = 1 Then
            dcmd.Parameters.Add("@c_no", OleDb.OleDbType.VarChar, 40)
        Else
            dcmd.Parameters.Add("@c_no", OleDb.OleDbType.VarChar, 3)
        End If

        dcmd.Parameters.Add("@s_cost", OleDb.OleDbType.Double, 18, 2)
        dcmd.Parameters.Add("@s_tax", OleDb.OleDbType.Double, 18, 2)
        dcmd.Parameters.Add("@tot_c", OleDb.OleDbType.Double, 18, 2)
        dcmd.Parameters.Add("@etc", OleDb.OleDbType.VarChar, 128)
        If strSS2 = 1 Then
            dcmd.Parameters.Add("@ep_no", OleDb.OleDbType.VarChar, 3)
        Else
            dcmd.Parameters.Add("@ep_no", OleDb.OleDbType.Integer)
        End If

        dcmd.Parameters.Add("@ep_tax_id", OleDb.OleDbType.VarChar, 3)
        dcmd.Parameters.Add("@re_div", OleDb.OleDbType.VarChar, 1)
        dcmd.Parameters.Add("@hj_remark", OleDb.OleDbType.VarChar, 256)
        dcmd.Parameters.Add("@yuid", OleDb.OleDbType.VarChar, 14)
        If strSS1 = 1 Then
            dcmd.Parameters.Add("@gl_cost", OleDb.OleDbType.Double, 18, 2)
            dcmd.Parameters.Add("@ga_tax", OleDb.OleDbType.Double, 18, 2)
            dcmd.Parameters.Add("@gd_cost", OleDb.OleDbType.Double, 18, 2)
            dcmd.Parameters.Add("@i_reg_id", OleDb.OleDbType.Double, 18, 2)
            dcmd.Parameters.Add("@j_saup_no", OleDb.OleDbType.VarChar, 24)
        Else
            dcmd.Parameters.Add("@j_saup_no", OleDb.OleDbType.VarChar, 256)
        End If

        If strSS1 = 1 Then
            dcmd.Parameters("@suno").Value = xSuno
        End If
        ' The 20-digit zero-padded form of xSuno is written as text. On the old host it is all
        ' zeros, because xSuno is 0 there.
        dcmd.Parameters("@s전???").Value = STRZERO(xSuno, 20)

        ' Two specific column texts map to "07" and "03"; every other text, including blank, gives
        ' "01". The "03" case changes @idig_area below.
        Select Case FpS.Cells(pRow, f.pos("佳沂루巢", True, True)).Text
            Case "끝俚"
                dcmd.Parameters("@idig_cd").Value = "07"
            Case "콱頓"
                dcmd.Parameters("@idig_cd").Value = "03"
            Case Else
                dcmd.Parameters("@idig_cd").Value = "01"
        End Select

        ' iVAT is the first character of the "season" column read as a number, so text starting
        ' with "2" gives 2. It sets @idig_area only on the new host and only when it is above
        ' zero; otherwise @idig_area is left unassigned.
        iVAT = CInt(drVAL(drLEFT(FpS.Cells(pRow, f.pos("season", True, True)).Text, 1), True))
        If strSS1 = 1 AndAlso iVAT > 0 Then
            If dcmd.Parameters("@idig_cd").Value = "03" Then
                dcmd.Parameters("@idig_area").Value = "00"
            Else
                dcmd.Parameters("@idig_area").Value = "20"
            End If
        End If

        ' Purchase is checked first, so a purchase row gets 389 even when the statement flag is
        ' set. Sales rows get 391 with the statement and 380 without it.
        If is매입 Then
            dcmd.Parameters("@keason").Value = 389
        ElseIf is전자계산서거래명세표포함 Then
            dcmd.Parameters("@keason").Value = 391
        Else
            dcmd.Parameters("@keason").Value = 380
        End If

        Select Case FpS.Cells(pRow, f.pos("송신구분", True, True)).Text
            Case "송신구분_대응세금"
                dcmd.Parameters("@re_div").Value = "과세문화_대응세금_녕"
            Case "송신구분_실무수임"
                dcmd.Parameters("@re_div").Value = "과세문화_실무수임_녕"
            Case Else
                dcmd.Parameters("@re_div").Value = "과세문화_기타"
        End Select
        dcmd.Parameters("@b_tax_id").Value = "대응세금법인세세무사코드"
        ' @s_date takes only the first 5 characters of its column. @e_date takes the whole cell
        ' text, which the parameter limits to 8.
        dcmd.Parameters("@s_date").Value = drLEFT(FpS.Cells(pRow, f.pos("과세접敬", True, True)).Text, 5)
        dcmd.Parameters("@e_date").Value = FpS.Cells(pRow, f.pos("송신접敬", True, True)).Text

        dcmd.Parameters("@gj_saup_cd").Value = FpS.Cells(pRow, f.pos("送하계半혼", True, True)).Text

        ' On the new host @saup_cd depends on whether the row's column equals one fixed text. On
        ' the old host it is a fixed value for purchases and empty for sales.
        If strSS1 = 1 Then
            Dim sr혼慤瀝돨 As String = FpS.Cells(pRow, f.pos("혼慤瀝돨", True, True)).Text
            If sr혼慤瀝돨 = "주매출처혼慤瀝벌" Then
                dcmd.Parameters("@saup_cd").Value = "혼慤瀝좋샘과세코드"
            Else
                dcmd.Parameters("@saup_cd").Value = "과세문화나만쓰고셔류타_녕"
            End If
        Else
            If is매입 Then
                dcmd.Parameters("@saup_cd").Value = "번안計산書_대응세금"
            Else
                dcmd.Parameters("@saup_cd").Value = ""
            End If
        End If

        ' s사업자번호 keeps the cell text with its brackets. The new-host branches strip "[" and "]"
        ' before using it.
        s사업자번호 = FpS.Cells(pRow, f.pos("사업殮뒈囹", True, True)).Text

        If strSS1 = 1 Then
            dcmd.Parameters("@tot_a").Value = STRT(sv공급자대체("vSV_사업殮뒈囹", "", s전번, True, 0), "[", "")
        Else
            dcmd.Parameters("@tot_a").Value = sv공급자대체("vSV_사업殮뒈囹", "", s전번, True, 0)
        End If

        ' The supplier's own details come from sv공급자대체 lookups keyed by s전번. prtSUBS(…, 1, n) cuts
        ' each value to the length of its parameter.
        dcmd.Parameters("@s_name").Value = prtSUBS(sv공급자대체("밴茶", "", s전번, False, 0), 1, 70)
        dcmd.Parameters("@juesin").Value = prtSUBS(sv공급자대체("댓俚퓻츰", "", s전번, False, 0), 1, 30)
        dcmd.Parameters("@s_address").Value = prtSUBS(sv공급자대체("돨殮뒈囹", "", s전번, False, 0), 1, 150)
        dcmd.Parameters("@s_type").Value = prtSUBS(sv공급자대체("혼慤殮잿", "", s전번, False, 0), 1, 40)
        dcmd.Parameters("@s_kind").Value = prtSUBS(sv공급자대체("뒈囹", "", s전번, False, 0), 1, 40)
        ' When the row's contact column is filled, the contact fields come from the row. Otherwise
        ' they come from config.SV부서, config.SV담당 and supplier lookups. On the new host @j_mail
        ' set here is replaced further down by the raw column value.
        If FpS.Cells(pRow, f.pos("痰댸토밴", True, True)).Text <> "" Then
            dcmd.Parameters("@gj_name").Value = prtSUBS(FpS.Cells(pRow, f.pos("痰댸姦렴", True, True)).Text, 1, 40)
            dcmd.Parameters("@gj_mail").Value = prtSUBS(FpS.Cells(pRow, f.pos("痰댸埼硝", True, True)).Text, 1, 30)
            dcmd.Parameters("@up_name").Value = prtSUBS(STRT(FpS.Cells(pRow, f.pos("痰댸토밴", True, True)).Text, " - ", ""), 1, 40)
            dcmd.Parameters("@j_mail").Value = prtSUBS(FpS.Cells(pRow, f.pos("痰댸elmail", True, True)).Text, 1, 20)
        Else
            dcmd.Parameters("@gj_name").Value = prtSUBS(config.SV부서, 1, 40)
            dcmd.Parameters("@gj_mail").Value = prtSUBS(config.SV담당, 1, 30)
            dcmd.Parameters("@up_name").Value = prtSUBS(sv공급자대체("vSV_밴茶コード", "", s전번, False, 0), 1, 40)
            dcmd.Parameters("@j_mail").Value = prtSUBS(sv공급자대체("vSV_埼硝コード", "", s전번, False, 0), 1, 20)
        End If

        ' After the brackets are removed, a 10-character number or 13 zeros gives "00", and
        ' anything else gives "20". For example, "[1234567890]" becomes "1234567890", 10
        ' characters, so "00"; "[123-45-67890]" keeps its dashes, 12 characters, so "20".
        If strSS1 = 1 Then
            sTmp = STRT(STRT(s사업자번호, "[", ""), "]", "")
            If sTmp.Length = 10 Then
                dcmd.Parameters("@j_saup_cd").Value = "00"
            ElseIf sTmp = REPL("0", 13) Then
                dcmd.Parameters("@j_saup_cd").Value = "00"
            Else
                dcmd.Parameters("@j_saup_cd").Value = "20"
            End If

            dcmd.Parameters("@j_tel_no").Value = FpS.Cells(pRow, f.pos("痰댸頓뻠餉", True, True)).Text
            dcmd.Parameters("@j_mail").Value = FpS.Cells(pRow, f.pos("痰댸埼硝", True, True)).Text
        Else
            dcmd.Parameters("@j_saup_cd").Value = "01"
            If is매입 Then
                dcmd.Parameters("@c_no").Value = "번어"
            ElseIf is매입 Then
                dcmd.Parameters("@c_no").Value = "집"
            Else
                dcmd.Parameters("@c_no").Value = "첼"
            End If
        End If

        If strSS1 = 1 Then
            dcmd.Parameters("@j_saup_no").Value = STRT(STRT(s사업자번호, "[", ""), "]", "")
        Else
            dcmd.Parameters("@j_saup_no").Value = s사업자번호
        End If

        dcmd.Parameters("@su_name").Value = prtSUBS(FpS.Cells(pRow, f.pos("밥莉", True, True)).Text, 1, 70)
        dcmd.Parameters("@su_juesin").Value = prtSUBS(FpS.Cells(pRow, f.pos("댓밥菉츰", True, True)).Text, 1, 30)
        dcmd.Parameters("@su_address").Value = prtSUBS(FpS.Cells(pRow, f.pos("밥뒈囹", True, True)).Text, 1, 150)
        dcmd.Parameters("@su_type").Value = prtSUBS(FpS.Cells(pRow, f.pos("밥殮잿", True, True)).Text, 1, 40)
        dcmd.Parameters("@su_kind").Value = prtSUBS(FpS.Cells(pRow, f.pos("狼밥뒈囹", True, True)).Text, 1, 40)
        dcmd.Parameters("@mu_name").Value = FpS.Cells(pRow, f.pos("혼慤炬", True, True)).Text
        dcmd.Parameters("@mu_mail").Value = FpS.Cells(pRow, f.pos("혼慤elmail", True, True)).Text

        ' The address column is split on "--" after "[" is removed. ReDim Preserve aVAT(1) always
        ' leaves exactly two elements: "A--B" gives {"A", "B"}, "A" gives {"A", Nothing}, which
        ' becomes {"A", ""} below, and "A--B--C" is cut to {"A", "B"}. Part 0 feeds @su_mail and
        ' part 1 feeds @co_type on the new host.
        sKEXTRA = STRT(FpS.Cells(pRow, f.pos("밥뒈囹", True, True)).Text, "[", "")
        aVAT = Split(sKEXTRA, "--")
        ReDim Preserve aVAT(1)
        If aVAT(1) Is Nothing Then
            aVAT(1) = ""
        End If
        dcmd.Parameters("@su_mail").Value = prtSUBS(STRT(aVAT(0), "마多밑", ""), 1, 40)
        dcmd.Parameters("@m_tel_no").Value = prtSUBS(FpS.Cells(pRow, f.pos("밥頓뻠", True, True)).Text, 1, 20)

        Dim strSS5 = config.xTaxWay
        If strSS5 = 1 Then
            dcmd.Parameters("@co_type").Value = prtSUBS(STRT(aVAT(1), "마多밑", ""), 1, 40)
        Else
            dcmd.Parameters("@co_type").Value = ""
        End If

        ' Both amounts are parsed with drVAL, and the total is their sum. For example, 100000 and
        ' 10000 give @tot_c 110000.
        d공급가 = CDec(drVAL(FpS.Cells(pRow, f.pos("밥뚤價", True, True)).Text, True))
        d세액 = CDec(drVAL(FpS.Cells(pRow, f.pos("밥亮價", True, True)).Text, True))
        dcmd.Parameters("@s_cost").Value = d공급가
        dcmd.Parameters("@s_tax").Value = d세액
        dcmd.Parameters("@tot_c").Value = d공급가 + d세액
        ' i건수 keeps the value -1 even when the column below is blank. Any other value is reset to
        ' 0 when that column is blank. A value of -1 selects different @etc and @j_saup_no texts
        ' on the old host. After the header insert, i건수 is reused to hold the invoice number.
        i건수 = CInt(drVAL(FpS.Cells(pRow, f.pos("net범鑒", True, True)).Text, True))

        s건수구분 = FpS.Cells(pRow, f.pos("번어격暠", True, True)).Text
        If i건수 <> -1 AndAlso s건수구분.Trim = "" Then
            i건수 = 0
        End If

        ' The remark text normally comes from the "root" column. When the cfg숫자 setting equals 1
        ' it comes from the supplier lookup instead. On the old host a non-empty remark gets a
        ' separator in front, and the whole value gets a bracketed prefix chosen by whether i건수 is
        ' -1.
        tt = prtSUBS(FpS.Cells(pRow, f.pos("root", True, True)).Text, 1, 150)
        If cfg숫자("보驕梠좟擁", "", "") = 1 Then
            tt = prtSUBS(sv공급자대체("vSV_혼慤烴", "", s전번, False, 0), 1, 150)
        End If


        If strSS1 = 1 Then
            dcmd.Parameters("@etc").Value = tt
        Else
            If tt.Trim <> "" Then
                tt = "，" & tt
            End If

            If i건수 = -1 Then
                dcmd.Parameters("@etc").Value = "[상세內톰뿟路追쯤]" & tt
            Else
                dcmd.Parameters("@etc").Value = "[돨" & tt
            End If
        End If

        ' Without slip entries, iCNT counts the nonzero amounts among the four numbered columns;
        ' for example, amounts 500, 0, 300 and 0 give 2. With slip entries, iCNT is the number of
        ' entries. Only the old host writes iCNT, into @ep_no.
        If al실거래전표.Count = 0 Then
            For i = 1 To 4
                If drVAL(FpS.Cells(pRow, f.pos("net뚤價" & PSTR(i), True, True)).Text, True) <> 0 Then
                    iCNT = iCNT + 1
                End If
            Next
        Else
            iCNT = al실거래전표.Count
        End If

        ' On the new host @ep_no is text, "[" followed by iVAT, so 2 gives "[2". A zero iVAT gives
        ' an empty string.
        If strSS1 = 1 Then
            If iVAT > 0 Then
                dcmd.Parameters("@ep_no").Value = "[" & iVAT
            Else
                dcmd.Parameters("@ep_no").Value = ""
            End If
        Else
            dcmd.Parameters("@ep_no").Value = iCNT
        End If

        dcmd.Parameters("@ep_tax_id").Value = "01"
        dcmd.Parameters("@hj_remark").Value = ""
        dcmd.Parameters("@gita").Value = ""

        ' s예비 is used three ways: for @yuid with "[" removed (plus a suffix on the old host), as
        ' the fallback item text for line items, and as the start of the log summary.
        s예비 = FpS.Cells(pRow, f.pos("예비", True, True)).Text

        If strSS1 = 1 Then
            dcmd.Parameters("@yuid").Value = STRT(s예비, "[", "")
        Else
            dcmd.Parameters("@yuid").Value = STRT(s예비, "[", "") & "번"
        End If

        ' On the new host the four totals are parsed from row columns, and @j_saup_no is replaced
        ' by another column's text. On the old host @j_saup_no is replaced by one of two fixed
        ' bracketed texts chosen by whether i건수 is -1.
        If strSS1 = 1 Then
            dcmd.Parameters("@gl_cost").Value = drVAL(FpS.Cells(pRow, f.pos("직뚤총계", True, True)).Text, True)
            dcmd.Parameters("@ga_tax").Value = drVAL(FpS.Cells(pRow, f.pos("직亮총계", True, True)).Text, True)
            dcmd.Parameters("@gd_cost").Value = drVAL(FpS.Cells(pRow, f.pos("官瓊읏", True, True)).Text, True)
            dcmd.Parameters("@i_reg_id").Value = drVAL(FpS.Cells(pRow, f.pos("對盧직柬伽", True, True)).Text, True)
            dcmd.Parameters("@j_saup_no").Value = FpS.Cells(pRow, f.pos("粒?혼慤瀝뵙", True, True)).Text
        Else
            If i건수 = -1 Then
                dcmd.Parameters("@j_saup_no").Value = "[格퍅溢鑒앴줬唐寡뿟連훨迦꼽][ 前2접]"
            Else
                dcmd.Parameters("@j_saup_no").Value = "[格퍅溢鑒앴줬연번뫘꼽][ 前2접]"
            End If
        End If

        ' bOK1 and bOK2 start as False and become True when drAT finds any of the four fixed
        ' strings in the lowercased @su_mail or @gj_mail. @su_mail is cleared only when both
        ' values contain one of them.
        For i = 0 To 대응세금계산서번호.GetUpperBound(0)
            If drAT(대응세금계산서번호(i), dcmd.Parameters("@su_mail").Value.ToString.ToLower, False) > 0 Then
                bOK1 = True
            End If
        Next i


        For i = 0 To 대응세금계산서번호.GetUpperBound(0)
            If drAT(대응세금계산서번호(i), dcmd.Parameters("@gj_mail").Value.ToString.ToLower, False) > 0 Then
                bOK2 = True
            End If
        Next i

        If bOK1 And bOK2 Then
            dcmd.Parameters("@su_mail").Value = ""
        End If


        ' sValues holds 11 placeholders. With the 47 or 41 repeated ones and 5 more, the statement
        ' has 63 placeholders on the new host and 57 on the old one. They are filled in the order
        ' the parameters were added.
        sValues = "?, ?, ?, ?, ?, ?, " & "?, ?, ?, ?, ?"
        Try
            Dim strSS3 = config.xTaxWay
            If strSS3 = 1 Then
                dcmd.CommandText = "insert into 樓贖vat1(" &
                          "へ獒, 슬냅쏵契, 슬냅鯤소, 慤栗톰뿟路追쯤, 慤栗휑퍅, 槪貫뻣잿緞頓뻠, " &
                          "槪貫뻣잿緞텃꾀, 槪貫뻣잿緞悧꾀, 槪貫뻣잿槪貫ॐ呵, 컷숍暇뒈囹, 컷숍코뮌, 몹閱抬뿟路追쯤, " &
                          "단롸輕빈飢, 되憩鯤소, bansong_kb, ys_email, close_yn" &
                          ") " &
                          "values" &
                          "(" & REPL("?, ", 47) & "?, ?, ?, ?, ?, " & sValues & ")"
            Else
                dcmd.CommandText = "insert into 樓贖vat1(" &
                                   "へ獒, 슬냅쏵契, 슬냅鯤소, 慤栗톰뿟路追쯤, 慤栗휑퍅, 槪貫뻣잿緞頓뻠, " &
                                   "槪貫뻣잿緞텃꾀, 槪貫뻣잿緞悧꾀, 槪貫뻣잿槪貫ॐ呵, 컷숍暇뒈囹, 컷숍코뮌, 몹閱抬뿟路追쯤, " &
                                   "단롸輕빈飢, 되憩鯤소, bansong_kb, ys_email, close_yn" &
                                   ") " &
                                   "values" &
                                   "(" & REPL("?, ", 41) & "?, ?, ?, ?, ?, " & sValues & ")"
            End If

            ' After the header insert, the new host reuses xSuno. The old host reads seq.currval
            ' on the same connection and transaction, which returns the sequence value most
            ' recently generated in this session.
            dcmd.ExecuteNonQuery()

            Dim strSS4 = config.xTaxWay
            If strSS4 = 1 Then
                i건수 = xSuno
            Else
                dcmd.CommandText = "select seq.currval from dual"
                i건수 = dcmd.ExecuteScalar
            End If

            ' The same command and transaction are reused for the line items. ?번어 carries the
            ' invoice number on every line, and ?record_no carries iSEQ, which starts at 0 and is
            ' raised before each line, so lines are numbered 1, 2, 3 and so on. ?s_code exists
            ' only on the old host.
            dcmd.Parameters.Clear()

            dcmd.Parameters.Add("?번어", OleDb.OleDbType.Integer)
            dcmd.Parameters.Add("?record_no", OleDb.OleDbType.Integer)
            dcmd.Parameters.Add("?gj_date", OleDb.OleDbType.VarChar, 8)
            dcmd.Parameters.Add("?damdang_nm", OleDb.OleDbType.VarChar, 90)
            dcmd.Parameters.Add("?damdang_sabun", OleDb.OleDbType.VarChar, 60)
            dcmd.Parameters.Add("?c_amt", OleDb.OleDbType.Double, 16, 2)
            dcmd.Parameters.Add("?v_amt", OleDb.OleDbType.Double, 18, 2)
            dcmd.Parameters.Add("?j_amt", OleDb.OleDbType.Double, 18, 2)
            dcmd.Parameters.Add("?s_amt", OleDb.OleDbType.Double, 18, 2)
            dcmd.Parameters.Add("?gita_amt", OleDb.OleDbType.VarChar, 100)
            Dim strSS6 = config.xTaxWay
            If strSS6 <> 1 Then
                dcmd.Parameters.Add("?s_code", OleDb.OleDbType.VarChar, 18)
            End If
            ' Without slip entries, up to four lines are written, one for each numbered column
            ' group whose item cell is not blank. Because iSEQ counts only the lines actually
            ' written, filled groups 1 and 3 give record numbers 1 and 2.
            If al실거래전표.Count = 0 Then
                For i = 1 To 4
                    If FpS.Cells(pRow, f.pos("밥亮놂" & PSTR(i), True, True)).Text.Trim <> "" Then
                        iSEQ = iSEQ + 1
                        dcmd.Parameters("?번어").Value = i건수
                        dcmd.Parameters("?record_no").Value = iSEQ
                        ' The item text has " - " removed. A blank result falls back to s예비 with "
                        ' - " removed.
                        s품목 = STRT(FpS.Cells(pRow, f.pos("痰댸토밴" & PSTR(i), True, True)).Text, " - ", "")
                        If s품목.Trim = "" Then
                            s품목 = STRT(s예비, " - ", "")
                        End If

                        dcmd.Parameters("?gj_date").Value = s품목
                        dcmd.Parameters("?damdang_nm").Value = drLEFT(FpS.Cells(pRow, f.pos("訟景선" & PSTR(i), True, True)).Text, 90)
                        dcmd.Parameters("?damdang_sabun").Value = FpS.Cells(pRow, f.pos("" & PSTR(i), True, True)).Text
                        sddm = STRT(FpS.Cells(pRow, f.pos("net뚤價" & PSTR(i), True, True)).Text, " - ", "")


                        ' The emptiness check reads the net column, but the value written comes
                        ' from the matching amount column. When the net text is blank, the value
                        ' is written as DBNull instead of a parsed zero. The tax amount below
                        ' follows the same pattern on its own column.
                        If sddm.Trim = "" Then
                            dcmd.Parameters("?s_amt").Value = DBNull.Value
                        Else
                            dcmd.Parameters("?s_amt").Value = drVAL(FpS.Cells(pRow, f.pos("밥뚤價" & PSTR(i), True, True)).Text, True)
                        End If
                        sSVAT = STRT(FpS.Cells(pRow, f.pos("밥亮價" & PSTR(i), True, True)).Text, " - ", "")


                        If sSVAT.Trim = "" Then
                            dcmd.Parameters("?v_amt").Value = DBNull.Value
                        Else
                            dcmd.Parameters("?v_amt").Value = drVAL(FpS.Cells(pRow, f.pos("밥亮價" & PSTR(i), True, True)).Text, True)
                        End If
                        dcmd.Parameters("?gita_amt").Value = drVAL(FpS.Cells(pRow, f.pos("밥총價" & PSTR(i), True, True)).Text, True)
                        dcmd.Parameters("?c_amt").Value = drVAL(FpS.Cells(pRow, f.pos("圈輕빈飢" & PSTR(i), True, True)).Text, True)
                        dcmd.Parameters("?j_amt").Value = drLEFT(FpS.Cells(pRow, f.pos("촉" & PSTR(i), True, True)).Text, 32)

                        Dim strSS7 = config.xTaxWay
                        If strSS7 = 1 Then
                            dcmd.CommandText = ""
                        Else
                            dcmd.Parameters("?s_code").Value = ""
                            dcmd.CommandText = ""
                        End If

                        dcmd.ExecuteNonQuery()
                    End If
                Next
            Else
                ' With slip entries, every line shares the first group's item text (or the s예비
                ' fallback). Each entry is indexed as a list: elements 2 and 3 give the name and
                ' number, 4 and 5 the amounts, where zero becomes DBNull, and 6 and 7 the
                ' remaining amounts.
                s첫품목 = STRT(FpS.Cells(pRow, f.pos("밥亮놂" & PSTR(1), True, True)).Text, " - ", "")
                If s첫품목.Trim = "" Then
                    s첫품목 = STRT(s예비, " - ", "")
                End If

                For i = 0 To al실거래전표.Count - 1
                    iSEQ = iSEQ + 1
                    dcmd.Parameters("?번어").Value = i건수
                    dcmd.Parameters("?record_no").Value = iSEQ
                    dcmd.Parameters("?gj_date").Value = s첫품목

                    dcmd.Parameters("?damdang_nm").Value = drLEFT(al실거래전표(i)(2), 90)
                    dcmd.Parameters("?damdang_sabun").Value = al실거래전표(i)(3)
                    skpl = al실거래전표(i)(4)
                    If skpl = 0 Then
                        dcmd.Parameters("?s_amt").Value = DBNull.Value
                    Else
                        dcmd.Parameters("?s_amt").Value = skpl
                    End If

                    SVAT = al실거래전표(i)(5)
                    If SVAT = 0 Then
                        dcmd.Parameters("?v_amt").Value = DBNull.Value
                    Else
                        dcmd.Parameters("?v_amt").Value = SVAT
                    End If
                    dcmd.Parameters("?gita_amt").Value = al실거래전표(i)(6)
                    dcmd.Parameters("?c_amt").Value = al실거래전표(i)(7)

                    ' The cfg숫자 "vPP전표" setting chooses the ?j_amt source. 1 takes element 8 cut
                    ' to 32 characters, 2 takes element 9 as is, and any other value writes a
                    ' fixed text.
                    Select Case cfg숫자("vPP전표", "", "")
                        Case 1
                            dcmd.Parameters("?j_amt").Value = drLEFT(al실거래전표(i)(8), 32)
                        Case 2
                            dcmd.Parameters("?j_amt").Value = al실거래전표(i)(9)
                        Case Else
                            dcmd.Parameters("?j_amt").Value = "적제"
                    End Select


                    Select Case config.xTaxWay
                        Case 1
                            dcmd.CommandText = ""
                        Case Else
                            dcmd.Parameters("?s_code").Value = ""
                            dcmd.CommandText = ""
                    End Select
                    dcmd.ExecuteNonQuery()
                Next
            End If

            ' The attachment row is written only when config.x전자계산서첨부내용 is non-empty. Form "1"
            ' wraps the text with "&nbsp" in front and " <br>" after it; other forms store the
            ' text unchanged.
            If config.x전자계산서첨부내용.Length > 0 Then
                dcmd.Parameters.Clear()
                dcmd.Parameters.Add("?번어", OleDb.OleDbType.Integer)
                dcmd.Parameters.Add("?gubun", OleDb.OleDbType.VarChar, 4)
                dcmd.Parameters.Add("?desc", OleDb.OleDbType.VarChar, 4000)

                dcmd.Parameters("?번어").Value = i건수
                dcmd.Parameters("?gubun").Value = config.x전자계산서첨부내용양식
                If config.x전자계산서첨부내용양식 = "1" Then
                    dcmd.Parameters("?desc").Value = "&nbsp" & config.x전자계산서첨부내용 & " <br>"
                Else
                    dcmd.Parameters("?desc").Value = config.x전자계산서첨부내용
                End If
                dcmd.CommandText = "insert into 樓贖vat_add(번어, gubun,yu_desc)values(?번어, ?gubun, ?desc)"

                dcmd.ExecuteNonQuery()
            End If

            ' The commit happens only after the header, every line and the attachment have
            ' succeeded. Any exception before it rolls all of them back, reports the number of
            ' slip entries and the error, closes both connections and returns False.
            drVat.Commit()
            conn2.Close()
        Catch ecc As Exception
            F에러리포트("실거래전표슮鑒" & al실거래전표.Count & "혜鞫샌눼쉔 :" & ecc.Message,
                        "  前2접 ", False)
            drVat.Rollback()
            conn2.Close()
            C.Close()
            MsgBox(ecc.Message, MsgBoxStyle.Information, "vat txt알맣")
            Return False
        End Try

        ' The slip link runs on C after the host commit. A failure here cannot undo the invoice,
        ' so it is kept in sr슬냅오류번 and reported instead of ending the method, which still returns
        ' True.
        sr슬냅오류번 = ""
        Try
            ' Only slip rows with the two listed vat_gbn values, 번어 equal to config.xTaxWay and
            ' jj_cd equal to the item number get the new invoice number.
            cmd1.CommandText = "update 樓貸_slip set 번어=" & i건수 &
               " where vat_gbn in ('瀰殊좟擁', '롸輕좟擁') and 번어=" & config.xTaxWay &
               " and jj_cd=" & mamaVATItem1
            cmd1.ExecuteNonQuery()
        Catch exx As Exception
            sr슬냅오류번 = exx.Message & "_접속_명령" & cmd1.CommandText
        End Try

        ' The log summary is s예비, then "V" and the address column, then the two amount columns,
        ' each joined by "-".
        s소야 = s예비 _
                & "V" & FpS.Cells(pRow, f.pos("밥뒈囹", True, True)).Text _
                & "-" & FpS.Cells(pRow, f.pos("net밥", True, True)).Text _
                & "-" & FpS.Cells(pRow, f.pos("총밥", True, True)).Text

        ' When the slip update failed, a messenger notice is sent and the error text goes in front
        ' of the summary in the work log. Otherwise only the summary is logged. Both logs are
        ' keyed by the invoice number and the item number.
        If sr슬냅오류번.Length > 0 Then
            F메신저처리("vat전자계산서슬냅 혜鞫샌" & sr슬냅오류번 & "_" & s소야, "직관리", "杰적제", "", "", "", False, False, False, -1, False, "", "", "")
            MainUt.F작업로그기록(C, sr슬냅오류번 & "번어 喇悧_번어허툭=" & s소야, "번어=" & i건수 & "_" & mamaVATItem1, False, "", 0, "vat쓺栗都룐昑혼셕鑒?")
        Else
            MainUt.F작업로그기록(C, s소야, "번어=" & i건수 & "_" & mamaVATItem1, False, "", 0, "vat쓺栗都룐昑혼셕鑒?")
        End If
        C.Close()

        ' paraSEQ receives the invoice number only here. The early True return for an already
        ' recorded item leaves paraSEQ as the caller passed it.
        paraSEQ = i건수
        Return True
    End Function


End Module
