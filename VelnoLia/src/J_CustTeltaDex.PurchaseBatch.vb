Imports System.Web
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic.ControlChars
Imports System.Web.UI
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Management
Imports System.Math
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Web.UI.HtmlControls
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADOX

Partial Public Class J_CustTeltaDex : Inherits System.Windows.Forms.Form
    Dim dbcmd As OleDbCommand
    Dim m_SheetNo As Integer
    Dim m_ScanTime As DateTime
    Dim m_FPUtil As fp유틸
    Dim InDataField() As String
    Dim InDataValue() As Object
    Dim ji_1, ji_2 As String
    Dim aldavel_new As Boolean
    Dim db_ok, mk_aldavel As Boolean
    Dim jno As String
    Dim joj As Integer
    Dim IOSHEET_A, IOSHEET_B As Integer
    Dim m_RowSeq As Integer
#Region "대입 - 전체 코드찾기"
    ''' <summary>
    ''' Handles one grid row of a batch. It writes up to two entries into the APP table chosen by
    ''' the receipt number, then stamps the oldest open receipt record with the batch number and a
    ''' trace string. On the last row it opens the slip. nCnt is the batch document number, and sRow
    ''' is the grid row index as text.
    ''' </summary>
    Private Sub F매입일괄행처리(ByVal sRow As String, ByVal nCnt As Integer, _
                           ByVal dbcon As OleDbConnection, ByVal db_cmd As OleDbCommand)
        Dim sql As String

        ' With no employee selected, the employee fields are reset, so Sano becomes 0 unless the
        ' fixed-employee lookup below supplies one.
        If lb사원코드1.Text = "" Then
            ji_2 = ""
            ji_1 = CStr(0)
        End If


        '셀의 값을 읽어 변수에 대입
        Dim p_code As String
        p_code = fpS.Cells(CInt(sRow), m_FPUtil.pos("p_code")).Text

        Dim i코드 As Integer
        Dim ic_code As Integer
        Dim id_code As String
        Dim dt As String

        Dim r_code As String
        Dim dr As DataRow

        id_code = fpS.Cells(CInt(sRow), m_FPUtil.pos("TRNO")).Text
        Dim qty As Integer
        Dim gbNo As String
        qty = CInt(util.drVAL(fpS.Cells(CInt(sRow), m_FPUtil.pos("p_qty")).Text))
        ' gbNo is the slice of the receipt number that serves as p_dat, as the first part of pbjno
        ' and as the slip key.
        gbNo = util.SUBS(fpS.Cells(CInt(sRow), m_FPUtil.pos("입고번호")).Text, 3, 8)
        ic_code = CInt(util.drVAL(lb거래처코드.Text))
        i코드 = CInt(util.drVAL(lb품목코드.Text))


        ' The target table is named from the first two characters of gbNo, so a gbNo beginning
        ' "07" writes into APP07.
        dt = "APP" + util.drLEFT(gbNo, 2)


        ' OLE DB binds the ? markers by position, not by name, so the order of these Add calls
        ' must match the column list in acSQL exactly.
        db_cmd = dbcon.CreateCommand
        db_cmd.Parameters.Clear()
        db_cmd.Parameters.Add("p_code", OleDbType.Integer)
        db_cmd.Parameters.Add("appno", OleDbType.Integer)
        db_cmd.Parameters.Add("p_dat", OleDbType.VarWChar, 8)
        db_cmd.Parameters.Add("d_code", OleDbType.Integer)
        db_cmd.Parameters.Add("c_code", OleDbType.Integer)
        db_cmd.Parameters.Add("toscode", OleDbType.Integer)
        db_cmd.Parameters.Add("busin", OleDbType.VarWChar, 255)
        db_cmd.Parameters.Add("acct", OleDbType.Decimal)
        db_cmd.Parameters.Add("price1", OleDbType.Decimal)
        db_cmd.Parameters.Add("qty", OleDbType.Decimal)
        db_cmd.Parameters.Add("p_tot", OleDbType.Decimal)
        db_cmd.Parameters.Add("IOJP", OleDbType.Integer)
        db_cmd.Parameters.Add("itname", OleDbType.Integer)
        db_cmd.Parameters.Add("cust_loss", OleDbType.Decimal)
        db_cmd.Parameters.Add("Sano", OleDbType.Integer)
        db_cmd.Parameters.Add("memo", OleDbType.VarWChar, 255)
        db_cmd.Parameters.Add("gbNo", OleDbType.VarWChar, 255)

        Dim acSQL As String
        acSQL = "insert into " + dt + "(p_code, appno, p_dat, d_code, c_code, toscode, busin, acct, price1, qty, p_tot, IOJP, itname, cust_loss, Sano, memo, gbNo) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        db_cmd.CommandText = acSQL
        db_cmd.Parameters("appno").Value = nCnt
        db_cmd.Parameters("p_code").Value = m_RowSeq
        db_cmd.Parameters("p_dat").Value = gbNo
        db_cmd.Parameters("toscode").Value = i코드
        db_cmd.Parameters("c_code").Value = ic_code
        db_cmd.Parameters("d_code").Value = 3
        ' With several rows ticked, busin carries a suffix. For example, TRNO "T5" with IOSHEET_B
        ' = 2 (three rows ticked) gives "T5@2012".
        If IOSHEET_B = 0 Then
            db_cmd.Parameters("busin").Value = id_code
        Else
            db_cmd.Parameters("busin").Value = id_code & "@" & IOSHEET_B.ToString & "012"
        End If

        Dim i사원 As Integer
        i사원 = CInt(ji_1)
        ' In fixed-employee mode, TIOSHEET looks up the employee tied to this customer. If that
        ' lookup fails, the value from ji_1 is kept.
        If config.cfgFJUNINP17 = 2 Then
            Dim frm사원 As TIOSHEET
            frm사원 = New TIOSHEET
            frm사원.mCust = ic_code
            If frm사원.F사원고정처리(dbcon) Then
                i사원 = frm사원.mSa
            End If
            frm사원.Dispose()
        End If

        ' The amount joj is treated as VAT-inclusive and split at 10%. For example, joj = 11000
        ' gives a supply amount of 10000 and VAT of 1000. Both price1 and acct receive the supply
        ' amount, and qty is fixed at 1.
        Dim qty1, price1, sPrice1, sPrice2 As Decimal
        qty1 = 1
        sPrice1 = joj / 1.1
        price1 = sPrice1
        sPrice2 = price1 * 0.1

        db_cmd.Parameters("price1").Value = sPrice1 '공급가액

        db_cmd.Parameters("qty").Value = qty1 '수량
        db_cmd.Parameters("acct").Value = price1 '단가
        db_cmd.Parameters("p_tot").Value = sPrice2 '부가세

        db_cmd.Parameters("Sano").Value = i사원
        db_cmd.Parameters("cust_loss").Value = 0
        db_cmd.Parameters("itname").Value = 0
        db_cmd.Parameters("IOJP").Value = 0

        ' memo receives the encoded form of a new IL91_BIGO2 that carries the current
        ' util.TimeStamp.
        Dim exm_name88 As IL91_BIGO2
        exm_name88 = New IL91_BIGO2
        exm_name88 = New IL91_BIGO2
        exm_name88.Decoding("")
        exm_name88.TimeStamp = util.TimeStamp()
        db_cmd.Parameters("memo").Value = exm_name88.Encoding
        db_cmd.Parameters("gbNo").Value = ""


        ' This first insert runs only for the first ticked row, and only when an item is chosen.
        ' The flag is cleared even when the insert is skipped, so later rows never repeat it.
        If aldavel_new Then
            If i코드 > 0 Then
                db_cmd.ExecuteNonQuery()
            End If

            aldavel_new = False
        End If

        '현금잔액
        db_cmd.Parameters("cust_loss").Value = 0
        '거래액
        db_cmd.Parameters("busin").Value = config.xKIND.대입
        db_cmd.Parameters("qty").Value = 16 '대입상태
        db_cmd.Parameters("price1").Value = 12 '질건EZ
        db_cmd.Parameters("Sano").Value = m_SheetNo '시트번호
        db_cmd.Parameters("acct").Value = qty
        db_cmd.Parameters("p_tot").Value = 0
        db_cmd.Parameters("memo").Value = id_code
        db_cmd.ExecuteNonQuery()


        ' This selects the still-open records, those whose p_qty exceeds ack_check, whose p_dat
        ' matches the row's p_code cell. The lowest appno comes first.
        sql = "select M.* from " + dt + " as M where p_dat = ? and M.p_qty > M.ack_check ORDER BY appno ASC"

        Dim ds_ack1 As OleDbDataAdapter
        ds_ack1 = New OleDbDataAdapter(sql, dbcon)
        ds_ack1.SelectCommand.Parameters.AddWithValue("p_dat", p_code)
        ' The command builder supplies the UPDATE command that ds_ack1.Update uses below.
        Dim ds_ack1_cmdBd As OleDbCommandBuilder = New OleDbCommandBuilder(ds_ack1)
        Dim dt_ack1 As New DataTable
        ds_ack1.Fill(dt_ack1)

        Dim ack_no1 As String

        ack_no1 = InDataField(1)

        Dim itname_it As String

        itname_it = CStr(InDataValue(1))

        '품명이 공란일시 공란으로 writing
        If i코드 = 0 Then
            itname_it = ""
        End If

        Dim frm As TIOSHEET
        ' Only the first open record is stamped. If none matches, the grid's 전송 cell is left
        ' unchanged.
        If dt_ack1.Rows.Count > 0 Then
                dr = dt_ack1.Rows(0)
                dr("appno") = nCnt
                ' pbjno layout: gbNo, "-@", the virtual-clock date, "/", time, "□", input field,
                ' "■", item, "□", quantity, "▦", user ID, "☆", ji_2.
                dr("pbjno") = gbNo _
                                    + "-@" _
                                    + util.DTOC(config.x가상시계) _
                                    + "/" + Format(config.x가상시계, "HH:mm:ss") _
                                    + "□" + ack_no1 _
                                    + "■" + itname_it _
                                    + "□" + CStr(qty) _
                                    + "▦" + config.xID _
                                    + "☆" + ji_2
                ds_ack1.Update(dt_ack1)

                ' Writing the document number into 전송 makes the click handler refuse this row on
                ' any later run.
                fpS.Cells(CInt(sRow), m_FPUtil.pos("전송")).Text = CStr(nCnt)
                fpS.Cells(CInt(sRow), m_FPUtil.pos("전송")).ForeColor = System.Drawing.SystemColors.ControlText

                r_code = CStr(dr("pbjno"))
                F행채우기(fpS, CInt(sRow), r_code)

            dr = Nothing
        End If

        F가수금그리드채우기(dbcon)

        ' mk_aldavel is set only for the last ticked row, so the slip dialog opens once per batch and
        ' is then cleared.
        If mk_aldavel Then
            frm = New TIOSHEET(gbNo, nCnt)
            frm.ShowDialog()
            frm.Dispose()
            mk_aldavel = False
        End If
    End Sub
