' Builds a SQL condition from search text and leaves it in the shared field sql검색 instead of
' returning it. The text is cut at a position found by util.drAT, its single quotes are doubled,
' and it is then matched against a column set chosen by a numeric mode. The mode comes from WORK,
' read from atfs or config.cfgFMEMCODE, with 0 falling back to mode 3. Each mode joins LIKE or
' equality tests with OR, and a non-empty result is wrapped in one pair of parentheses.
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.CompilerServices

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Callers read the result from sql검색 afterwards. Besides that field, the method may also
    ''' rewrite tb검색, atfs and config.cfgFMEMCODE, so calling it has side effects beyond the
    ''' returned condition.
    ''' </summary>
    Public Sub F검색문자열(ByVal MSEEK As String)
        Dim FAT As Integer
        Dim FPOS As Integer

        ' TrimEnd makes text made only of spaces count as empty. That clears sql검색 and returns
        ' before tb검색 or any mode setting is touched.
        If MSEEK.TrimEnd = "" Then sql검색 = "" : Exit Sub
        ' When util.drAT gives a position above zero, only the text before that position is kept.
        ' The shortened text is also written back to tb검색, so the box shows what was searched.
        FPOS = util.drAT("", MSEEK, False)
        If FPOS > 0 Then
            MSEEK = util.SUBS(MSEEK, 1, FPOS - 1)
            tb검색.Text = MSEEK
        End If
        ' Doubling each single quote keeps it inside the SQL string literal. For example, O'Neil
        ' becomes O''Neil.
        MSEEK = MSEEK.Replace("'", "''")
        ' FAT stays at its default of 0 for any WORK not listed here. No mode matches 0, so sql검색
        ' ends up empty.
        Select Case WORK
            Case "접수번호조회"
                ' A value of -1 in atfs means no mode has been chosen yet, so the configured mode
                ' is loaded. The result is kept in atfs, so later calls skip the config lookup.
                ' For example, -1 with cfgFGURCODE = 0 becomes 0 and then 3.
                If atfs = -1 Then atfs = config.cfgFGURCODE
                If atfs = 0 Then atfs = 3
                FAT = atfs
            Case "환자번호조회"
                If atfs = -1 Then atfs = config.cfgFSACODE
                If atfs = 0 Then atfs = 3
                FAT = atfs
            Case "주민번호조회"
                ' Unlike the other two branches, this one writes the fallback 3 straight into
                ' config.cfgFMEMCODE. Other code that reads that setting therefore sees 3 from now
                ' on.
                If config.cfgFMEMCODE = 0 Then config.cfgFMEMCODE = 3
                FAT = config.cfgFMEMCODE
        End Select
        ' The reset means a mode that builds nothing leaves the field empty. Without it, an
        ' earlier search would carry over.
        sql검색 = ""
        Select Case FAT
            ' Mode 1 tests DSBS1 only, using util.drVAL of the text rather than the text itself.
            Case 1   '  앞어치
                sql검색 = "DSBS1 LIKE '" & util.drVAL(MSEEK, True)
            Case 2 '  뒤어치
                sql검색 = "DSBS1 LIKE '" & "%" & MSEEK & "'"
            ' Mode 3 matches anywhere in DSBS1 to DSBS11. For example, "kim" gives DSBS1 LIKE
            ' '%kim%' OR DSBS2 LIKE '%kim%' and so on up to DSBS11.
            Case 3 '  양어치
                sql검색 = "DSBS1 LIKE '" & "%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS2 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS3 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS4 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS5 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS6 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS7 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS8 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS9 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS10 LIKE '%" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBS11 LIKE '%" & MSEEK & "%'"
            ' Mode 4 uses exact equality. The key column must equal the text, or appear in a
            ' subquery over SAN united with SANGG.
            Case 4    '  약어치
                Select Case WORK
                    Case "환자번호조회"     '  약어치
                        sql검색 = " DRSA = '" & MSEEK & "' "
                        sql검색 = sql검색 & " OR DRSA IN (SELECT DRSA FROM SAN WHERE GSAN1 = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR GSAN2 = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR SISKNM = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR JISA = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR TJSA = '" & MSEEK & "'  "
                        sql검색 = sql검색 & " UNION ALL SELECT GSAN AS DRSA FROM SANGG WHERE SISKNM = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR JISA = '" & MSEEK & "' "
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        ' The closing parenthesis here ends the IN ( subquery opened at the start
                        ' of this branch. Any change to the chain must keep that pair balanced.
                        sql검색 = sql검색 & "OR TJSA = '" & MSEEK & "') "
                    Case "피검자성명조회"
                        sql검색 = " DSSNM = '" & MSEEK & "' "
                        sql검색 = sql검색 & " OR DRSA IN (SELECT DRSA FROM SAN WHERE GSAN1 = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR GSAN2 = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR SISKNM = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR JISA = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR TJSA = '" & MSEEK & "'  "
                        sql검색 = sql검색 & " UNION ALL SELECT GSAN AS DRSA FROM SANGG WHERE SISKNM = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR TJSA = '" & MSEEK & "') "
                    Case "유소견자" '  약어치
                        sql검색 = " WHGA1 = '" & MSEEK & "' "
                        sql검색 = sql검색 & " OR WHGA1 IN (SELECT DRSA FROM SAN WHERE GSAN1 = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR GSAN2 = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR SISKNM = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR JISA = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR TJSA = '" & MSEEK & "'  "
                        sql검색 = sql검색 & " UNION ALL SELECT GSAN AS DRSA FROM SANGG WHERE SISKNM = '" & MSEEK & "' "
                        sql검색 = sql검색 & "OR JISA = '" & MSEEK & "' "
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "OR TJSA = '" & MSEEK & "') "
                End Select
            ' Mode 5 is a prefix match over DSSNM to DSSNM4. When config.XDB is "MS", the first
            ' column's text first passes through util.STRT.
            Case 5 '  이름조회
                If config.XDB = "MS" Then  '-MS 
                    sql검색 = "DSSNM LIKE '" & util.STRT(MSEEK, "", "") & "%'"
                Else
                    sql검색 = "DSSNM LIKE '" & MSEEK & "%'"
                End If
                sql검색 = sql검색 & " OR DSSNM2 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSSNM3 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSSNM4 LIKE '" & MSEEK & "%'"
                ' Some WORK values add more prefix-matched columns to the name search. For 환자번호조회
                ' these are DRSA, SSNM, PSA and MSA; for 접수번호조회 it is NUMA1.
                Select Case WORK
                    Case "환자번호조회"
                        If config.XDB = "MS" Then '-MS 
                            sql검색 = sql검색 & " OR DRSA LIKE '" & util.STRT(MSEEK, "", "") & "%'"
                            sql검색 = sql검색 & " OR SSNM LIKE '" & util.STRT(MSEEK, "", "") & "%'"
                        Else
                            sql검색 = sql검색 & " OR DRSA LIKE '" & MSEEK & "%'"
                            sql검색 = sql검색 & " OR SSNM LIKE '" & MSEEK & "%'"
                        End If
                        sql검색 = sql검색 & " OR PSA LIKE '" & MSEEK & "%'"
                        sql검색 = sql검색 & " OR MSA LIKE '" & MSEEK & "%'"
                        sql검색 = sql검색 & "" & MSEEK & ""
                    Case "접수번호조회"
                        sql검색 = sql검색 & " OR NUMA1 LIKE '" & MSEEK & "%'"
                    Case ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                End Select
            ' Mode 6 is a prefix match over GWANJUM1 to GWANJUM9. For example, "AB" matches "ABC"
            ' in any of them.
            Case 6 '  관계처
                sql검색 = "GWANJUM1 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM2 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM3 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM4 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM5 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM6 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM7 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM8 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR GWANJUM9 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & "" & MSEEK & ""
            ' Mode 7 prefix-matches DSCD1. For some WORK values it then adds exact phone-column
            ' tests, grouped in parentheses so they act as one OR term.
            Case 7 '  전화번호
                If config.XDB = "MS" Then
                    sql검색 = "DSCD1 LIKE '" & util.STRT(MSEEK, "", "") & "%'"
                Else
                    sql검색 = "DSCD1 LIKE '" & MSEEK & "%'"
                End If
                Select Case WORK
                    Case "환자번호조회"
                        sql검색 = sql검색 & " OR (H_TEL1 = '" & MSEEK & "' OR H_TEL2 = '" & MSEEK & "' OR O_TEL1 = '" & MSEEK & "' OR O_TEL2 = '" & MSEEK & "')"
                    Case "피검자성명조회"
                        sql검색 = sql검색 & " OR (MAIL_TEL1 = '" & MSEEK & "' OR MAIL_TEL2 = '" & MSEEK & "')"
                    Case ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                End Select
            ' Mode 8 prefix-matches DSBH1 to DSBH4. For 환자번호조회 it also matches SAJUM and SJUM,
            ' using util.STRT on the text when config.XDB is "MS".
            Case 8 '  주민번호
                If config.XDB = "MS" Then '-MS 
                    sql검색 = "DSBH1 LIKE '" & util.STRT(MSEEK, "", "") & "%'"
                Else
                    sql검색 = "DSBH1 LIKE '" & MSEEK & "%'"
                End If
                sql검색 = sql검색 & " OR DSBH2 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBH3 LIKE '" & MSEEK & "%'"
                sql검색 = sql검색 & " OR DSBH4 LIKE '" & MSEEK & "%'"
                Select Case WORK
                    Case "환자번호조회"
                        If config.XDB = "MS" Then '-MS 
                            sql검색 = sql검색 & " OR SAJUM LIKE '" & util.STRT(MSEEK, "", "") & "%'"
                            sql검색 = sql검색 & " OR SJUM LIKE '" & util.STRT(MSEEK, "", "") & "%'"
                        Else
                            sql검색 = sql검색 & " OR SAJUM LIKE '" & MSEEK & "%'"
                            sql검색 = sql검색 & " OR SJUM LIKE '" & MSEEK & "%'"
                        End If
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                    Case "피검자성명조회"
                        sql검색 = sql검색 & " OR CHO_BH LIKE'" & MSEEK & "%'"
                    Case ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                        sql검색 = sql검색 & "" & MSEEK & ""
                End Select
        End Select
        ' Wrapping the OR chain means any condition later joined with AND applies to the whole
        ' chain, not just its last term. An empty result stays empty, with no bare parentheses
        ' added.
        If sql검색 <> "" Then sql검색 = "(" & sql검색 & ")"
    End Sub

#End Region
End Class
