Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data
Imports System.Data.OleDb
Imports System.Web.HttpUtility
Imports FarPoint.Win
Imports System.Windows.Forms

Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Drawing

Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for cb품목합산인쇄_SelectedIndexChanged: while False, changing the combo does not write the
    ''' setting.
    ''' </summary>
    Dim gs출력 As Boolean

    ''' <summary>
    ''' Running totals, overwritten from the grid on each F거래표광고문구 call in print modes 4 and 8, so
    ''' they always hold the last statement row read.
    ''' </summary>
    Dim T대체후수량 As Decimal
    Dim T대체후중량 As Decimal
    Dim T일반수량 As Decimal
    Dim T일반중량 As Decimal


    Dim T대체2수량 As Decimal
    Dim T대체2중량 As Decimal
    Dim T대체1수량 As Decimal
    Dim T대체1중량 As Decimal

    ''' <summary>
    ''' Escape is marked handled before closing, so the key is not processed further.
    ''' </summary>
    Private Sub FpsDB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Either filter checkbox repaints the search button red on white; no shown code restores its
    ''' colours.
    ''' </summary>
    Private Sub ck사원별_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck사원별.CheckedChanged, ck거래처별.CheckedChanged
        Me.bt검색.BackColor = Color.Red
        Me.bt검색.ForeColor = Color.White
    End Sub


    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        PARTSEL(False)

    End Sub
    ''' <summary>
    ''' Returns one statement's footer text, chosen by cfgPRINT_PR: remarks (with totals in modes 4
    ''' and 8), nothing, the employee's protocol text, or the supplier template filled from SGONG2;
    ''' mode 7 may then override it with the customer's contract note.
    ''' </summary>
    Function F거래표광고문구(ByVal ParamConn As OleDbConnection, ByVal nRowDB As Integer, ByVal mDate As String, ByVal InWorkKind As Integer, ByVal mJunNo As Integer, ByVal mCust As Integer, ByVal mSa As Integer) As String
        Dim SGONG As String
        Dim mcomp As Integer

        Dim SGONG2 As String
        Dim FMEMO As String
        Dim TMEMO As String
        Dim RMEMO As String
        Dim Tmp문자 As String
        Dim IfTTT As String

        mcomp = 0
        SGONG2 = ""
        ' VB's And does not short-circuit, so VIP유료 is evaluated even when mCust is 0.
        If (mCust > 0) And (svRCOMP > 0) And (VIP유료(False) = True) Then
            mcomp = CInt(GuraeReadFast(ParamConn, "select offerid from guraeMT where nid=", mCust, False, False))
        End If
        If mcomp > 0 Then
            ' Twelve supplier lines, each substituted for company mcomp, are joined with tabs into
            ' SGONG2.
            SGONG2 = sv공급자대체(doc_SGONGS, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG1, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG2, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG3, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG4, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG5, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG6, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG7, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG8, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG9, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG10, "", "", False, mcomp) & vbTab & _
                     sv공급자대체(doc_SGONG11, "", "", False, mcomp)
        End If

        ' For kind 26, SGONG2 is rebuilt from the customer's own record with doc_SGONG1–6 between
        ' the fields, replacing any value set just above.
        If (InWorkKind = 26) And (mCust > 0) Then
            SGONG2 = GuraeReadFast(ParamConn, "select Saupja from guraeMT where nid=", mCust, False, False) & _
                    doc_SGONG1 & GuraeReadFast(ParamConn, "select damdang from guraeMT where nid=", mCust, False, False) & _
                    doc_SGONG2 & GuraeReadFast(ParamConn, "select juso0 from guraeMT where nid=", mCust, False, False) & _
                    doc_SGONG3 & GuraeReadFast(ParamConn, "select juso1 from guraeMT where nid=", mCust, False, False) & _
                    doc_SGONG4 & GuraeReadFast(ParamConn, "select uptae from guraeMT where nid=", mCust, False, False) & _
                    doc_SGONG5 & GuraeReadFast(ParamConn, "select upjong from guraeMT where nid=", mCust, False, False) & _
                    doc_SGONG6
        End If

        F거래표광고문구 = ""

        TMEMO = ""
        RMEMO = ""
        FMEMO = ""

        Select Case cfgPRINT_PR
            Case 1, 4, 7, 8

                ' Each call to F대표비고 runs its query again, so these two lines hit the database
                ' twice for one result.
                TMEMO = F대표비고(ParamConn, mDate, InWorkKind, mJunNo, mCust)(0)
                RMEMO = F대표비고(ParamConn, mDate, InWorkKind, mJunNo, mCust)(1)

                ' When this setting is 1, only the first remark is used.
                If cfg숫자(TEZNET, "대표비고3줄출력", "") = 1 Then
                    RMEMO = ""
                End If

                ' A blank first remark means the supplier template is used instead, and RMEMO is
                ' dropped as well.
                If TMEMO.Trim <> "" Then
                    F거래표광고문구 = TMEMO & " " & RMEMO
                Else
                    F거래표광고문구 = sv공급자대체(doc_SGONGU, SGONG2, "", False, 0)
                End If

                If (cfgPRINT_PR = 4) Or (cfgPRINT_PR = 8) Then

                    ' The totals prefix starts with ten spaces. Voucher kinds not listed below get
                    ' only those spaces in front of the remarks.
                    Tmp문자 = SPACE(10)

                    T일반수량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("일반수량", True, True)).Text, True)
                    T대체2수량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("대체2수량", True, True)).Text, True)

                    T대체1수량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("대체1수량", True, True)).Text, True)
                    T대체1중량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("대체1중량", True, True)).Text, True)

                    T일반중량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("일반중량", True, True)).Text, True)
                    T대체2중량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("대체2중량", True, True)).Text, True)

                    T대체후수량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("대체후수량", True, True)).Text, True)
                    T대체후중량 = drVAL(Me.FpsDB.Cells(nRowDB, fpDB유틸.pos("대체후중량", True, True)).Text, True)

                    ' Kinds 1, 3, 19 and 22 take the quantity columns; kinds 2, 4 and 23 take the
                    ' weight columns.
                    Select Case InWorkKind
                        Case 1, 3, 19, 22
                            If cfgPRINT_PR = 8 Then
                                ' For example, with T일반수량 12, T대체1수량 3 and T대체1중량 4.5, and TRG
                                ' rendering them as 12, 3 and 4.5, the prefix ends with "12 개 / 3
                                ' Kg4.5".
                                Tmp문자 = Tmp문자 & " " & TRG(T일반수량, xxPICGUM).Trim & " 개 / " & TRG(T대체1수량, xxPICGUM).Trim & " Kg" & TRG(T대체1중량, xxPICGUM).Trim
                            Else
                                Tmp문자 = Tmp문자 & " " & TRG(T대체후수량, xxPICGUM).Trim & " 개 / " & TRG(T대체2수량, xxPICGUM).Trim & " Kg" & TRG(T일반수량, xxPICGUM).Trim
                            End If

                        Case 2, 4, 23
                            Tmp문자 = Tmp문자 & " " & TRG(T대체후중량, xxPICGUM).Trim & " 개 / " & TRG(T대체2중량, xxPICGUM).Trim & " Kg" & TRG(T일반중량, xxPICGUM).Trim

                    End Select
                    ' The totals go in front of whatever text was chosen above, whether remarks or
                    ' supplier template.
                    F거래표광고문구 = Tmp문자 & " " & F거래표광고문구
                End If

            Case 2
                F거래표광고문구 = ""
                ' The jump lands exactly where the Select would end anyway; Exit1 only matters for
                ' the mode 7 check.
                GoTo Exit1
            Case 5
                If mSa > 0 Then
                    ' With no employee (mSa 0 or less), the result stays empty.
                    F거래표광고문구 = SaReadFast(ParamConn, "select protocol from kosmo.salary where nid=", mSa, True)
                End If
                GoTo Exit1
            Case 6
                F거래표광고문구 = sv공급자대체(doc_SGONGU, SGONG2, "", False, 0)
                GoTo Exit1
            Case Else
                F거래표광고문구 = sv공급자대체(doc_SGONGU, SGONG2, "", False, 0)
        End Select