#End Region

#Region "매입일괄"
    ''' <summary>
    ''' This runs in two passes over the grid. The first pass checks every ticked row and counts
    ''' them. The second pass fetches one new document number and hands each ticked row, in grid
    ''' order, to F매입일괄행처리 with that number and the shared connection and command. Afterwards all ticks
    ''' are cleared and F입력란초기화 runs.
    ''' </summary>
    Private Sub btn매입일괄_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn매입일괄.Click
        Dim selCnt As Integer
        Dim firstNo As Integer
        Dim curNo As Integer
        Dim dbcon As OleDbConnection
        Dim found As Boolean
        Dim noItemOk As Boolean
        Dim ipgoNo As String
        Dim newNo As Integer

        ' The per-batch flags and counters are reset, because each click starts a fresh batch.
        m_ScanTime = Now
        aldavel_new = False
        db_ok = False
        mk_aldavel = False
        IOSHEET_A = 0
        IOSHEET_B = 0
        jno = ""
        m_RowSeq = 0
        If fpS.RowCount = 0 Then
            Exit Sub
        End If

        ' Every failed check leaves the whole handler before the connection opens, so a single bad
        ' row means nothing is written.
        For k As Integer = 0 To fpS.RowCount - 1
            If fpS.Cells(k, m_FPUtil.pos("")).Value = True Then
                ipgoNo = util.SUBS(fpS.Cells(k, m_FPUtil.pos("입고번호")).Text, 3, 8)
                ' The amount is added before the checks run, so a row that fails a check has
                ' already been counted.
                IOSHEET_A = CInt(IOSHEET_A + util.drVAL(fpS.Cells(k, m_FPUtil.pos("금액")).Text))
                ' jno is empty for the first ticked row, so that row only sets it. If the rows
                ' carry slices X, X, Y, the handler stops at the third.
                If jno <> ipgoNo And jno <> "" Then
                    MsgBox("입고번호가 다른 자료는 함께 처리할 수 없습니다.")
                    Exit Sub
                End If
                If util.drVAL(fpS.Cells(k, m_FPUtil.pos("완료")).Text) = 1 Then
                    MsgBox("이미 처리된 자료입니다.")
                    Exit Sub
                End If
                If m_SheetNo = 0 Then
                    MsgBox("시트번호가 없습니다.")
                    Exit Sub
                End If
                If util.drVAL(fpS.Cells(k, m_FPUtil.pos("p_qty")).Text) = 0 Then
                    MsgBox("수량이 없습니다.")
                    Exit Sub
                End If
                If util.drVAL(fpS.Cells(k, m_FPUtil.pos("전송")).Text) > 0 Then
                    MsgBox("이미 전송된 자료입니다. 번호 : " + fpS.Cells(k, m_FPUtil.pos("전송")).Text)
                    Exit Sub
                End If
                If util.drVAL(lb거래처코드.Text) = 0 Then
                    MsgBox("거래처를 선택하세요.")
                    Exit Sub
                End If
                If InDataField(1) = "" Then
                    MsgBox("입력 항목이 없습니다.")
                    Exit Sub
                End If
                ' The missing-item question is asked at most once per click. After a Yes, noItemOk
                ' suppresses it for the remaining rows.
                If util.drVAL(lb품목코드.Text) = 0 And Not noItemOk Then
                    If MsgBox("품목이 선택되지 않았습니다. 계속하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    noItemOk = True
                End If
                found = True
                selCnt = selCnt + 1
                IOSHEET_B = IOSHEET_B + 1
                jno = ipgoNo
            End If
        Next

        If Not found Then
            MsgBox("선택된 자료가 없습니다.")
            Exit Sub
        End If

        ' One connection and one command serve every row of the batch.
        dbcon = New OleDbConnection(config.ConnStr)
        dbcon.Open()
        Try
        dbcmd = dbcon.CreateCommand
        firstNo = 1
        ' After this step IOSHEET_B is one less than the number of ticked rows. For example, 3
        ' ticked rows give 2, and a single row gives 0, which leaves busin without a suffix.
        IOSHEET_B = IOSHEET_B - 1

        For l As Integer = 0 To fpS.RowCount - 1
            If fpS.Cells(l, m_FPUtil.pos("")).Value = True Then
                curNo = curNo + 1
                ' curNo counts only ticked rows. It marks the first one with aldavel_new and the last
                ' one, where curNo equals selCnt, with mk_aldavel.
                If firstNo = curNo Then
                    aldavel_new = True
                End If
                If selCnt = curNo Then
                    mk_aldavel = True
                End If
                ipgoNo = util.SUBS(fpS.Cells(l, m_FPUtil.pos("입고번호")).Text, 3, 8)
                ' The document number is fetched only once, from the first ticked row's receipt
                ' slice. The first pass has already made that slice the same for every ticked row.
                If Not db_ok Then
                    newNo = J_config.J_F신규번호(dbcon, ipgoNo, dbcmd)
                    db_ok = True
                End If
                ' m_RowSeq gives each ticked row its 1-based position within the batch.
                m_RowSeq = m_RowSeq + 1
                F매입일괄행처리(CStr(l), newNo, dbcon, dbcmd)
            End If
        Next

        Finally
            dbcon.Close()
        End Try

        ' The ticks are cleared only after the whole batch has run, so the next click starts from
        ' an empty selection.
        For m As Integer = 0 To fpS.RowCount - 1
            fpS.Cells(m, m_FPUtil.pos("")).Value = False
        Next

        F입력란초기화()
    End Sub
#End Region


End Class
