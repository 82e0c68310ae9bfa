' Handles the margin grid and the main search for the form. A change in any of the five combo
' boxes reruns cb출력, and resizing a data row or column of Fp전체여백 copies that size to the others so
' the grid stays uniform. The search button puts the date range in pcn and pco and passes it
' through config.DemoCheck. It then takes the select and order lists from MainUt.NTXSEL, picks a
' stored procedure or a direct query by WORK and the report radio buttons, and hands the SQL to
' disp_spread.
Imports System.Data.OleDb
Imports VelnoLia.frmMAIN
Imports System.Runtime.InteropServices
Imports dzNet
Partial Public Class frmDM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pcn and pco hold the start and end dates as text, and each search handler reassigns them.
    ''' pch is the query prefix for non-NAME work.
    ''' </summary>
    Dim pch As String, pcn As String, pco As String, pcp As Integer, pcq As Integer

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged
        cb출력()
    End Sub

    ''' <summary>
    ''' Only the first resized row is read. Resizing row 0 does nothing, and the loop starts at 1,
    ''' so row 0 keeps its height. For example, setting row 3 to 30 makes rows 1, 2, 4 and later 30
    ''' as well.
    ''' </summary>
    Private Sub Fp전체여백_RowHeightChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp전체여백.RowHeightChanged
        Dim r As Integer, Rpos As Integer, h As Integer

        Rpos = e.RowList(0).Row
        If Rpos < 1 Then Exit Sub '전체

        With Fp전체여백.Sheets(0)
            h = .Rows(Rpos).Height
            For r = 1 To Fp전체여백S.RowCount - 1 '색인행이 1이라면 "For r = 2 To .RowCount - 1"
                If r <> Rpos Then .Rows(r).Height = h
            Next
        End With
    End Sub

    ''' <summary>
    ''' Columns follow the same rule: column 0 is left alone, and a width set on any other column is
    ''' copied to columns 1 onward.
    ''' </summary>
    Private Sub Fp전체여백_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp전체여백.ColumnWidthChanged
        Dim c As Integer, Cpos As Integer, W As Integer

        Cpos = e.ColumnList(0).Column
        If Cpos < 1 Then Exit Sub '전체

        With Fp전체여백.Sheets(0)
            W = .Columns(Cpos).Width
            For c = 1 To Fp전체여백S.ColumnCount - 1
                If c <> Cpos Then .Columns(c).Width = W
            Next
        End With
    End Sub

    ''' <summary>
    ''' Always gives seven parts, each followed by a hyphen, so the result ends in "-". For
    ''' "1234567" it gives "1-2-3-4-5-6-7-".
    ''' </summary>
    Function ConvZip(ByVal cZip As String) As String
        Dim I As Integer
        ConvZip = ""
        For I = 1 To 7
            ConvZip = ConvZip & util.SUBS(cZip, I, 1) & "-"
        Next
    End Function

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Me.Cursor = Cursors.WaitCursor
        Dim OR1 As String, OR2 As String
        Dim SEL As String, ssql As String

        pcn = util.DTOC(Me.dt1.Value, False, 0)
        pco = util.DTOC(Me.dt2.Value, False, 0)
        ' When DemoCheck returns False, the cursor is restored and no query runs.
        If config.DemoCheck(pcn, pco, pcp, pcq, True) = False Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        Dim NTXSEL() As String
        NTXSEL = MainUt.NTXSEL(WORK, Me.cb거래처정렬.SelectedIndex + 1, Me.tb거래처시작범위.Text, Me.tb거래처끝범위.Text)
        SEL = NTXSEL(0)
        OR1 = NTXSEL(1)
        OR2 = NTXSEL(2)
        ' For NAME work, four tb거래처 columns are cut from both the select and order lists. Each
        ' pattern carries its comma, so the remaining list stays comma-separated.
        If WORK = "NAME" Then
            SEL = util.STRT(SEL, "tb거래처.사업자번호,", "")
            SEL = util.STRT(SEL, "tb거래처.가상여부,", "")
            SEL = util.STRT(SEL, ",tb거래처.품명", "")
            SEL = util.STRT(SEL, ",tb거래처.대표자명", "")
            OR1 = util.STRT(OR1, "tb거래처.사업자번호,", "")
            OR1 = util.STRT(OR1, "tb거래처.가상여부,", "")
            OR1 = util.STRT(OR1, ",tb거래처.품명", "")
            OR1 = util.STRT(OR1, ",tb거래처.대표자명", "")

            ' Both the receivable and payable modes first need MainUt.MISUCHECK to pass for the
            ' end date.
            If rd미지급금.Checked Or rd미수금.Checked Then
                If MainUt.MISUCHECK("NAME", pco, Nothing) = False Then
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
                If rd미수금.Checked = True Then
                    ' The first SP_TEST1 argument picks the mode: 1 here, 2 for 미지급금 and 0 for the
                    ' 거래처 balance. SEL and OR1 are passed as quoted text.
                    ssql = " exec SP_TEST1 1,  '" & util.cYY(pcq) & "'," & kind시작.Value & "," & kind끝.Value & ",'" & SEL & "','" & OR1 & "'"

                Else
                    ssql = " exec SP_TEST1 2,  '" & util.cYY(pcq) & "'," & kind시작.Value & "," & kind끝.Value & ",'" & SEL & "','" & OR1 & "'"

                End If
            Else
                If rd계산서.Checked = True Then
                    Dim strExternalCond As String = ""
                    ' A null 전자계산서구분 counts as 0, so only rows marked 2 are excluded.
                    If Me.ck전자계산서발행건제외.Checked Then
                        strExternalCond = "(isNull(tb계산서마스터.전자계산서구분,0) <> 2) AND"
                    End If
                    ssql = " SELECT  FROM tb계산서마스터 INNER JOIN tb거래처 ON tb계산서마스터.거래처코드=tb거래처.코드 INNER JOIN   tb거래내역 ON tb계산서마스터.전표번호=tb거래내역.전표번호 " & _
         " WHERE  (tb거래내역.일자>='" & util.YEAR4(pcn) & "') AND (tb거래내역.일자<='" & util.YEAR4(pco) & "') AND " & _
         " " & strExternalCond & " (tb계산서마스터.종류 >= '" & kind시작.Value & "')  AND (tb계산서마스터.종류 <= '" & kind끝.Value & "') " & _
         " GROUP BY " & SEL & " ORDER BY  " & OR1
                Else
                    'rd거래처잔액
                    ssql = " exec SP_TEST1 0, '" & util.cYY(pcq) & "'," & kind시작.Value & "," & kind끝.Value & ",'" & SEL & "'," & "'" & OR1 & "'"

                End If
            End If
        Else
            ' Any WORK other than NAME appends the two lists straight onto pch.
            ssql = "" & pch & "" & SEL & "" & OR1
        End If
        disp_spread(ssql)
        Me.Cursor = Cursors.Arrow

    End Sub
End Class
