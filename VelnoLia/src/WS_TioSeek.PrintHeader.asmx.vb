Imports System.Web.Services
Imports System.Web.Services.Protocols

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Builds one header line by laying out the fields listed in the member aPrtMap, a two-column
    ''' table where column 0 holds a field code and column 1 its width. It first sets up the date
    ''' text, the id of the linked record and an opening prefix. It then walks the table in order
    ''' and appends one fitted piece per row. As it runs, it writes t_보험자부호 and the config keys
    ''' svCODE and aieCODEGB.
    ''' </summary>
    Private Function GetPrintHeader(ByVal nSEQ As Integer, ByVal nPRESCLASS As Integer, ByVal nGURAE1 As Integer,
                          ByVal nGURAE2 As Integer, ByVal nSACODE As Integer) As String

        Dim nDATE_DISP%
        Dim sSYA1$, sSYA2$, sSYA3$, sSYA4$, sSYA5$
        Dim nFlg1%
        Dim dDATE As Date
        Dim sDATE1$
        Dim nFORMAT%  '/// nFORMAT 0: 전면 1: 뒷면
        Dim nSYA8_SISANG%
        Dim sSYA8$
        Dim aie_DISPLAY0$
        Dim nBOKSU%
        Dim j As Boolean

        nFORMAT = CInt(conn.cfg숫자("sS_ps", "sS_ps", ""))
        ' The print-format flags are tested in order, so the first one that is True sets the
        ' value. If none is set, the front layout (0) is used.
        If bPRNT_FORMAT1 Then
            nFORMAT = 1
        ElseIf bPRNT_FORMAT2 Then
            nFORMAT = 2
        ElseIf bPRNT_FORMAT3 Then
            nFORMAT = 3
        Else
            nFORMAT = 0
        End If
        ' nDATE_DISP controls how many parts of the date appear in the default layout and in field
        ' AS3. Value 2 stops after the month, and any value other than 2 or 3 gives the full date
        ' with the weekday.
        nDATE_DISP = CInt(conn.cfg숫자("aa_yoyang_vat", "aa_yoyang_vat", ""))
        nSYA8_SISANG = CInt(conn.cfg숫자("nSYA8_SISANG", "nSYA8_SISANG", ""))
        sSYA1 = conn.cfgRead("sevice_part", "", "")
        sSYA2 = conn.cfgRead("hospital_addr1", "", "")
        sSYA3 = conn.cfgRead("hospital_addr2", "", "")
        sSYA4 = conn.cfgRead("sangho_str_1", "", "")
        sSYA5 = conn.cfgRead("sangho_str_2", "", "")

        ' For prescription classes 19, 22 and 26 the record id comes from nGURAE2; for all others
        ' it comes from nGURAE1. Every later lookup keyed by nFlg1 follows this choice, and a
        ' value of 0 or less means those lookups are skipped.
        If (nPRESCLASS = 19 OrElse nPRESCLASS = 22 OrElse nPRESCLASS = 26) Then
            nFlg1 = nGURAE2
        Else
            nFlg1 = nGURAE1
        End If

        ' The member sdATE is parsed once here. Both the opening date text and field AS3 build on
        ' dDATE.
        dDATE = util.CTOD(sdATE)

        sDATE1 = ""
        ' Formats 1 and 2 pass nFORMAT to util.DTOC4영문지원 and add a short weekday from util.YOIL.
        ' Format 3 leaves the date empty. Any other format builds the year, month, day and weekday
        ' text. For example, with nDATE_DISP 2 only the year and a two-place month are kept.
        Select Case nFORMAT
            Case 1, 2
                sDATE1 = util.DTOC4영문지원(dDATE, False, nFORMAT) + " " + util.YOIL(dDATE, True) + " "
            Case 3
                '/// 별지 1호(3)..빈공란으로 둬야 한다..!!
                sDATE1 = ""
            Case Else
                sDATE1 = dDATE.Year.ToString + "년"
                Select Case nDATE_DISP
                    Case 2
                        sDATE1 = sDATE1 + util.STRZERO(dDATE.Month, 2) + "월"
                    Case 3
                        ' The year alone, as the other screens print setting 3.
                    Case Else
                        sDATE1 = sDATE1 + util.STRZERO(dDATE.Month, 2) + "월" + util.STRZERO(dDATE.Day, 2) + "일" + util.YOIL(dDATE, False) + "요일"
                End Select
        End Select

        Dim iii As Integer
        ' j becomes True only if some row's code contains "AS1", as found by util.drAT. An empty
        ' table gives an upper bound of -1, so the loop does not run and j stays False.
        For iii = 0 To aPrtMap.GetUpperBound(0)
            If util.drAT("AS1", CStr(aPrtMap(iii, 0)), False) > 0 Then
                j = True : Exit For
            End If
        Next
        sSYA8 = ""
        ' A setting of 0 uses the member sSYA8_ADD; any other value puts four blanks in its place.
        If nSYA8_SISANG = 0 Then sSYA8 = sSYA8_ADD Else sSYA8 = util.SPACE(4)
        ' When an AS1 field is present, the prefix always opens with "(" and is fitted to exactly
        ' 19 columns, so the columns after it line up. Print type 3 puts four blanks in place of
        ' sSYA8. Without AS1 the prefix is not fitted, and print type 3 drops the parenthesis as
        ' well.
        If j Then
            aie_DISPLAY0 = sDATE1 + "(" + util.StrIF(nPRINT_TYPE = 3, util.SPACE(4), sSYA8)
            aie_DISPLAY0 = util.prtASPACE(aie_DISPLAY0, 19, "▼")
        Else
            aie_DISPLAY0 = sDATE1 + util.StrIF(nPRINT_TYPE = 3, "", "(" + sSYA8)
        End If

        '/// AS1 ~ AS9
        Dim nSig%
        ' The supplier count is read before any field lookups run and is written back to aieCODEGB
        ' once the loop has finished.
        nBOKSU = conn.복수공급자
        nSig = 0
        ' The CODE value of the chosen record is stored under svCODE only when it is positive, and
        ' this happens before the field loop starts.
        If nFlg1 > 0 Then
            nSig = CInt(DBUtil.GuraeReadFast(conn.Conn, "CODE", nFlg1, False, False))
            If nSig > 0 Then conn.cfg("svCODE", CStr(nSig))
        End If

        Dim x%
        For x = 0 To aPrtMap.GetUpperBound(0)
            ' Case expressions are checked top to bottom, and the first match wins. The
            ' conn.SaName cases are evaluated at run time, so a name equal to an earlier literal
            ' code would never reach its own branch.
            Select Case aPrtMap(x, 0).ToString

                Case "AS1"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(aie_보험자부호, CInt(aPrtMap(x, 1)), "▼")
                    ' Besides adding to the line, AS1 saves the trimmed fitted value in the shared
                    ' member t_보험자부호.
                    t_보험자부호 = util.prtASPACE(aie_보험자부호, CInt(aPrtMap(x, 1)), "▼").Trim

                Case "AS2"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(aie_피보험자부호, CInt(aPrtMap(x, 1)), "▼")

                Case "AS3"
                    ' AS3 rebuilds the full date text no matter which format was chosen, so a date
                    ' column can appear even in format 3. It also overwrites sDATE1.
                    sDATE1 = dDATE.Year.ToString + "년"
                    Select Case nDATE_DISP
                        Case 2
                            sDATE1 = sDATE1 + util.STRZERO(dDATE.Month, 2) + "월"
                        Case 3
                            ' The year alone, as the other screens print setting 3.
                        Case Else
                            sDATE1 = sDATE1 + util.STRZERO(dDATE.Month, 2) + "월" + util.STRZERO(dDATE.Day, 2) + "일" + util.YOIL(dDATE, False) + "요일"
                    End Select
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(sDATE1, CInt(aPrtMap(x, 1)), "▼")

                Case "AS4"
                    ' Fields AS4, AS5, AS6 and &L0 differ only in the selector passed to
                    ' VatUtil.sv공급자대체: "3", "5", "7" and "16".
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(VatUtil.sv공급자대체(conn, "3", "", "", False, 0), CInt(aPrtMap(x, 1)), "▼")

                Case "AS5"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(VatUtil.sv공급자대체(conn, "5", "", "", False, 0), CInt(aPrtMap(x, 1)), "▼")

                Case "AS6"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(VatUtil.sv공급자대체(conn, "7", "", "", False, 0), CInt(aPrtMap(x, 1)), "▼")

                Case "AS7"
                    ' AS7 to AS11 each read a different column of the record chosen by nFlg1.
                    ' Without a record they still add a fitted empty value, so the columns after
                    ' them keep their positions.
                    If nFlg1 > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "SYA7_SQL23", nFlg1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "AS8"
                    If nFlg1 > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "SYA8_SQL", nFlg1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "AS9"
                    If nFlg1 > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "SYA9_SQL", nFlg1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "AS10"
                    If nFlg1 > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "SYA10_SQL", nFlg1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "AS11"
                    If nFlg1 > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "SYA11_SQL0", nFlg1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case conn.SaName("대표의사성명")
                    aie_DISPLAY0 = aie_DISPLAY0 & util.prtASPACE(sS의사성명, CInt(aPrtMap(x, 1)), "▼")
                Case "&L-"
                    ' Divider codes repeat their character width times through util.REPL and are
                    ' not fitted by util.prtASPACE. For example, &L- with width 10 adds ten
                    ' hyphens.
                    aie_DISPLAY0 = aie_DISPLAY0 + util.REPL("-", CInt(aPrtMap(x, 1)))
                Case "&L="
                    aie_DISPLAY0 = aie_DISPLAY0 + util.REPL("=", CInt(aPrtMap(x, 1)))
                Case "&L*"
                    aie_DISPLAY0 = aie_DISPLAY0 + util.REPL("*", CInt(aPrtMap(x, 1)))
                Case "&L_"
                    aie_DISPLAY0 = aie_DISPLAY0 + util.REPL("_", CInt(aPrtMap(x, 1)))
                Case "&L!"
                    aie_DISPLAY0 = aie_DISPLAY0 + util.REPL("!", CInt(aPrtMap(x, 1)))
                Case "&L~"
                    ' The codes &L~, &L^ and &L? instead fit a single character to the width using
                    ' util.prtASPACE.
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("~", CInt(aPrtMap(x, 1)), "▼")
                Case "&L^"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("^", CInt(aPrtMap(x, 1)), "▼")
                Case "&L?"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("?", CInt(aPrtMap(x, 1)), "▼")

                Case "A5"
                    ' A5 combines the member nSEQNO, formatted by util.drSTR with 4, a hyphen and
                    ' the nSEQ parameter converted by util.PSTR.
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(util.drSTR(nSEQNO, 4) + "-" + util.PSTR(nSEQ) + "", CInt(aPrtMap(x, 1)), "▼")

                Case conn.SaName("세무서명") + ""
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(conn.SaName("세무서명"), CInt(aPrtMap(x, 1)), "▼")

                Case conn.SaName("입원코드명") + "입원여부"
                    ' A look-up by nSACODE happens only when it is positive; otherwise a fitted
                    ' empty value holds the column.
                    If nSACODE > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.SaReadFast(conn.Conn, "입원구분", nSACODE, True)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case conn.SaName("입원코드명") + "입원명"
                    If nSACODE > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.SaReadFast(conn.Conn, "입원구분", nSACODE, True)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "현재시간"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(util.TIME(False, True), CInt(aPrtMap(x, 1)), "▼")

                ' Reserved codes A1 to A4 and &L+ add width blanks only.
                Case "A1", "A2", "A3", "A4", "&L+"
                    aie_DISPLAY0 = aie_DISPLAY0 + util.REPL(" ", CInt(aPrtMap(x, 1)))

                Case "SYA1"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(sSYA1, CInt(aPrtMap(x, 1)), "▼")
                Case "SYA2"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(sSYA2, CInt(aPrtMap(x, 1)), "▼")
                Case "SYA3"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(sSYA3, CInt(aPrtMap(x, 1)), "▼")
                Case "SYA4"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(sSYA4, CInt(aPrtMap(x, 1)), "▼")
                Case "SYA5"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(sSYA5, CInt(aPrtMap(x, 1)), "▼")

                Case "RECENT_DATE"
                    ' The member function RECENT_DATE receives the chosen record id, the unparsed
                    ' date string and nSEQNO.
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(RECENT_DATE(nFlg1, sdATE, nSEQNO), CInt(aPrtMap(x, 1)), "▼")

                Case "대표전화번호"
                    ' For classes 19, 22 and 26 the phone number comes from the record nGURAE1,
                    ' even when nFlg1 holds nGURAE2. Other classes use conn.svCOMPTEL.
                    If (nPRESCLASS = 19 OrElse nPRESCLASS = 22 OrElse nPRESCLASS = 26) Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "전화번호", nGURAE1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(conn.svCOMPTEL, CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "ID"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(conn.xID, CInt(aPrtMap(x, 1)), "▼")

                Case "사업자1"
                    If nFlg1 > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "대표자명", nFlg1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "&L0"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(VatUtil.sv공급자대체(conn, "16", "", "", False, 0), CInt(aPrtMap(x, 1)), "▼")

                Case "처방전발급번호"
                    If nFlg1 > 0 Then
                        ' Here the number shown is the chosen record id itself, converted by
                        ' util.PSTR.
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(util.PSTR(nFlg1), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case "처방전발행번호"
                    aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(sBUNHO_ES, CInt(aPrtMap(x, 1)), "▼")

                Case "사업자2"
                    If nFlg1 > 0 Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.GuraeReadFast(conn.Conn, "대표자명", nFlg1, False, False)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case conn.SaName("세무서명") + "/"
                    ' This field is filled only when nSACODE is positive and conn.F특수업종(5) is
                    ' True.
                    If nSACODE > 0 AndAlso conn.F특수업종(5) Then
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE(CStr(DBUtil.SaReadFast(conn.Conn, "세무서명", nSACODE, True)), CInt(aPrtMap(x, 1)), "▼")
                    Else
                        aie_DISPLAY0 = aie_DISPLAY0 + "" + util.prtASPACE("", CInt(aPrtMap(x, 1)), "▼")
                    End If

                Case Else
                    ' An unknown code adds nothing and takes up no width, so every later field
                    ' moves left by that row's width.
                    aie_DISPLAY0 = aie_DISPLAY0 + ""

            End Select

        Next

        ' The value written is the count read before the loop, not one re-read after the lookups.
        conn.cfg("aieCODEGB", CStr(nBOKSU))
        Return aie_DISPLAY0
    End Function

End Class
