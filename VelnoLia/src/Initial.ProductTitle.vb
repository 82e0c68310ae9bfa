Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Management
Imports System.Web
Imports dznet.dzEncrypt
Imports Microsoft.Office

Partial Module Initial

    Public Sub F제품명메인폼상단표시()
        ' When n광고시기확인 returns True the sub exits at once, so neither the language nor the title
        ' is changed.
        If n광고시기확인(10568) Then
            Exit Sub
        End If

        ' Language detection is skipped for one MAINWORK value. Otherwise the first search string
        ' found in cMainParameter wins, and if neither is found x언어 keeps whatever value it
        ' already had.
        If MAINWORK <> n광고시기엔트리(1930956) Then
            If drAT(n광고시기엔트리(1930962), cMainParameter, False) > 0 Then
                x언어 = n광고시기엔트리(1930968)
            ElseIf drAT(n광고시기엔트리(1930978), cMainParameter, False) > 0 Then
                x언어 = n광고시기엔트리(1930984)
            End If
        End If

        ' Demo and licensed runs check MAINWORK against separate sets of values, so the same
        ' edition can get a different title in each mode.
        If x데모용 Then
            Select Case MAINWORK
                Case n광고시기엔트리(1930992)
                    x제품명 = n광고시기엔트리(1930998)
                Case n광고시기엔트리(1931024)
                    ' Only the first character of cMainParameter, upper-cased, picks the variant,
                    ' so that letter matches in either case.
                    Select Case drLEFT(cMainParameter, 1).ToUpper
                        Case n광고시기엔트리(1931030), n광고시기엔트리(1931036)
                            x제품명 = n광고시기엔트리(1931042)
                        Case Else
                            x제품명 = n광고시기엔트리(1931068)
                    End Select
                Case n광고시기엔트리(1931096)
                    x제품명 = n광고시기엔트리(1931102)
                Case Else
                    ' End stops the whole program as soon as the message box closes, without the
                    ' usual form closing.
                    MsgBox(n광고시기엔트리(1931126))
                    End
            End Select
        Else
            Select Case MAINWORK
                Case n광고시기엔트리(1931156)
                    x제품명 = n광고시기엔트리(1931162)
                Case n광고시기엔트리(1931182)
                    Select Case drLEFT(cMainParameter, 1).ToUpper
                        Case n광고시기엔트리(1931188), n광고시기엔트리(1931194)
                            x제품명 = n광고시기엔트리(1931200)
                        Case Else
                            x제품명 = n광고시기엔트리(1931220)
                    End Select
                Case n광고시기엔트리(1931242)
                    ' xUSERS is placed between two fixed pieces, so the licensed user count
                    ' appears in the title.
                    x제품명 = n광고시기엔트리(1931248) & xUSERS & n광고시기엔트리(1931268)
                Case n광고시기엔트리(1931276)
                    x제품명 = n광고시기엔트리(1931282) & xUSERS & n광고시기엔트리(1931310)
                Case n광고시기엔트리(1931318)
                    x제품명 = n광고시기엔트리(1931324) & xUSERS & n광고시기엔트리(1931350)
                Case Else
                    MsgBox(n광고시기엔트리(1931358))
                    End
            End Select
        End If
        ' The title is written only if the main form already exists, but x제품명 is kept either way.
        If Not (n메인폼 Is Nothing) Then n메인폼.Text = x제품명
    End Sub

End Module
