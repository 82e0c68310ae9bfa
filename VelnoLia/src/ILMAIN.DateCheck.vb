Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports ed6Ijd6V48tSg9p6EG


Partial Public Class ILMAIN

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when 접수일자 passes every check; a refusal returns False after showing one message
    ''' and leaves the picker unchanged.
    ''' </summary>
    Private Function F일자확인(ByVal 접수일자 As Date) As Boolean

        ' When e6EgGHlmH(9848) is True, every date is refused before any permission or database
        ' work.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9848) = True Then
            SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851188), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851228), True, False, True)
            Return False
        End If

        ' The adapter's Fill opens and closes this connection itself, so no explicit Open is
        ' needed.
        Dim con As New OleDbConnection(ConnStr)
        Dim sql As String
        Dim ret As Boolean
        Dim da As OleDbDataAdapter
        Dim dt As DataTable

        ret = True

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1850896), 77, "") = False Then
            ' The same-day count runs only for the x가상시계 day; any other date goes straight to the
            ' period checks.
            If 접수일자.Date = x가상시계.Date Then
                sql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1850904) & cYY(접수일자.Year) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1850954) & DTOC(접수일자, False, 0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(1850986)
                da = New OleDbDataAdapter(sql, con)
                dt = New DataTable
                da.Fill(dt)
                ' The first cell of the query result is read as a count, and any value above zero
                ' refuses the date.
                If dt.Rows(0).Item(0) > 0 Then
                    SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1850992), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851044), True, False, True)
                    ret = False
                Else
                    ret = True
                End If
            End If
        End If

        ' Exit Function returns the function's implicit value, which is still False here, so a
        ' same-day refusal ends the checks.
        If ret = False Then Exit Function

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851056), 25, "") = False Then
            If svSP_EDATE.Length > 0 Then
                ' Dates on or before the stored svSP_EDATE are refused; an empty svSP_EDATE turns
                ' this check off.
                If 접수일자.Date <= CTOD(svSP_EDATE) Then
                    SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851064), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851110), True, False, True)
                    ret = False
                    Exit Function
                End If
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851122), 28, "") = False Then
            ' Each past-day check blocks dates at or before N days back, so the windows nest: with
            ' x가상시계 on the 10th, the 8th is refused here (at or before the 9th), and a user
            ' passing check 28 but not 29 would still be stopped by the next block.
            If (접수일자.Date <= x가상시계.AddDays(-1).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851130), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851168), True, False, True)
                ret = False
                Exit Function
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851180), 29, "") = False Then
            If (접수일자.Date <= x가상시계.AddDays(-2).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851188), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851228), True, False, True)
                ret = False
                Exit Function
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851240), 30, "") = False Then
            If (접수일자.Date <= x가상시계.AddDays(-3).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851248), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851288), True, False, True)
                ret = False
                Exit Function
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851300), 31, "") = False Then
            If (접수일자.Date <= x가상시계.AddDays(-4).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851308), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851348), True, False, True)
                ret = False
                Exit Function
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851360), 32, "") = False Then
            ' Future checks mirror the past ones, refusing dates at least 1, 2 or 3 days ahead,
            ' such as the 11th against an x가상시계 day of the 10th.
            If (접수일자.Date >= x가상시계.AddDays(1).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851368), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851406), True, False, True)
                ret = False
                Exit Function
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851418), 33, "") = False Then
            If (접수일자.Date >= x가상시계.AddDays(2).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851426), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851464), True, False, True)
                ret = False
                Exit Function
            End If
        End If


        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851476), 34, "") = False Then
            If (접수일자.Date >= x가상시계.AddDays(3).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851484), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851524), True, False, True)
                ret = False
                Exit Function
            End If
        End If

        Dim i As String

        ' The earlier-year warning uses the x서버시계 year rather than x가상시계, and it never refuses the
        ' date.
        If 접수일자.Year < x서버시계.Year Then

            i = cfgRead(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851536), "", "")

            ' The stored value is the server date saved by an earlier Yes, so after a Yes the
            ' question is not asked again that day; a No leaves it to be asked again.
            If i <> DTOC(x서버시계, False, 0) Then
                sql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1851558)
                If MsgBox(sql, MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852198)) = vbYes Then
                    cfg(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852216), DTOC(x서버시계, False, 0))
                End If
            End If

        End If


        ' Reached only when no check refused, whatever the answer to the question above.
        Return True

    End Function

    ''' <summary>
    ''' Checks the dt날짜 picker value with the same rules except the same-day count; msg decides
    ''' whether a refusal also resets the picker and calendar.
    ''' </summary>
    Private Function F날짜선택확인(Optional msg As Boolean = True) As Boolean

        Dim cret As Boolean
        Dim ret As Boolean
        Dim i As String

        ' Jumping from here leaves ret at its default False, so the date counts as refused and,
        ' with msg True, the picker is reset.
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(9852) = True Then
            GoTo 끝
        End If

        ret = True

        If ret = False Then GoTo 끝

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852238), 25, "") = False Then
            If svSP_EDATE.Length > 0 Then
                If dt날짜.Value.Date <= CTOD(svSP_EDATE) Then
                    SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852246), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852292), True, False, True)
                    ret = False
                    GoTo 끝
                End If
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852304), 28, "") = False Then
            ' The same nested windows as in F일자확인 apply, measured from x가상시계; every refusal sets
            ' ret False and jumps to the shared exit.
            If (dt날짜.Value.Date <= x가상시계.AddDays(-1).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852312), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852350), True, False, True)
                ret = False
                GoTo 끝
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852362), 29, "") = False Then
            If (dt날짜.Value.Date <= x가상시계.AddDays(-2).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852370), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852410), True, False, True)
                ret = False
                GoTo 끝
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852422), 30, "") = False Then
            If (dt날짜.Value.Date <= x가상시계.AddDays(-3).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852430), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852470), True, False, True)
                ret = False
                GoTo 끝
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852482), 31, "") = False Then
            If (dt날짜.Value.Date <= x가상시계.AddDays(-4).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852490), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852530), True, False, True)
                ret = False
                GoTo 끝
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852542), 32, "") = False Then
            If (dt날짜.Value.Date >= x가상시계.AddDays(1).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852550), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852588), True, False, True)
                ret = False
                GoTo 끝
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852600), 33, "") = False Then
            If (dt날짜.Value.Date >= x가상시계.AddDays(2).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852608), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852646), True, False, True)
                ret = False
                GoTo 끝
            End If
        End If

        If ChkPass(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852658), 34, "") = False Then
            If (dt날짜.Value.Date >= x가상시계.AddDays(3).Date) Then
                SIGN(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852666), 2, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852706), True, False, True)
                ret = False
                GoTo 끝
            End If
        End If


        If dt날짜.Value.Year < x서버시계.Year Then
            i = cfgRead(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852718), "", "")
            If i <> DTOC(x서버시계, False, 0) Then
                Dim msg1 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(1852740)
                If MsgBox(msg1, MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(1853380)) = vbYes Then
                    cfg(enOkNhWuVuCNOPbMVj.eaFkVdCf4(1853398), DTOC(x서버시계, False, 0))
                End If
            End If
        End If


        ' Success returns before the shared exit, so the picker keeps the chosen date.
        Return True

끝:
        ' With msg False the caller gets only the result, and the picker keeps the refused date.
        If msg = False Then
            Return ret
        End If

        If ret = False Then
            ' The picker goes back to the x가상시계 day and the calendar is redrawn from that value,
            ' so the picker and calendar show the same date.
            dt날짜.Value = x가상시계.Date
            m달력그리드.F달력표시(dt날짜.Value, True, False)
            Return False
        End If

        Return cret

    End Function

End Class
