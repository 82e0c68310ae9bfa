Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Net
Imports VelnoLia.ILUTIL
Imports System.Web
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
Imports System.Net.Sockets

Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the active ledger grid row for the edit kind passed in a, logs a copy of the
    ''' stored 잔액원장 row as an audit entry, updates the matching 거래원장 record and then rebuilds the
    ''' grid's derived rows. Control runs in this order: guard checks on is셀수정됨 and the row key, an
    ''' optional confirm, cell reads by column title through pos, per-kind recalculation of display
    ''' cells, inventory helpers UpdateItemAmount and UpdateActAmount when an item is present, the audit insert, the update,
    ''' daily settlement and MISUCHECK, and finally balance, total-row and lock refresh. State is
    ''' shared with the rest of the form through fpS, is셀수정됨, str수정전값 and n필드수, and the active cell must be
    ''' on the edited row when this is called.
    ''' </summary>
    Private Function F원장행수정(ByVal a As String) As Boolean

        Dim 거래처코드, 거래처번호, buncd, 구분, itemcode, i As Integer
        Dim potnbr, jakc, 거래처명, rev, zLine, zReadTwo As String
        Dim 일계월계, 일계월계1, readabc, 거래처년도, 프로그램ID, 전산번호 As Integer
        Dim qty, 단가, 금액, pan, 합계, 잔액, ap수금내역 As Decimal, 영업소 As Decimal
        Dim 전잔액, 수정차변, 수정대변, 거래처잔액 As Decimal
        Dim rr As OleDbDataReader, 적요 As String = ""
        ' The row and column are captured before any rows are removed below, so that the cursor
        ' can be put back on them at the end.
        Dim cr As Integer = fpS.ActiveRowIndex
        Dim cc As Integer = fpS.ActiveColumnIndex
        Dim curText As String = fpS.Cells(cr, cc).Text
        거래처코드 = fpS.Cells(cr, pos("거래처번호", True)).Value
        ' Nothing happens unless is셀수정됨 is set and the row has a non-zero key in the 거래처번호 column;
        ' this key identifies the stored record for the rest of the method.
        If is셀수정됨 = False Or 거래처코드 = 0 Then Return False
        ' When the cell text differs from str수정전값 and the config value is 1, the user must confirm.
        ' Answering No puts str수정전값 back into the cell and clears is셀수정됨, so nothing is saved.
        If str수정전값 <> curText Then
            If util.cfg숫자("등표분류변경후저장여부", "등표", "") = 1 Then
                If MsgBox("분류를 변경한후 바로 저장하여야 합니다." & vbCrLf & "변경되었습니다. 저장하시겠습니까?", vbYesNo, "같은년월의 거래처가 존재합니다.") = MsgBoxResult.No Then
                    is셀수정됨 = False : fpS.Cells(cr, cc).Value = str수정전값
                    Return False
                End If
            End If
        End If
        ' Values are read by column title through pos, and the variable names don't match the
        ' titles: buncd comes from 거래처코드, 거래처번호 from 계정코드, and qty from 규격. Go by the title passed
        ' to pos when changing these lines.
        potnbr = fpS.Cells(cr, pos("발주번호", True)).Text
        buncd = fpS.Cells(cr, pos("거래처코드", True)).Value
        거래처번호 = fpS.Cells(cr, pos("계정코드", True)).Value
        구분 = fpS.Cells(cr, pos("입출고구분", True)).Value
        itemcode = fpS.Cells(cr, pos("품목", True)).Value
        ' Numbers are parsed with drVAL from the displayed, formatted text. The 부가세 text first
        ' passes through STRT with "F".
        qty = VelnoLia.util.drVAL(fpS.Cells(cr, pos("규격", True)).Text, True)
        단가 = VelnoLia.util.drVAL(fpS.Cells(cr, pos("단가", True)).Text, True)
        금액 = VelnoLia.util.drVAL(fpS.Cells(cr, pos("금액", True)).Text, True)
        pan = VelnoLia.util.drVAL(util.STRT(fpS.Cells(cr, pos("부가세", True)).Text, "F", ""), True)

        ' An empty remark becomes "없음", so the 비고 written by the update is never empty.
        jakc = fpS.Cells(cr, pos("비고", True)).Text : If jakc = "" Then jakc = "없음"
        ' Because And binds tighter than Or, this reads: 구분 7 or 8; or 11/31 when n거래처원장거래처 equals
        ' 거래처번호; or 12/28 when it differs. Example: 구분 12, a different account, 금액 10,000 and pan
        ' 1,000 give 합계 11,000; with the same account 합계 stays 10,000.
        If 구분 = 7 Or 구분 = 8 Or (구분 = 11 Or 구분 = 31) And n거래처원장거래처 = 거래처번호 Or (구분 = 12 Or 구분 = 28) And Not (n거래처원장거래처 = 거래처번호) Then
            합계 = 금액 + pan
        Else
            합계 = 금액
        End If
        ' Only these edit kinds rewrite the display cells. "미정" and any other value leave the row
        ' as it was typed.
        Select Case a
            Case "일정形매입", "일정形매출" '수금반제
                ' The tax flags for the partner and the item are read from the database here, and
                ' the cells below are written from qty, 단가, 금액 and pan after this call.
                ILUTIL.make금액부가세(구분, itemcode, qty, 단가, 금액, pan, CInt(DBUtil.GuraeRead("과세", 거래처번호, False, False)), CInt(ItemUT.ItemRead("과세", itemcode, False, False)), False, False, True, 0, False)
                ' The writes cross columns as coded: qty goes into 단가2, 단가 into 수량 and net 금액 into
                ' 부가세합.
                fpS.Cells(cr, pos("단가2", True)).Text = VelnoLia.util.TRA(qty, config.xxPICEA, "UP", -1, -1)
                fpS.Cells(cr, pos("수량", True)).Text = VelnoLia.util.TRA(단가, config.xxPICPR, "UP", -1, -1)
                fpS.Cells(cr, pos("부가세합", True)).Text = VelnoLia.util.TRA(금액, config.xxPICPR, "UP", -1, -1)
                ' The 금액 cell shows the gross amount, 금액 plus pan, in the xxPICPR format.
                fpS.Cells(cr, pos("금액", True)).Text = VelnoLia.util.TRA(금액 + pan, config.xxPICPR, "UP", -1, -1)
                ' The receivable cells are refreshed only when the row already shows 미수누계 or 선수잔액,
                ' so rows without these cells stay blank.
                fpS.Cells(cr, pos("부가세", True)).Text = VelnoLia.util.TRG(pan,
                 config.xxPICGUM, "UP") : If fpS.Cells(cr, pos("미수누계", True)).Text <> "" OrElse
                                fpS.Cells(cr, pos("선수잔액", True)).Text <> "" Then
                    fpS.Cells(cr, pos("미수액", True)).Text = VelnoLia.util.TRG(MainUt.PANVAT(금액, pan),
                                config.xxPICGUM, "UP") : fpS.Cells(cr, pos("미수누계", True)).Text = VelnoLia.util.TRG(금액 + pan, config.xxPICGUM, "UP")
                End If
                ' The same rule applies to the payable side: 미지급액 and 미지급누계 are rewritten only
                ' when 미지급누계 or 선급잔액 already has text.
                If fpS.Cells(cr, pos("미지급누계", True)).Text <> "" OrElse
                                fpS.Cells(cr, pos("선급잔액", True)).Text <> "" Then
                    fpS.Cells(cr, pos("미지급액", True)).Text = VelnoLia.util.TRG(MainUt.PANVAT(금액, pan),
                                config.xxPICGUM, "UP") : fpS.Cells(cr, pos("미지급누계", True)).Text = VelnoLia.util.TRG(금액 + pan, config.xxPICGUM, "UP")
                End If

            ' Both advance kinds write the same cells: gross 합계 goes into the running and balance
            ' cells, and the net 금액 goes into 선입금.
            Case "선금형매입", "선금형매출"   '발주前입력89
                fpS.Cells(cr, pos("미지급누계", True)).Text = VelnoLia.util.TRG(합계, config.xxPICGUM, "UP")
                fpS.Cells(cr, pos("선급잔액", True)).Text = VelnoLia.util.TRG(합계, config.xxPICGUM, "UP")
                fpS.Cells(cr, pos("선입금", True)).Text = VelnoLia.util.TRA(금액, config.xxPICPR, "UP", -1, -1)
                fpS.Cells(cr, pos("선입금잔액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
            Case "본발주형매입", "본발주형매출"  '발주議定書90
                fpS.Cells(cr, pos("미지급누계", True)).Text = VelnoLia.util.TRG(합계, config.xxPICGUM, "UP")
                fpS.Cells(cr, pos("선급잔액", True)).Text = VelnoLia.util.TRG(합계, config.xxPICGUM, "UP")
                fpS.Cells(cr, pos("선입금", True)).Text = VelnoLia.util.TRA(금액, config.xxPICPR, "UP", -1, -1)
                fpS.Cells(cr, pos("선입금잔액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
            ' 미지급누계 gets the net amount and 미지급액 the gross 합계. The advance and receipt cells are
            ' then filled with 합계 only where the row already has text on that side.
            Case "입고형매입"   '입고出荷
                fpS.Cells(cr, pos("미지급누계", True)).Text = VelnoLia.util.TRG(금액, config.xxPICGUM, "UP")
                fpS.Cells(cr, pos("미지급액", True)).Text = VelnoLia.util.TRG(합계, config.xxPICGUM, "UP")
                If fpS.Cells(cr, pos("선급잔액", True)).Text <> "" OrElse
                                fpS.Cells(cr, pos("미지급누계", True)).Text <> "" Then
                    fpS.Cells(cr, pos("선입금", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                    fpS.Cells(cr, pos("선입금잔액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                End If
                If fpS.Cells(cr, pos("선수잔액", True)).Text <> "" OrElse
                                fpS.Cells(cr, pos("미수누계", True)).Text <> "" Then
                    fpS.Cells(cr, pos("입금액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                    fpS.Cells(cr, pos("입금잔액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                End If
            Case "지급형매입"
                ' With an item on the row, the amounts are recalculated from the tax flags.
                ' Without one, only the display is rewritten from the values that were typed.
                If itemcode > 0 Then
                    ILUTIL.make금액부가세(구분, itemcode, qty, 단가, 금액, pan, CInt(DBUtil.GuraeRead("과세", 거래처번호, False, False)), CInt(ItemUT.ItemRead("과세", itemcode, False, False)), False, False, True, 0, False)
                    fpS.Cells(cr, pos("부가세", True)).Text = VelnoLia.util.TRG(pan, config.xxPICGUM, "UP")
                    fpS.Cells(cr, pos("금액", True)).Text = VelnoLia.util.TRA(금액 + pan, config.xxPICPR, "UP", -1, -1)
                Else
                    If 구분 = 11 Or 구분 = 12 Then
                        ' For 구분 11 and 12, a zero VAT shows 13 spaces rather than a number, and a
                        ' non-zero VAT uses a fixed pattern instead of config.xxPICGUM.
                        fpS.Cells(cr, pos("부가세", True)).Text = VelnoLia.util.StrIF(pan <> 0, VelnoLia.util.TRA(pan, "###,###,###,##0", "UP", -1, -1), VelnoLia.util.SPACE(13))
                    Else
                        fpS.Cells(cr, pos("부가세", True)).Text = VelnoLia.util.TRG(pan, config.xxPICGUM, "UP")
                    End If
                    fpS.Cells(cr, pos("미지급누계", True)).Text = VelnoLia.util.TRG(금액, config.xxPICGUM, "UP")
                    fpS.Cells(cr, pos("미지급액", True)).Text = VelnoLia.util.TRG(합계, config.xxPICGUM, "UP")
                    If fpS.Cells(cr, pos("선급잔액", True)).Text <> "" OrElse
                                    fpS.Cells(cr, pos("미지급누계", True)).Text <> "" Then
                        fpS.Cells(cr, pos("선입금", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                        fpS.Cells(cr, pos("선입금잔액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                    End If
                    If fpS.Cells(cr, pos("선수잔액", True)).Text <> "" OrElse
                                    fpS.Cells(cr, pos("미수누계", True)).Text <> "" Then
                        fpS.Cells(cr, pos("입금액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                        fpS.Cells(cr, pos("입금잔액", True)).Text = VelnoLia.util.TRA(합계, config.xxPICPR, "UP", -1, -1)
                    End If
                End If
            Case "미정"
        End Select
        ' One connection serves the helper calls, the audit insert, the update and F일결산표시. It is
        ' closed only after all of them.
        Dim fcn As New OleDbConnection(config.ConnStr) : fcn.Open()
        Try
        Dim upcmd As OleDbCommand = fcn.CreateCommand()
        If itemcode > 0 Then
            ' 잔액 is the SUM of 거래처잔액 for this row key within the 년월 given by the first two
            ' characters of potnbr. It is passed to the ITIS helper calls below.
            readabc = CInt(ItemUT.ItemRead("호칭", itemcode, False, False)) : upcmd.CommandText = "SELECT SUM(거래처잔액) FROM 잔액원장 WHERE 년월 = ? AND 거래처코드 = " + CStr(거래처코드)
            upcmd.Parameters.AddWithValue("@년월", VelnoLia.util.drLEFT(potnbr, 2))
            잔액 = VelnoLia.util.NullToNum(upcmd.ExecuteScalar()) : rev = ""
            ' ASCAN gives the index of 구분 in the list, or -1, so this runs only for the listed
            ' codes and only when svFS_BALJU is at least 1.
            If config.svFS_BALJU >= 1 And VelnoLia.util.ASCAN(New Integer() {1, 2, 3, 4, 13, 16, 17, 18, 20, 21, 22, 23}, 구분) > -1 Then
                ' ExecuteScalar takes the first 재고번호 among the inbound rows whose 일자 begins with
                ' YEAR4(potnbr) and whose 구분, vendor and 품목 match.
                upcmd.CommandText = "SELECT e.재고번호 FROM 품목테이블 C Left JOin 입고테이블 D ON D.품목 = C.코드 Left Join 유통이력 e ON e.입고code = d.code WHERE D.일자 Like ? AND D.구분 = " + CStr(구분) + " AND D.벤더 = " + CStr(buncd) + " AND D.품목 = " + CStr(itemcode)
                upcmd.Parameters.Clear() : upcmd.Parameters.AddWithValue("@일자", util.YEAR4(potnbr) + "%")
                rev = VelnoLia.util.NullToStr(upcmd.ExecuteScalar())
                ' UpdateItemAmount runs twice when a 재고번호 is found: "ITIS" carries 잔액 and "ITOS" carries qty.
                If rev <> "" Then UpdateItemAmount(fcn, "ITIS", rev, 거래처번호, 구분, itemcode, 잔액) : UpdateItemAmount(fcn, "ITOS", rev, 거래처번호, 구분, itemcode, qty)
            End If
            ' UpdateActAmount gets the same ITIS/ITOS pair unless the item's 호칭 value is 99 or 구분 is 13, 14 or
            ' 21.
            If readabc <> 99 Then
                If VelnoLia.util.ASCAN(New Integer() {13, 14, 21}, 구분) = -1 Then
                    UpdateActAmount(fcn, "ITIS", 구분, itemcode, 잔액) : UpdateActAmount(fcn, "ITOS", 구분, itemcode, qty)
                End If
            End If
        End If
        ' Reads the stored row whose 전산번호 is the grid key within the same 년월. Its values are
        ' copied into the audit insert.
        upcmd.CommandText = "SELECT a.년도 as v년도, a.년월, a.회계년월, a.일자, b.요일, a.날자, a.수주번호, a.거래처코드, " +
         "a.거래처번호, a.계정코드, a.전월잔액, a.수정차변, a.수정대변, a.거래처잔액, a.거래처명, a.회계구분분류, a.입출고구분, a.비고, " +
         "a.전산번호, a.프로그램ID FROM (잔액원장 AS a LEFT JOIN 요일 AS b ON a.요일번호 = b.요일번호)" +
         " WHERE 년월 = ? AND a.전산번호 = " + CStr(거래처코드)
        upcmd.Parameters.Clear() : upcmd.Parameters.AddWithValue("@년월", VelnoLia.util.drLEFT(potnbr, 2))
        ' Only the first row is read, if there is one; null fields are taken as 0 or empty.
        rr = upcmd.ExecuteReader
        If rr.Read() Then
            전잔액 = VelnoLia.util.NullToNum(rr("전월잔액")) : 수정차변 = VelnoLia.util.NullToNum(rr("수정차변")) : 수정대변 = VelnoLia.util.NullToNum(rr("수정대변"))
            거래처잔액 = VelnoLia.util.NullToNum(rr("거래처잔액")) : 거래처명 = VelnoLia.util.NullToStr(rr("거래처명")) : 거래처년도 = VelnoLia.util.NullToNum(rr("v년도"))
            프로그램ID = VelnoLia.util.NullToNum(rr("프로그램ID")) : 전산번호 = VelnoLia.util.NullToNum(rr("전산번호"))
        End If
        ' A fresh command gives the insert an empty parameter collection, free of the 년월 parameter
        ' used above.
        rr.Close() : upcmd = fcn.CreateCommand

        ' OleDb binds ? markers by position, not by name, so the order of these Add calls must
        ' match the column list in the INSERT.
        upcmd.Parameters.Add("@수정날자", OleDb.OleDbType.VarWChar, 255)
        upcmd.Parameters.Add("@거래처코드", OleDb.OleDbType.Integer)
        upcmd.Parameters.Add("@거래처년도", OleDb.OleDbType.Integer)
        upcmd.Parameters.Add("@회계년월", OleDb.OleDbType.VarWChar, 8)
        upcmd.Parameters.Add("@년도", OleDb.OleDbType.Integer)
        upcmd.Parameters.Add("@수주번호", OleDb.OleDbType.Integer)
        upcmd.Parameters.Add("@계정코드", OleDb.OleDbType.Integer)
        upcmd.Parameters.Add("@거래처명", OleDb.OleDbType.VarWChar, 255)
        upcmd.Parameters.Add("@수정차변", OleDb.OleDbType.Decimal)
        upcmd.Parameters.Add("@전월잔액", OleDb.OleDbType.Decimal)
        upcmd.Parameters.Add("@수정대변", OleDb.OleDbType.Decimal)
        upcmd.Parameters.Add("@거래처잔액", OleDb.OleDbType.Decimal)
        upcmd.Parameters.Add("@전산번호", OleDb.OleDbType.Integer)
        upcmd.Parameters.Add("@프로그램ID", OleDb.OleDbType.Integer) : upcmd.Parameters.Add("@영업소", OleDb.OleDbType.Decimal)
        upcmd.Parameters.Add("@비고", OleDb.OleDbType.VarWChar, 255) : upcmd.Parameters.Add("@수정번호", OleDb.OleDbType.Integer)
        upcmd.CommandText = "INSERT INTO 잔액원장 (수정날자, 거래처코드, 거래처년도, 회계년월, 년도, 수주번호, 계정코드, 거래처명, " +
           "수정차변, 전월잔액, 수정대변, 거래처잔액, 전산번호, 프로그램ID, 영업소, 비고, 수정번호) VALUES " +
          "(?, ?, ?, ?, ?, ?, ?, ?, " +
          "?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Dim prm As OleDbParameter = upcmd.Parameters("@수정날자")
        ' The edit stamp joins the date, weekday and time of config.x가상시계 with config.xID and the
        ' machine's host name.
        prm.Value = util.DTOC(config.x가상시계, False, 0) + " " + util.YOIL(config.x가상시계, False) + " " + Format(config.x가상시계, "HH:mm:ss") + " " + config.xID + " " + System.Net.Dns.GetHostName()
        ' The columns are filled as written here: 년도 gets itemcode, 수주번호 gets 거래처번호 and 계정코드 gets
        ' 구분. Keep this mapping when reading the audit rows back.
        upcmd.Parameters("@거래처코드").Value = buncd : upcmd.Parameters("@거래처년도").Value = 거래처년도
        upcmd.Parameters("@회계년월").Value = potnbr : upcmd.Parameters("@년도").Value = itemcode
        upcmd.Parameters("@수주번호").Value = 거래처번호 : upcmd.Parameters("@계정코드").Value = 구분
        ' An empty 거래처명 is stored as "00".
        upcmd.Parameters("@거래처명").Value = VelnoLia.util.StrIF(거래처명 = "", "00", 거래처명)
        upcmd.Parameters("@수정차변").Value = 수정차변 : upcmd.Parameters("@전월잔액").Value = 전잔액
        upcmd.Parameters("@수정대변").Value = 수정대변 : upcmd.Parameters("@거래처잔액").Value = 거래처잔액
        upcmd.Parameters("@전산번호").Value = 전산번호 : upcmd.Parameters("@프로그램ID").Value = 프로그램ID
        upcmd.Parameters("@영업소").Value = 영업소 : upcmd.Parameters("@비고").Value = "수정"
        ' 수정번호 holds the grid row key, which links the audit entry to the 거래원장 record changed
        ' below.
        upcmd.Parameters("@수정번호").Value = 거래처코드
        ' The audit row is written only when svILHIS is 0. A failure is shown in a message box,
        ' and the update still goes ahead.
        Try : If config.svILHIS = 0 Then upcmd.ExecuteNonQuery()
        Catch ee As Exception
            MsgBox(ee.Message + vbCrLf + "잔액로그에 문제가 생겼습니다." + vbCrLf + 적요, MsgBoxStyle.Information, "업데이트오류") : End Try

        ' For these 구분 codes the remark is replaced by 거래처명, or by "없음" when the name is empty.
        If VelnoLia.util.ASCAN(New Integer() {19, 20,
         22, 23, 26}, 구분) > -1 Then _
         jakc = VelnoLia.util.StrIF(거래처명 = "", "없음", 거래처명)
        upcmd = fcn.CreateCommand
        ' "입고" and "입금" also write 수량 and 단가. All other kinds change only 금액, 부가세, 년월 and 비고.
        Select Case a
            Case "입고", "입금"
                Dim str As String = "UPDATE 거래원장 SET 년월 = ?," + _
                    " 수량 = " + CStr(qty) + "," + _
                    " 단가 = " + CStr(단가) + "," + _
                    " 금액 = " + CStr(금액) + "," + _
                    " 부가세 = " + CStr(pan) + "," + _
                    " 비고 = ? " + _
                    " WHERE 전산번호 =  " + CStr(거래처코드)
                upcmd.CommandText = str
            Case Else
                upcmd.CommandText = "UPDATE 거래원장 SET 년월 = ?," + _
                   " 금액 = " + CStr(금액) + "," + _
                   " 부가세 = " + CStr(pan) + "," + _
                   " 비고 = ? " + _
                   " WHERE 전산번호=" + CStr(거래처코드)
        End Select
        ' These two parameters are added in the same order as the two ? markers, 년월 first and then
        ' 비고.
        upcmd.Parameters.AddWithValue("@년월", VelnoLia.util.drLEFT(potnbr, 2))
        upcmd.Parameters.AddWithValue("@비고", jakc)
        ' An update failure is shown and not rethrown, so the grid refresh below runs either way.
        Try : upcmd.ExecuteNonQuery()
        Catch ee As Exception
            MsgBox(ee.Message + vbCrLf + "거래원장에 문제가 생겼습니다." + vbCrLf + 적요, MsgBoxStyle.Information, "업데이트오류") : End Try
        ' The daily settlement display is called while the shared connection is still open, just
        ' before it is closed.
        ILUTIL.F일결산표시(fcn, potnbr, False)
        Finally
        If rr IsNot Nothing Then rr.Close()
        fcn.Close() : fcn.Dispose()
        End Try
        MainUt.MISUCHECK("", potnbr, Nothing)
        ' The loop runs backwards so that RemoveRows doesn't shift rows not yet visited. It drops
        ' rows where util.SUBS of column 0 at position 2 gives "탄" or "".
        For i = fpS.RowCount - 1 To 0 Step -1
            zReadTwo = util.SUBS(fpS.Cells(i, 0).Text, 2, 1)
            If zReadTwo = "탄" Or zReadTwo = "" Then fpS.RemoveRows(i, 1)
        Next
        ' When this setting is 0, the first 20 characters of the last row are kept in zLine and
        ' the row is removed. It is rebuilt with the new total further down.
        zLine = "" : 일계월계1 = System.Convert.ToInt32(VelnoLia.util.cfg숫자("수금내역일계월계표시", "수금일계월계구분", ""))
        If 일계월계1 = 0 Then
            zLine = VelnoLia.util.drLEFT(fpS.Cells(fpS.RowCount - 1, 0).Text, 20)
            fpS.RemoveRows(fpS.RowCount - 1, 1)
        End If
        ' The running balance starts from row 0's 수금액. Example: row 0 shows 1,000 and row 1 has
        ' only 수금액 500, so row 1's 잔액 becomes 1,500.
        ap수금내역 = VelnoLia.util.drVAL(fpS.Cells(0, pos("수금액", True)).Text, True)
        For i = 1 To fpS.RowCount - 1
            ' A row with both 수금액 and 입금 filled leaves the balance unchanged. Every row from 1 on
            ' then gets the formatted balance in 잔액.
            If fpS.Cells(i, pos("수금액", True)).Text <> "" And
                         fpS.Cells(i, pos("입금", True)).Text <> "" Then
            ElseIf fpS.Cells(i, pos("수금액", True)).Text <> "" Then
                ap수금내역 = ap수금내역 + VelnoLia.util.drVAL(fpS.Cells(i, pos("수금액", True)).Text, True)
            ElseIf fpS.Cells(i, pos("입금", True)).Text <> "" Then
                ap수금내역 = ap수금내역 - VelnoLia.util.drVAL(fpS.Cells(i, pos("입금", True)).Text, True)
            End If
            fpS.Cells(i, pos("잔액", True)).Text = VelnoLia.util.TRG(ap수금내역, config.xxPICGUM, "UP")
        Next
        일계월계 = System.Convert.ToInt32(VelnoLia.util.cfg숫자("일계월계표시", "일계월계구분", ""))
        ' The setting selects the totals: 1 sets the first flag, 2 sets the second and 3 sets
        ' both.
        P일계월계(fpS, False, 일계월계 = 1 Or 일계월계 = 3, 일계월계 = 2 Or 일계월계 = 3, 0, False, True)
        zReadTwo = util.SUBS(fpS.Cells(fpS.RowCount - 1, 0).Text, 2, 1)
        If zReadTwo = "탄" Or zReadTwo = "" Then fpS.Cells(fpS.RowCount - 1, pos("잔액", True)).Text = ""
        If 일계월계1 = 0 Then
            ' Appends the total row: a top border across all columns, then zLine followed by the
            ' final balance, spanning every column.
            fpS.RowCount += 1 : i = fpS.RowCount - 1
            fpS.Cells(i, 0, i, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(Color.Black, 1, False, True, False, False)
            fpS.Cells(i, 0).Text = zLine + VelnoLia.util.TRG(ap수금내역, config.xxPICGUM, "UP") : fpS.Cells(i, 0).ColumnSpan = fpS.Columns.Count
        End If
        ' Rows whose 입출고구분 is 0 get columns 0 to n필드수-1 locked. Afterwards is셀수정됨 is cleared and the
        ' cursor is put back on cr, cc and scrolled into view.
        For i = 0 To fpS.RowCount - 1
            거래처코드 = fpS.Cells(i, pos("입출고구분", True)).Value : If 거래처코드 = 0 Then fpS.Cells(i, 0, i, n필드수 - 1).Locked = True
        Next : is셀수정됨 = False : fpS.SetActiveCell(cr, cc) : fpS.AddSelection(cr, cc, 1, 1) : fp.ShowRow(0, cr, FarPoint.Win.Spread.VerticalPosition.Center)
        Return F원장행수정
    End Function

End Class
