Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports VelnoLia.BaseClass.clsTR

''' <summary>
''' Turns numeric transaction kind codes into short and full display labels, and runs two checks
''' that gate posting. KSTR2 and KSTRfull share one layout: a 32-entry table indexed by kind minus
''' one, setting-driven overrides for kinds 24 and 25, sign-dependent labels for kinds 3 and 4, and
''' fixed labels for a few high codes. KSTR2OLD maps another set of codes, sending some of them on
''' to KSTR2. WOLGEMAGAM collects pending closing dates into an ILMAGAM form. JEGOCHECK, when
''' oDr.svFJEGO is 1, collects unsettled items into a frmMisuJego form, and both checks return True
''' when the caller may go on.
''' </summary>
Module MainUt

''' <summary>
''' Returns the short label for a transaction kind. pEA matters only for kinds 3 and 4, where a
''' negative value picks another label. The cases are tested top to bottom, so 0, 24 and 25 are
''' handled before the general range test.
''' </summary>
<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
Function KSTR2(ByVal pKind As Integer, Optional ByVal pEA As Decimal = 0) As String
    ' The upper bound is 31, so the array holds 32 labels, and kind k from 1 to 32 reads strs(k -
    ' 1). The whole table is fetched again on every call, even when the chosen branch returns a
    ' fixed label.
    Dim strs(31) As String
	strs(0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815874)
	strs(1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815882)
	strs(2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815890)
	strs(3) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815898)
	strs(4) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815906)
	strs(5) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815914)
	strs(6) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815922)
	strs(7) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815930)
	strs(8) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815938)
	strs(9) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815946)
	strs(10) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815954)
	strs(11) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815962)
	strs(12) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815970)
	strs(13) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815978)
	strs(14) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815986)
	strs(15) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2815994)
	strs(16) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816002)
	strs(17) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816010)
	strs(18) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816018)
	strs(19) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816026)
	strs(20) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816034)
	strs(21) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816042)
	strs(22) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816050)
	strs(23) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816058)
	strs(24) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816068)
	strs(25) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816078)
	strs(26) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816086)
	strs(27) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816094)
	strs(28) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816102)
	strs(29) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816110)
	strs(30) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816118)
	strs(31) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816126)

    Select Case pKind
        Case 0
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816136)
        Case 24
			' The alternate label is used only when util.cfg숫자 returns exactly 1 for this setting.
			' Any other value falls back to the table, which is strs(23) for kind 24 and strs(24)
			' for kind 25.
			If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816212), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816228), "") = 1 Then Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816234) Else Return strs(pKind - 1)
        Case 25
			If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816242), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816258), "") = 1 Then Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816264) Else Return strs(pKind - 1)
        ' Every remaining kind up to 32 except 0, 24 and 25 lands here. The table covers only
        ' kinds 1 to 32, so callers are expected to pass kinds in that range.
        Case Is <= 32
            ' pEA defaults to 0, so callers that omit it always get the table label. With pEA =
            ' -1, kind 3 gets its own label instead of strs(2), while kind 5 still gets strs(4).
            If pEA < 0 Then
                Select Case pKind
                    Case 3
						Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816148)
                    Case 4
						Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816156)
                    Case Else
                        Return strs(pKind - 1)
                End Select
            Else
                Return strs(pKind - 1)
            End If
        ' Kinds 88, 89 and 96 to 99 have fixed labels outside the table. Kinds 80 and 81 are not
        ' listed here, so unlike in KSTRfull they fall to the default label below.
        Case 88
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816164)
        Case 89
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816172)
        Case 99
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816180)
        Case 98
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816188)
        Case 97
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816196)
        Case 96
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816204)
        ' Catches every unlisted kind above 32, such as 33 or 100, and returns one shared default
        ' label.
        Case Else
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816272)
    End Select
End Function

