Imports LormeLia
Imports dNet.base
Imports dNet.common
Imports System
Imports VB = Microsoft.VisualBasic

Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column layout, with one row per printed column in left-to-right order. Element (X, 0) is the
    ''' key matched by the Select Case, and element (X, 1) is the width, converted to Integer when
    ''' it is read.
    ''' </summary>
    Private ar품목란정의 As Object(,)

    ''' <summary>
    ''' Walks every layout column once and appends its segment, so the result is all segments joined
    ''' in layout order. A layout with no rows gives an empty string.
    ''' </summary>
    Public Function F품목란_입금내역용(ByVal ri As Integer) As String
        Dim prtStr As String = ""
        ' Values are converted from Object on assignment, so a non-numeric element at positions 0
        ' to 3 throws a cast exception, and an ri outside al결제행 throws before anything is built.
        Dim Tsu As Integer = al결제행(ri)(0)
        Dim Kind As Integer = al결제행(ri)(1)
        ' Srok and Sidui are the only amounts printed; some columns print them alone and some
        ' print their sum.
        Dim Srok As Decimal = al결제행(ri)(2)
        Dim Sidui As Decimal = al결제행(ri)(3)
        Dim Msg As String = al결제행(ri)(4)
        Dim leng As Integer
        Dim xxx As String
        Dim mode As Integer

        prtStr = ""
        ' GetUpperBound(0) is -1 when the first dimension is empty, so the loop body is skipped.
        For X As Integer = 0 To ar품목란정의.GetUpperBound(0)
            leng = ar품목란정의(X, 1)
            ' A Nothing key throws here. Keys are compared as exact, case-sensitive text in the
            ' order the cases are listed, and the first match wins.
            xxx = ar품목란정의(X, 0).ToString()
            Select Case xxx
                Case "«∞ˇ"
                    ' Caption columns append fixed text followed by leng spaces, so the segment is
                    ' the caption length plus leng characters wide.
                    prtStr += "«∞ˇ" & util.SPACE(leng)
                Case "~«∞ˇ"
                    prtStr += "~«∞ˇ" & util.SPACE(leng)
                Case "¿‘±›"
                    prtStr += "¿‘±›" & util.SPACE(leng)
                Case "¿‘±›(~)"
                    prtStr += "¿‘±›(~)" & util.SPACE(leng)
                Case "√‚∞Ì"
                    prtStr += "√‚∞Ì" & util.SPACE(leng)
                Case "√‚∞Ì(+)"
                    prtStr += "√‚∞Ì(+)" & util.SPACE(leng)
                Case "¿‹¿∫"
                    ' These columns pass the width to util.REPL instead of appending a caption and
                    ' spaces.
                    prtStr += util.REPL("¿‹¿∫", leng)
                Case "¿‹(~)"
                    prtStr += util.REPL("¿‹(~)", leng)
                Case "ø˘ºˆ"
                    prtStr += util.REPL("ø˘ºˆ", leng)
                Case "¿Ø¬˜"
                    prtStr += util.REPL("¿Ø¬˜", leng)
                Case "ºˆªÛ"
                    prtStr += "ºˆªÛ" & util.SPACE(leng)
                Case "ºˆΩ≈"
                    prtStr += "ºˆΩ≈" & util.SPACE(leng)
                Case "ºˆ¿Œ"
                    prtStr += "ºˆ¿Œ" & util.SPACE(leng)
                Case "πÃºˆ"
                    prtStr += "πÃºˆ" & util.SPACE(leng)
                Case "∫Ø»Ø"
                    prtStr += "∫Ø»Ø" & util.SPACE(leng)
                Case "√‚Ω√ 2"
                    If (mode > 0) Then
                        prtStr += "√‚Ω√" & util.prtASPACE(Msg, leng, "6")
                    Else
                        prtStr += "√‚Ω√" & util.SPACE(leng)
                    End If
                Case "¿Ø∞Ë∫„1"
                    ' Prints the item's note Msg through util.drRIGHT with the column width after
                    ' the caption.
                    prtStr += "¿Ø∞Ë∫„1" & util.drRIGHT(Msg, leng)
                Case "¿Ø∞Ë∫„2"
                    prtStr += "¿Ø∞Ë∫„2" & util.SPACE(leng)
                Case "Q=KLOSSÀ˚"
                    prtStr += "Q=KLOSS" & util.SPACE(leng)
                Case "1.xx¿‘º≠(1Pack"
                    prtStr += "¿‘º≠" & util.SPACE(leng)
                Case "2.3-3-3ø©æ÷"
                    prtStr += "¿‘º≠" & util.SPACE(leng)
                ' Several keys share one output, so adding a key to a comma list reuses that
                ' caption.
                Case "3.πÈ¿˚ºˆ", "4.«ÿæÓºˆ"
                    prtStr += "πÈ¿˚ºˆ" & util.SPACE(leng)
                ' This label is built from config.SaName each time the Select Case reaches it, so
                ' it can change with the configuration. If it equals a key listed above, the
                ' earlier case is taken.
                Case config.SaName("1") & "¿‘±›"
                    prtStr += "¿‘±›" & util.SPACE(leng)
                Case "5.«ÿæÓºˆ¿ß"
                    prtStr += "«ÿæÓºˆ" & util.SPACE(leng)
                Case "6.ªÁΩ««ÿæÓºˆ"
                    prtStr += "«ÿæÓºˆ" & util.SPACE(leng)
                Case "7.M.ITå¸"
                    prtStr += "M.IT" & util.SPACE(leng)
                Case "8.3-3-3å¸"
                    If (mode > 0) Then
                        ' With cfgDANGA_PR at 0 an amount is printed; any other value prints only
                        ' the caption and blank padding.
                        If config.cfgDANGA_PR = 0 Then
                            prtStr += "3-3-3" & util.prtRSPACE(util.TRA(Srok, config.xxPICGUM, "", -1, -1), leng)
                        Else
                            prtStr += "3-3-3" & util.SPACE(leng)
                        End If
                    ElseIf config.cfgDANGA_PR = 0 Then
                        ' util.cfg숫자 picks the amount for this column. For example, with Srok 1000
                        ' and Sidui 200, a setting of 2 prints 1000, while 1 or any other value
                        ' prints 1200. Each amount is formatted through util.TRA with
                        ' config.xxPICGUM and padded to leng by util.prtRSPACE.
                        Dim n As Decimal = util.cfg숫자("", "", "")
                        If n = 1 Then
                            prtStr += "3-3-3" & util.prtRSPACE(util.TRA(Srok + Sidui, config.xxPICGUM, "", -1, -1), leng)
                        ElseIf n = 2 Then
                            prtStr += "3-3-3" & util.prtRSPACE(util.TRA(Srok, config.xxPICGUM, "", -1, -1), leng)
                        Else
                            prtStr += "3-3-3" & util.prtRSPACE(util.TRA(Srok + Sidui, config.xxPICGUM, "", -1, -1), leng)
                        End If
                    Else
                        prtStr += "3-3-3" & util.SPACE(leng)
                    End If
                Case "9.Ωø˙¿«n"
                    If (mode > 0) Then
                        If config.cfgDANGA_PR = 0 Then
                            prtStr += "Ωø˙¿«n" & util.prtRSPACE(util.TRA(Sidui, config.xxPICGUM, "", -1, -1), leng)
                        Else
                            prtStr += "Ωø˙¿«n" & util.SPACE(leng)
                        End If
                    ElseIf config.cfgDANGA_PR = 0 Then
                        ' Here settings 1 and 2 both print Sidui, and any other value leaves the
                        ' column blank after its caption.
                        Dim o As Decimal = util.cfg숫자("", "", "")
                        If o = 1 Then
                            prtStr += "Ωø˙¿«n" & util.prtRSPACE(util.TRA(Sidui, config.xxPICGUM, "", -1, -1), leng)
                        ElseIf o = 2 Then
                            prtStr += "Ωø˙¿«n" & util.prtRSPACE(util.TRA(Sidui, config.xxPICGUM, "", -1, -1), leng)
                        Else
                            prtStr += "Ωø˙¿«n" & util.SPACE(leng)
                        End If
                    Else
                        prtStr += "Ωø˙¿«n" & util.SPACE(leng)
                    End If
                Case "10.ªÁΩ«√∂(∞˙)", "11.ªÁΩ«√∂(¿ß)", "12."
                    prtStr += "ªÁΩ«√∂∞˙" & util.SPACE(leng)
                Case "ΩÌ±‚∑ý1"
                    prtStr += "(1)ΩÌ±‚∑ý" & util.SPACE(leng)
                Case "ΩÌ±‚∑ý2"
                    prtStr += "(2)ΩÌ±‚∑ý" & util.SPACE(leng)
                Case "ΩÌ±‚∑ý3"
                    prtStr += "(3)ΩÌ±‚∑ý" & util.SPACE(leng)
                Case "ΩÌ±‚∑ý4"
                    prtStr += "(4)ΩÌ±‚∑ý" & util.SPACE(leng)
                Case "ΩÌ±‚∑ý5"
                    ' Unlike the two amount columns above, this one ignores cfgDANGA_PR and always
                    ' prints Srok plus Sidui.
                    prtStr += "(5)ΩÌ±‚∑ý" & util.prtRSPACE(util.TRA(Srok + Sidui, config.xxPICGUM, "", -1, -1), leng)
                Case "√ππÆ¿⁄", "√ππÆ¿⁄1", "√ππÆ¿⁄2", "√ππÆ¿⁄3", "√ππÆ¿⁄4", "√ππÆ¿⁄5", "√ππÆ¿⁄6", "√ππÆ¿⁄7"
                    prtStr += "√ππÆ¿⁄" & util.SPACE(leng)
                Case "√ππÆ¿⁄8"
                    prtStr += "√ππÆ¿⁄8" & util.SPACE(leng)
                Case "√ππÆ¿⁄9"
                    prtStr += "√ππÆ¿⁄9" & util.SPACE(leng)
                Case "√ππÆ¿⁄10"
                    prtStr += "√ππÆ¿⁄10" & util.SPACE(leng)
                Case "√ππÆ¿⁄11"
                    prtStr += "√ππÆ¿⁄11" & util.SPACE(leng)
                Case "√ππÆ¿⁄12"
                    prtStr += "√ππÆ¿⁄12" & util.SPACE(leng)
                Case "√ππÆ¿⁄13"
                    prtStr += "√ππÆ¿⁄13" & util.SPACE(leng)
                Case "√ππÆ¿⁄14"
                    prtStr += "√ππÆ¿⁄14" & util.SPACE(leng)
                Case "√ππÆ¿⁄15"
                    prtStr += "√ππÆ¿⁄15" & util.SPACE(leng)
                Case "√ππÆ¿⁄16"
                    prtStr += "√ππÆ¿⁄16" & util.SPACE(leng)
                Case "√ππÆ¿⁄17"
                    prtStr += "√ππÆ¿⁄17" & util.SPACE(leng)
                Case "√ππÆ¿⁄18", "√ππÆ¿⁄19", "√ππÆ¿⁄20", "æ∆¿Ã≈€1"
                    prtStr += "√ππÆ¿⁄18" & util.SPACE(leng)
                Case "æ∆¿Ã≈€2", "æ∆¿Ã≈€3", "æ∆¿Ã≈€4"
                    prtStr += "æ∆¿Ã≈€2" & util.SPACE(leng)
                Case "æ∆¿Ã≈€5"
                    prtStr += "æ∆¿Ã≈€5" & util.SPACE(leng)
                Case "æ∆¿Ã≈€¿⁄"
                    prtStr += "æ∆¿Ã≈€¿⁄" & util.SPACE(leng)
                ' An unknown key adds nothing, not even padding, so every later column moves left
                ' by the missing column's width.
                Case Else
                    prtStr += ""
            End Select
        Next

        ' The line has no terminator, and columns are joined with no separator between them.
        Return prtStr
    End Function

End Class