Exit1:

        ' Mode 7 has already built the remarks text; a non-blank contract note from the customer
        ' record replaces it entirely.
        If cfgPRINT_PR = 7 Then
            IfTTT = ""

            '[어르신 계약서 비고란 문구]
            If mCust > 0 Then IfTTT = GuraeReadFast(ParamConn, "select skype from guraeMT where nid=", mCust, False, False)

            If IfTTT.Trim <> "" Then
                F거래표광고문구 = IfTTT

            End If
        End If

    End Function


    ''' <summary>
    ''' Returns a two-element array, with empty strings when no MST row matches. Only the first
    ''' matching row is read.
    ''' </summary>
    Function F대표비고(ByVal ParamConn As OleDbConnection, ByVal mDate As String, ByVal InWorkKind As Integer, ByVal mJunNo As Integer, ByVal mCust As Integer) As String()
        Dim mydt As DataTable
        Dim myda As OleDbDataAdapter

        Dim mySQL As String
        Dim FMEMO As String
        Dim TMEMO As String

        FMEMO = ""
        TMEMO = ""


        ' The year of mDate, the kind, the voucher number and the customer number are concatenated
        ' into the SQL as numbers.
        mySQL = "Select nid, kindno, juno, table0, table1, FMEMO, TMEMO from MST where jubun2=" & YEAR4(mDate) & _
                     " and Kindno=" & InWorkKind & _
                     " and juno=" & mJunNo & _
                     " and table1=" & mCust


        myda = New OleDbDataAdapter(mySQL, ParamConn)
        mydt = New DataTable

        myda.Fill(mydt)


        ' When svFS_BALJU is at least 1 and InWorkKind is in this list (ASCAN returning an index
        ' above -1), the pair is (FMEMO, TMEMO), or empty strings when no row matches.
        If (svFS_BALJU >= 1) And (ASCAN(New Integer() {1, 2, 3, 4, 13, _
                                                      16, 17, 18, 20, 21, _
                                                      22, 23}, InWorkKind) > -1) Then

            '입고 매입계산서에서 발주내역을 대표비고로 출력하기 위해서.

            If mydt.Rows.Count > 0 Then
                FMEMO = NullToStr(mydt.Rows(0)("FMEMO"))
                TMEMO = NullToStr(mydt.Rows(0)("TMEMO"))
            Else
                FMEMO = ""
                TMEMO = ""
            End If

        Else
            If mydt.Rows.Count > 0 Then
                FMEMO = NullToStr(mydt.Rows(0)("FMEMO"))
                TMEMO = NullToStr(mydt.Rows(0)("TMEMO"))

            End If

        End If

        F대표비고 = New String() {FMEMO, TMEMO}

    End Function

    Private Sub cb품목합산인쇄_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb품목합산인쇄.SelectedIndexChanged
        ' The setting is stored as the selected index in text form, under the key "품목합산인쇄".
        If gs출력 = False Then Exit Sub
        cfg("품목합산인쇄", CStr(cb품목합산인쇄.SelectedIndex))
    End Sub

    Private Sub bt인쇄_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.ClientSizeChanged

    End Sub
End Class
