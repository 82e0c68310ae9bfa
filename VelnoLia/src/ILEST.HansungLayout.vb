Option Strict Off
Option Explicit On

Imports VelnoLia.frmMain
Imports FarPoint.Win.Spread
Imports dbUtil
Imports VelnoLia.dz.Reports

Partial Public Class ILEST
    Inherits System.Windows.Forms.Form
	
    Private Sub F한성()
        Dim vLink As OleDb.OleDbConnection
        Dim I As Integer

        Dim vCaption As Object = "전표출력"
        ' A relative name, so it is resolved against the process's current working directory.
        If Not System.IO.File.Exists(vCaption & ".XLS") Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            MsgBox("전표출력 문서가 존재하지않습니다", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        frm인쇄 = New frmPRINT

        al독립폼.Add(New Object() {frm인쇄, ""})

        frm인쇄.fp.OpenExcel(vCaption & ".XLS")
        With frm인쇄.fp.Sheets(0)
            .Protect = True
            .DefaultStyle.Locked = True
            .DefaultStyle.CellType = TxtCell
            .RowCount = 19
            .ColumnCount = cXLS("K") + 1
        End With

        ' Sheets are removed from the last one down so the remaining indexes stay valid, and only
        ' sheet 0 survives.
        For I = frm인쇄.fp.Sheets.Count - 1 To 1 Step -1
            frm인쇄.fp.Sheets.RemoveAt(I)
        Next

        vLink = New OleDb.OleDbConnection(ConnStr)
        vLink.Open()
        Try

        With frm인쇄.fp.Sheets(0)
            .Cells(rXLS(5), cXLS("A"), rXLS(18), cXLS("F")).CellType = TxtCell
            .Cells(rXLS(5), cXLS("A"), rXLS(18), cXLS("F")).HorizontalAlignment = CellHorizontalAlignment.Center
            ' With no selection SelectedIndex is -1, giving 0, so no case matches and the
            ' template's own date cell is left untouched.
            Select Case cb일자표시.SelectedIndex + 1
                Case 1
                    .Cells(rXLS(5), cXLS("A")).Text = YEAR4(mDate)
                Case 2
                    ' Takes characters 1–4 and 6–7 of the YEAR4 result as the year and month
                    ' parts.
                    .Cells(rXLS(5), cXLS("A")).Text = SUBS(YEAR4(mDate), 1, 4) + "년 " + SUBS(YEAR4(mDate), 6, 2) + "월"
                Case 3
                    .Cells(rXLS(5), cXLS("A")).Text = SUBS(YEAR4(mDate), 1, 4) + "년"
                Case 4
                    ' Cases 4 and 5 both blank the date cell.
                    .Cells(rXLS(5), cXLS("A")).Text = ""
                Case 5 '공백
                    .Cells(rXLS(5), cXLS("A")).Text = ""
                Case 6 '년월일 분리
                    .Cells(rXLS(5), cXLS("A")).Text = SUBS(YEAR4(mDate), 1, 4) + "년 " + SUBS(YEAR4(mDate), 6, 2) + "월 " + SUBS(YEAR4(mDate), 9, 2) + "일"
            End Select
            .Cells(rXLS(5), cXLS("B")).Text = STRZERO(mJunNo, 4)
            .Cells(rXLS(5), cXLS("C")).Text = SaReadFast(vLink, "농기센타", mSa, True)
            .Cells(rXLS(10), cXLS("B")).Text = GuraeReadFast(vLink, "구매처", mCust, False, False)
            .Cells(rXLS(10), cXLS("C")).Text = mCustName
            .Cells(rXLS(11), cXLS("B")).Text = GuraeReadFast(vLink, "구매처", mCust, False, False)
            .Cells(rXLS(11), cXLS("C")).Text = GuraeReadFast(vLink, "구매처", mCust, False, False)
            .Cells(rXLS(12), cXLS("B")).Text = GuraeReadFast(vLink, "구매처", mCust, False, False)
            .Cells(rXLS(12), cXLS("C")).Text = GuraeReadFast(vLink, "구매처", mCust, False, False)
            .Cells(rXLS(14), cXLS("D")).Text = Me.Fps전표.Cells(0, f전표.pos("품번", True, True)).Text
            ' The item number is read as a value here so it can be passed to ItemReadFast as a
            ' key.
            Dim j As Int32 = Me.Fps전표.Cells(0, f전표.pos("품번", True, True)).Value
            Dim k시리얼 As Int32 = Me.Fps전표.Cells(0, f전표.pos("시리얼", True, True)).Value
            Dim 단가 As Decimal = drVAL(Me.Fps전표.Cells(0, f전표.pos("단가", True, True)).Text, True)
            Dim 부가세 As Decimal = drVAL(Me.Fps전표.Cells(0, f전표.pos("부가세", True, True)).Text, True)

            .Cells(rXLS(18), cXLS("B")).Text = ItemReadFast(vLink, "품번", j, False, False)
            ' A 시리얼 of 21 puts the spec in column C, and any other value puts it in D; the unused
            ' column is always blanked.
            If k시리얼 = 21 Then
                .Cells(rXLS(18), cXLS("C")).Text = Me.Fps전표.Cells(0, f전표.pos("규격", True, True)).Text.Trim
                .Cells(rXLS(18), cXLS("D")).Text = ""
            Else
                .Cells(rXLS(18), cXLS("C")).Text = ""
                .Cells(rXLS(18), cXLS("D")).Text = Me.Fps전표.Cells(0, f전표.pos("규격", True, True)).Text.Trim
            End If

            .Cells(rXLS(18), cXLS("F")).Text = Me.Fps전표.Cells(0, f전표.pos("수량", True, True)).Text.Trim
            .Cells(rXLS(18), cXLS("G")).Text = Me.Fps전표.Cells(0, f전표.pos("단위", True, True)).Text.Trim
            .Cells(rXLS(18), cXLS("H")).Text = Me.Fps전표.Cells(0, f전표.pos("비고", True, True)).Text.Trim
            ' The printed total is price plus tax added as Decimal before formatting, e.g. 단가
            ' 100000 and 부가세 10000 give 110000.
            .Cells(rXLS(18), cXLS("J")).Text = TRG(단가 + 부가세, xxPICGUM, "").Trim
        End With

        Finally
            vLink.Close()
        End Try
        Page = 0
        frm인쇄.is그대로찍기모드 = True
        frm인쇄.is계산서 = True

        frm인쇄.is인쇄일시표시 = False
        frm인쇄.Text = vCaption
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

        ' Only a 직출력 setting of 0 makes the window an MDI child of n메인폼, and any other value
        ' leaves it top-level.
        If cfg숫자("직출력", "1", "") = 0 Then
            frm인쇄.MdiParent = n메인폼
        End If


        If is즉시인쇄 = True Then
            frm인쇄.F즉시인쇄()
        Else
            frm인쇄.Show()
        End If

        ' This form closes, while frm인쇄 stays referenced from al독립폼.
        Me.Close()

    End Sub
    Private Sub F증발(ByVal 출력문서명 As String)
        Dim ws As String
        Dim ex As EX_InsertPicturesinExcel
        Dim I As Integer
        Dim D As Integer
        Dim j As Integer
        Dim vx As ArrayList
        Dim vs As String

        Dim isyes As Boolean

        ' Every run writes to this same file, replacing the previous copy.
        ws = XDIR & "전표출력.XLS"

        If System.IO.File.Exists(출력문서명) = False Then
            MsgBox(출력문서명 & "문서가 존재하지않습니다", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        vx = New ArrayList

        ' For a file that is not Excel the scan is skipped and vx stays empty, so no sheet names
        ' are stamped.
        If Fp외부.IsExcelFile(출력문서명) Then
            Try
                Fp외부.Sheets(0).RowCount = 0
                Fp외부.OpenExcel(출력문서명, CType(1025, FarPoint.Excel.ExcelOpenFlags))
                For I = 0 To Fp외부.Sheets.Count - 1
                    isyes = False
                    ' Only rows 0–29 and columns 0–10 are checked, and isyes stops both loops at
                    ' the first non-blank cell so each sheet name is added at most once.
                    For j = 0 To 29
                        For D = 0 To 10
                            If Fp외부.Sheets(I).Cells(j, D).Text.Trim <> "" Then
                                vx.Add(Fp외부.Sheets(I).SheetName)
                                isyes = True
                                Exit For
                            End If
                        Next
                        If isyes = True Then Exit For
                    Next
                    If isyes = True Then
                        ' A sheet with content but a blank A1 aborts the whole run before anything
                        ' is copied.
                        If Fp외부.Sheets(I).Cells(0, 0).Text = "" Then
                            MsgBox("출력문서의 첫셀이 공란입니다. 겸필 첫셀에 Folder1의 구분명이 첫셀에 있어야 한글명으로 찾아요", MsgBoxStyle.Critical, Fp외부.Sheets(I).SheetName)
                            Exit Sub
                        End If
                    End If
                Next
            Catch e As Exception
                MsgBox("외부문서 열다 에러." + e.Message, MsgBoxStyle.Critical, "")
                Exit Sub
            End Try
        End If

        Try
            ' File.Delete does not throw when the file is missing, so the catch is reached only
            ' when deleting or copying fails, for example when a file is locked.
            System.IO.File.Delete(ws)
            System.IO.File.Copy(출력문서명, ws)
        Catch e As Exception
            MsgBox("출력문서가 현재 오픈된 상태입니다. 우선 화면상의 문서를 종료후 다시 시도하세요", MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        For I = 0 To vx.Count - 1
            ExINSHEETNAME1(ws, vx(I))
        Next
        If cfg숫자("뒤로쏜바코드자리수", "0", "") = 1 Then
            ' The barcode text is the STRT form of mDate, a hyphen, and the voucher number
            ' zero-padded by STRZERO to width 5.
            vs = STRT(Me.mDate, "", "") + "-" + STRZERO(Me.mJunNo, 5)
            ex = New EX_InsertPicturesinExcel
            ex.Barcode(ws, vs)
        End If

        ' Opens the copy with the application that Windows associates with its extension.
        Process.Start(ws)

    End Sub

    
End Class