''' <summary>
''' Full-length counterpart of KSTR2, with the same branch order and the same pEA rule for kinds 3
''' and 4. It uses its own lookup keys for every label and for the kind 24 and 25 settings, and it
''' adds fixed labels for kinds 80 and 81.
''' </summary>
<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
Function KSTRfull(ByVal pKind As Integer, Optional ByVal pEA As Decimal = 0) As String
    Dim strs(31) As String
	strs(0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816284)
	strs(1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816302)
	strs(2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816322)
	strs(3) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816340)
	strs(4) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816358)
	strs(5) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816376)
	strs(6) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816394)
	strs(7) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816414)
	strs(8) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816434)
	strs(9) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816454)
	strs(10) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816474)
	strs(11) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816494)
	strs(12) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816512)
	strs(13) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816536)
	strs(14) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816560)
	strs(15) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816580)
	strs(16) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816600)
	strs(17) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816620)
	strs(18) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816640)
	strs(19) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816660)
	strs(20) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816680)
	strs(21) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816704)
	strs(22) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816724)
	strs(23) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816744)
	strs(24) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816768)
	strs(25) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816792)
	strs(26) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816812)
	strs(27) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816832)
	strs(28) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816852)
	strs(29) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816872)
	strs(30) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816892)
	strs(31) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816910)


    Select Case pKind
        Case 0
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816932)
        Case 24
			' As in KSTR2, the override applies only when the setting reads exactly 1. Otherwise
			' kind 24 reads strs(23) and kind 25 reads strs(24).
			If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817132), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817148), "") = 1 Then Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817154) Else Return strs(pKind - 1)
        Case 25
			If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817172), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817188), "") = 1 Then Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817194) Else Return strs(pKind - 1)
        Case Is <= 32
            If pEA < 0 Then
                Select Case pKind
                    Case 3
						Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816944)
                    Case 4
						Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816962)
                    Case Else
                        Return strs(pKind - 1)
                End Select
            Else
                Return strs(pKind - 1)
            End If
        Case 80
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816980)
        Case 81
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2816998)
        Case 88
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817016)
        Case 89
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817034)
        Case 99
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817052)
        Case 98
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817070)
        Case 97
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817088)
        Case 96
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817110)
        Case Else
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817212)
    End Select
End Function

''' <summary>
''' Maps kind codes to labels. Codes 1 to 10 and 97 to 99 go through KSTR2 without pEA, so kinds 3
''' and 4 always get their non-negative labels here. Several other codes share a label in pairs, and
''' any unlisted code, including 0, 80, 81, 88, 89 and 96, gets one default.
''' </summary>
<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
Function KSTR2OLD(ByVal MKIND As Integer) As String

    Select Case MKIND
        Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 97, 98, 99
            ' 옛날 코드
            Return KSTR2(MKIND)
        Case 11, 21
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817238) ' 반품.
        Case 20, 12 '입고,출고
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817246)
        Case 17 '선입금
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817254)
        Case 18 '외상매출
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817262)
        Case 19, 28
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817270)
        Case 22, 29
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817278)
        Case 23
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817286) ' 재공용
        ' Unlike in KSTR2, codes 24 and 25 here return one fixed label and never consult the
        ' setting.
        Case 24, 25
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817294)
        Case 26, 27
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817302) ' 재공용
        Case 44
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817310)
        Case 45
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817320)
        Case 46
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817330)
        Case 30, 31
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817340)
        Case 37
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817348)
        Case 32, 33
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817356)
        Case 34
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817364)
        Case 35
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817372)
        Case 36
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817380)
        Case Else
			Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817388)
    End Select
End Function


''' <summary>
''' Finds pending closing dates and, if any exist, runs the closing through an ILMAGAM form. It
''' returns True when nothing is pending or when the form ends with DialogResult.OK, and False
''' otherwise.
''' </summary>
<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
Function WOLGEMAGAM(ByVal ParaConn As OleDb.OleDbConnection, ByVal p날짜지정 As String, ByVal is고속_전표용 As Boolean) As Boolean '선택된 자료의 마감날을 찾는다.

    Dim str상품 As String
    Dim Adapt1 As OleDb.OleDbDataAdapter
    Dim DTab1 As DataTable
    Dim Counter10, qty1 As Integer, ymd As String
    Dim strSQLcode, Today_Ymd As String
    ' Today_Ymd comes from config.x가상시계 rather than the system clock, so the query follows that
    ' configured time. JEGOCHECK uses the system year instead.
    Today_Ymd = util.DTOC(config.x가상시계, False, 0)
    str상품 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817414)
    ' When is고속_전표용 is True, a different column name is used, both inside the query text and when
    ' reading each result row.
    If is고속_전표용 = True Then
		str상품 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817428)
    End If
    ' p날짜지정 chooses one of three queries. One lookup value brings the full Today_Ymd into the
    ' query. An empty string or a second lookup value builds it from the prefix and column alone.
    ' Any other value is written into the query text itself.
    Select Case p날짜지정
        Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817434)
			strSQLcode = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817450) & str상품 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817514) & util.drLEFT(Today_Ymd, 2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817528) & str상품 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817544) & Today_Ymd & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817552) & str상품 & ""
        Case "", ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817578)
			strSQLcode = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817588) & str상품 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817652) & util.drLEFT(Today_Ymd, 2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817666) & str상품 & ""
        Case Else
			' Each single quote in the caller's value is doubled before it is inserted, so a value
			' such as 12'3 is written as 12''3.
			strSQLcode = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817692) & str상품 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817756) & util.drLEFT(Today_Ymd, 2) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817770) & str상품 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817786) & p날짜지정.Replace("'", "''") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817796) & str상품 & ""
    End Select
    Adapt1 = New OleDb.OleDbDataAdapter(strSQLcode, ParaConn)
    ' There is no Try around Fill, so a failing query throws to the caller instead of returning
    ' False. Fill opens ParaConn if it is closed and closes it again afterwards.
    DTab1 = New DataTable : Adapt1.Fill(DTab1)
    Dim dlg As New ILMAGAM
    For Counter10 = 0 To DTab1.Rows.Count - 1
        ymd = DTab1.Rows(Counter10).Item(str상품)
        ' Only values exactly 8 characters long after trimming are queued into dlg.aDateStat and
        ' counted. Blank, shorter or longer values are skipped, and the untrimmed value is what
        ' gets added.
        If ymd.Trim.Length = 8 Then util.arrStrADD(dlg.aDateStat, ymd) : qty1 += 1
    Next Counter10
    ' qty1 counts the accepted dates, so the form is used only when at least one date qualified.
    If qty1 > 0 Then
        dlg.is강제총결산 = True
        dlg.is고속_전표용 = is고속_전표용
        ' Both statements after Then belong to the single-line If. NO_IYARR is set and lb안내 is
        ' hidden together whenever svILGE_IG is at least 1 or is고속_전표용 is True.
        If config.svILGE_IG >= 1 Or is고속_전표용 = True Then dlg.NO_IYARR = True : dlg.lb안내.Visible = False
        ' A setting value of 2 shows the form modally so the user drives the closing. Any other
        ' value calls dlg.ILMAGANG directly without showing the form.
        If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817822), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817846), "") = 2 Then dlg.ShowDialog() Else dlg.ILMAGANG()
        ' Both paths are judged by dlg.DialogResult, so the direct ILMAGANG path returns True only
        ' if it leaves DialogResult set to OK.
        Dim isOK As Boolean = (dlg.DialogResult = Windows.Forms.DialogResult.OK)
        dlg.Dispose()
        Return isOK
    Else : dlg.Dispose() : Return True
    End If
End Function

''' <summary>
''' Runs only when oDr.svFJEGO is 1. It queries the current year's data for rows whose checked value
''' is 0, and if any are found it hands them to frmMisuJego and returns the result of F무화면실행.
''' </summary>
<System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
Function JEGOCHECK(ByVal oDr As VelnoLia.Dr_Web, ByVal al처리품목 As ArrayList, ByVal al처리지점 As ArrayList) As Boolean ' 정확한 재고 체크 
    ' Any svFJEGO value other than exactly 1 skips the check and lets the caller go on.
    If oDr.svFJEGO <> 1 Then Return True
    Dim strsql As String, Adapt1 As OleDb.OleDbDataAdapter, DTab2 As DataTable, ii As Integer

    ' The year comes from util.cYY applied to the system date, so this query follows the PC clock
    ' rather than config.x가상시계.
    strsql = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817852) & util.cYY(Today.Year) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817944)

    ' The adapter is built from oDr.ConnStr, so it opens its own connection for the fill. Any
    ' error is shown to the user in a message box and reported as False.
    Try : Adapt1 = New OleDb.OleDbDataAdapter(strsql, oDr.ConnStr) : DTab2 = New DataTable : Adapt1.Fill(DTab2)
    Catch ex As Exception : MsgBox(ex.Message) : Return False : End Try

    Dim dlg As New frmMisuJego
    For ii = 0 To DTab2.Rows.Count - 1
        ' A row is kept only when its first named column reads 0 through util.NullToNum. For each
        ' kept row, util.drLEFT cuts five characters from the second column, and that value is
        ' queued in dlg.aMisuStat.
        If util.NullToNum(DTab2.Rows(ii).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817980))) = 0 Then util.arrStrADD(dlg.aMisuStat, util.drLEFT(CStr(DTab2.Rows(ii).Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2817992))), 5))
    Next ii
    ' The form runs only when at least one row was queued. With none, the check passes without
    ' showing anything.
    If dlg.aMisuStat.Length > 0 Then
        ' Missing lists are replaced with empty ones, so dlg.al처리품목 is never Nothing when F무화면실행
        ' runs.
        If al처리품목 Is Nothing Then al처리품목 = New ArrayList
        If al처리지점 Is Nothing Then al처리지점 = New ArrayList
        dlg.al처리품목 = al처리품목
        ' The result of F무화면실행 becomes this check's result, so whether the caller goes on depends
        ' on what that form reports.
        Dim isPass As Boolean = dlg.F무화면실행(oDr)
        dlg.Dispose()
        Return isPass
    Else : dlg.Dispose() : Return True
    End If
End Function
End Module
