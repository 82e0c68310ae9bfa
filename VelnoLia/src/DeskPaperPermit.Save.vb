' Writes edited grid rows back to tb_DeskPaperPermit_SJ and turns valid rows into an Excel
' shipping sheet, then marks those requests as ordered. It also provides row checks, the detail
' labels and an Excel column-letter helper. Grid edits only set bF_Changed, and F승인완료 acts only
' while that flag is set. Both F승인완료 and bt택배엑셀_Click update one database row per request number,
' clear the flag, and reload the list through F재조회. Option Strict Off allows the late-bound cell
' comparisons and the text-to-number assignments used throughout.
Option Strict Off

Imports VelnoLia.MainUt
Imports VelnoLia.config
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.IO
Imports FarPoint.Win.Spread

Partial Public Class DeskPaperPermit

   Inherits System.Windows.Forms.Form
   ''' <summary>
   ''' Gates the two checkbox handlers below, which do nothing while this is False.
   ''' </summary>
   Dim bF_Loaded As Boolean
   ''' <summary>
   ''' Set by the combo and button cell handlers, and cleared after each write-back and each Excel
   ''' order.
   ''' </summary>
   Dim bF_Changed As Boolean

   ''' <summary>
   ''' Load assigns the same fp유틸 instance as ghx, so f.pos uses ghx's column names.
   ''' </summary>
   Dim f As fp유틸


   Private Sub F승인완료()
      If Not bF_Changed Then Exit Sub

      Dim i As Integer
      Dim n As Integer
      Dim dap As OleDbDataAdapter
      Dim cb As OleDbCommandBuilder
      Dim ds As DataTable
      Dim cn As OleDbConnection

      For i = 0 To FpS.RowCount - 1
         If FpS.Cells(i, f.pos(fld.입력구분, True, True)).Text = "1" Then
            ' The cell text is converted to Integer implicitly, so a blank or non-numeric 접수번호
            ' throws here.
            n = FpS.Cells(i, f.pos(fld.접수번호, True, True)).Text
            ' A new connection, adapter and command builder are made for each row. The builder
            ' derives the UPDATE from this single-table SELECT, and Fill opens and closes the
            ' connection itself.
            cn = New OleDbConnection(config.HostConnStr)
            dap = New OleDbDataAdapter("select * from tb_DeskPaperPermit_SJ where 접수번호= " & n, cn)
            cb = New OleDbCommandBuilder(dap)
            ds = New DataTable
            dap.Fill(ds)
            If ds.Rows.Count > 0 Then
               With ds.Rows(0)
                  .Item(fld.승인상태) = FpS.Cells(i, f.pos(fld.승인상태, True, True)).Text
                  ' A ticked 승인일 cell stamps NOW10분단위, and an unticked one clears the date.
                  If FpS.Cells(i, f.pos(fld.승인일, True, True)).Value = True Then
                     .Item(fld.승인일) = NOW10분단위
                  Else
                     .Item(fld.승인일) = ""
                  End If
                  .Item(fld.상품구분) = FpS.Cells(i, f.pos(fld.상품구분, True, True)).Text
                  .Item(fld.제품명) = FpS.Cells(i, f.pos(fld.제품명, True, True)).Text
                  .Item(fld.모델명) = FpS.Cells(i, f.pos(fld.모델명, True, True)).Text
                  .Item(fld.제조사) = FpS.Cells(i, f.pos(fld.제조사, True, True)).Text
                  .Item(fld.거래처ID) = FpS.Cells(i, f.pos(fld.거래처ID, True, True)).Text
                  .Item(fld.회사명) = FpS.Cells(i, f.pos(fld.회사명, True, True)).Text
                  .Item(fld.담당자명) = FpS.Cells(i, f.pos(fld.담당자명, True, True)).Text
                  .Item(fld.규격) = FpS.Cells(i, f.pos(fld.규격, True, True)).Text
                  .Item(fld.전화번호) = FpS.Cells(i, f.pos(fld.전화번호, True, True)).Text
                  .Item(fld.주소) = FpS.Cells(i, f.pos(fld.주소, True, True)).Text
                  .Item(fld.의뢰전화) = FpS.Cells(i, f.pos(fld.의뢰전화, True, True)).Text
                  .Item(fld.의뢰서ID) = FpS.Cells(i, f.pos(fld.의뢰서ID, True, True)).Text
                  ' 단가 is stored as the number drVAL reads from the cell, not as the text.
                  .Item(fld.단가) = Util.drVAL(FpS.Cells(i, f.pos(fld.단가, True, True)).Text, True)
                  .Item(fld.수정남녀) = FpS.Cells(i, f.pos(fld.수정남녀, True, True)).Text
                  ' 입력 records the branch name followed by the formatted virtual clock.
                  .Item(fld.입력) = xJIGWON명 & " " & Format(config.x가상시계, "#0000-00-00 00:00")
                  dap.Update(ds)
               End With
            End If
         End If
      Next i

      ' The flag is cleared only after every marked row has been processed, so an exception
      ' part-way through leaves it set.
      bF_Changed = False

      F재조회()
   End Sub

   Private Sub ck전체보기_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck전체보기.CheckedChanged
      If Not bF_Loaded Then Exit Sub

      ' The date pickers are locked only when a partner code is set and not viewing all, matching
      ' the query's no-date-range case.
      If p거래처코드 > 0 AndAlso Not ck전체보기.Checked Then
         dt1.Enabled = False
         dt2.Enabled = False
      Else
         dt1.Enabled = True
         dt2.Enabled = True
      End If

      If ck전체보기.Checked Then
         bt주문.Enabled = False
         tb거래처.Text = ""
      End If

      F재조회()
   End Sub

   ''' <summary>
   ''' Clears the 출력 checkbox in column 0 for every row.
   ''' </summary>
   Private Sub bt인쇄해제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄해제.Click
      For i As Integer = 0 To FpS.RowCount - 1
         FpS.Cells(i, 0).Value = False
      Next
   End Sub

   Private Sub F화면관리(ByVal i행 As Integer)
      If FpS.RowCount <= 0 Then Exit Sub

      lb상호.Text = FpS.Cells(i행, f.pos(fld.회사명, True, True)).Text
      ' The approval code label is blanked when drLEFT's five-character prefix of the company name
      ' equals 약국개설.
      If Util.drLEFT(lb상호.Text, 5) = "약국개설" Then
         lb승인코드.Text = ""
      Else
         lb승인코드.Text = FpS.Cells(i행, f.pos(fld.승인일, True, True)).Text
      End If
   End Sub

   Private Function F윈용파일_다운() As Boolean
      F윈용유틸다운로드()
      ' Returns at once once both DLLs exist after F윈용유틸다운로드. Otherwise the missing files are
      ' fetched over k_FTP from 화상접수.
      If File.Exists(XDIR & "cdunzip32.dll") AndAlso File.Exists(XDIR & "Kisa_SEED.dll") Then Return True

      Dim ftp As New k_FTP
      ftp.ChangeDirectory("화상접수")

      If Not File.Exists(XDIR & "cdunzip.dll") Then ftp.DownloadFile("cdunzip.dll")

      ' When cdunzip32.zip is already present, nothing more is done and True is returned.
      If Not File.Exists(XDIR & "cdunzip32.zip") Then
         MsgBox("프로그램 수정등으로 인해서" & vbCrLf & " 다운로드 할 자료가 있습니다.", MsgBoxStyle.Information, "다운로드")
         lb다운로드중.Visible = True
         Cursor = Cursors.WaitCursor

         Try
            ftp.DownloadFile("cdunzip32.zip")
            ' The progress handler is attached before the unzip settings are applied, so the
            ' configured run can report to it.
            AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf Me.CDBUnZip_OnFileProgress
            With CdUnZipNET1
               .OverwriteFlag = True
               .MinorStatusFlag = True
               .MessageCallbackFlag = True
               .UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.UZSO_Memory Or _
                           CDUnZipNET.UNZIPSUBOPTION.UZSO_Skip
               .ZIPFile = XDIR & "cdunzip32.zip"
               .Filespec = ""
               .Destination = XDIR
               .RecurseFlag = False
               .NoDirectoryItemsFlag = True
               .NoDirectoryNamesFlag = True
               .ActionDZ = CDUnZipNET.DUZACTION.DUZACTION_UnZip
            End With
         Catch ex As Exception
            lb다운로드중.Visible = False
            Cursor = Cursors.Arrow
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "원격저장실패")
            Return False
         End Try

         lb다운로드중.Visible = False
         Cursor = Cursors.Arrow
      End If

      Return True
   End Function


   Private Sub Fp_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyDown
      Dim kk As Keys = CType(e.KeyCode, System.Windows.Forms.Keys)
      Select Case kk
         Case Keys.Escape
            e.Handled = True          ' 이벤트를 중지..한번 눌러도 2번의 ESC이벤트가 수행됨
            Me.Close()
         Case Else
            Exit Sub
      End Select
   End Sub

   Private Sub ck승인일기준_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck승인일기준.CheckedChanged
      If Not bF_Loaded Then Exit Sub

      F재조회()
   End Sub


   ''' <summary>
   ''' Any dropdown choice marks the active row's 승인일 cell "승인" and flags the grid for write-back.
   ''' </summary>
   Private Sub Fp_ComboSelChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.ComboSelChange
      Dim iRow As Integer = FpS.ActiveRowIndex
      Dim iCol As Integer = FpS.ActiveColumnIndex

      FpS.Cells(iRow, f.pos(fld.승인일, True, True)).Text = "승인"
      bF_Changed = True
   End Sub

   Private Sub Fp_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.ButtonClicked
      Dim iRow As Integer = FpS.ActiveRowIndex
      Dim iCol As Integer = FpS.ActiveColumnIndex

      ' Only a button in the 상품설명서 column counts; it sets 승인일 to "사본완료".
      If iCol = f.pos(fld.상품설명서, True, True) Then
         FpS.Cells(iRow, f.pos(fld.승인일, True, True)).Text = "사본완료"
         bF_Changed = True
      End If
   End Sub


   Public Function F유효행(ByVal i행 As Integer) As Boolean
      ' Rejects heading rows (입력구분 starting "구분 : "), rows whose 전송대상 is not False, and rows with
      ' a blank company or product.
      If Util.SUBS(FpS.Cells(i행, f.pos(fld.입력구분, True, True)).Text, 1, 5) = "구분 : " _
      OrElse Not FpS.Cells(i행, f.pos(fld.전송대상, True, True)).Value = False _
      OrElse FpS.Cells(i행, f.pos(fld.회사명, True, True)).Text.Trim = "" _
      OrElse FpS.Cells(i행, f.pos(fld.제품명, True, True)).Text.Trim = "" Then _
      Return False

      ' Accepts a row only when its address contains "(". For example, an address that is filled
      ' in but has no parenthesis returns False.
      If FpS.Cells(i행, f.pos(fld.주소, True, True)).Text.Trim <> "" AndAlso Util.drAT("(", FpS.Cells(i행, f.pos(fld.주소, True, True)).Text, False) > 0 Then _
      Return True

      Return False
   End Function

   Public Function F유효행소장님(ByVal i행 As Integer) As Boolean
      ' The same test as F유효행, without the 전송대상 check.
      If Util.SUBS(FpS.Cells(i행, f.pos(fld.입력구분, True, True)).Text, 1, 5) = "구분 : " _
      OrElse FpS.Cells(i행, f.pos(fld.회사명, True, True)).Text.Trim = "" _
      OrElse FpS.Cells(i행, f.pos(fld.제품명, True, True)).Text.Trim = "" Then _
      Return False

      If FpS.Cells(i행, f.pos(fld.주소, True, True)).Text.Trim <> "" AndAlso Util.drAT("(", FpS.Cells(i행, f.pos(fld.주소, True, True)).Text, False) > 0 Then _
      Return True

      Return False
   End Function

   Private Sub bt택배엑셀_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt택배엑셀.Click
      If MsgBox("주문하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

      Dim arr주문 As ArrayList, irow As Integer, 약국코드 As Integer
      arr주문 = New ArrayList
      ' The first pass only counts valid rows so the array can be sized. 약국코드 is then reset to -1
      ' and reused as the row index in the second pass.
      For irow = 0 To FpS.RowCount - 1
         If F유효행(irow) Then
            약국코드 = 약국코드 + 1
         End If
      Next
      If 약국코드 = 0 Then
         Util.SIGN("엑셀파일로 만들 자료가 없습니다.", 2, "안내", True, False, True)
         Exit Sub
      End If

      ' One row per valid grid row and ten columns, 0 to 9, which become sheet columns A to J.
      Dim entries(약국코드 - 1, 9) As String
      약국코드 = -1
      For irow = 0 To FpS.RowCount - 1
         If F유효행(irow) Then
            약국코드 = 약국코드 + 1
            entries(약국코드, 0) = FpS.Cells(irow, f.pos(fld.회사명, True, True)).Text
            entries(약국코드, 1) = FpS.Cells(irow, f.pos(fld.회사명, True, True)).Text
            entries(약국코드, 2) = FpS.Cells(irow, f.pos(fld.전화번호, True, True)).Text
            entries(약국코드, 3) = FpS.Cells(irow, f.pos(fld.주소, True, True)).Text
            entries(약국코드, 4) = FpS.Cells(irow, f.pos(fld.의뢰전화, True, True)).Text
            entries(약국코드, 5) = FpS.Cells(irow, f.pos(fld.제품명, True, True)).Text
            entries(약국코드, 6) = FpS.Cells(irow, f.pos(fld.규격, True, True)).Text
            entries(약국코드, 7) = Util.SUBS(FpS.Cells(irow, f.pos(fld.상품구분, True, True)).Text, 1, 3)
            entries(약국코드, 8) = FpS.Cells(irow, f.pos(fld.제조사, True, True)).Text
            entries(약국코드, 9) = FpS.Cells(irow, f.pos(fld.수정남녀, True, True)).Text

            ' Records the request number so the row can be marked 주문완료 after the sheet is shown.
            arr주문.Add(FpS.Cells(irow, f.pos(fld.접수번호, True, True)).Text)
         End If
      Next

      Dim xlApp As Excel.Application = Nothing
      Try

      Catch ex As Exception
      End Try

      ' xlApp is still Nothing at this point, so a new Excel instance is always started.
      If xlApp Is Nothing Then
         xlApp = New Excel.ApplicationClass
      End If

      If xlApp Is Nothing Then
         MsgBox("Excel을 실행하지 못했습니다.")
         Exit Sub
      End If

      Dim sPath As String = Application.StartupPath & "\Template\택배샘플엑셀.xls"
      ' F컬럼문자(10) gives "J", so three rows fill A1:J3.
      Dim sRange As String = F컬럼문자(entries.GetUpperBound(1) + 1)

      Dim xlBook As Excel.Workbook = xlApp.Workbooks.Add()
      Dim xlSheet As Excel.Worksheet = xlApp.Worksheets.Add()
      xlSheet.Name = "택배자료"

      ' The text format is set first so values such as phone numbers are stored as text rather
      ' than converted to numbers.
      xlSheet.get_Range("A1", sRange & (1 + entries.GetUpperBound(0))).NumberFormat = "@"
      xlSheet.get_Range("A1", sRange & (1 + entries.GetUpperBound(0))).Value = entries

      xlSheet.Cells.EntireColumn.AutoFit()
      xlApp.Visible = True

      ' Every collected request is set to 주문완료 with the branch and time stamp once Excel is
      ' visible.
      For irow = 0 To arr주문.Count - 1
         Dim n접수번호 As Integer = CInt(arr주문(irow))
         Dim cn As OleDbConnection = New OleDbConnection(config.HostConnStr)
         Dim dap As OleDbDataAdapter = New OleDbDataAdapter("select * from tb_DeskPaperPermit_SJ where 접수번호= " & n접수번호, cn)
         Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(dap)
         Dim ds As DataTable = New DataTable
         dap.Fill(ds)
         If ds.Rows.Count > 0 Then
            With ds.Rows(0)
               .Item(fld.승인상태) = "주문완료"
               .Item(fld.입력) = config.xJIGWON명 & " " & Format(config.x가상시계, "#0000-00-00 00:00")
               dap.Update(ds)
            End With
         End If
      Next

      bF_Changed = False
      F재조회()
   End Sub

   ''' <summary>
   ''' Converts a 1-based column number to Excel letters, with drMOD giving the remainder by 26. For
   ''' example, 28 gives 1 and 2, which is "AB". For 52 the remainder is 0, so the pair becomes 1
   ''' and 26, which is "AZ". For 26 the pair becomes 0 and 26, and since 26 ≤ 26 only "Z" is
   ''' returned.
   ''' </summary>
   Public Function F컬럼문자(ByVal nCol갯수 As Integer) As String
      Dim 문자1 As Integer
      Dim 문자2 As Integer

      문자1 = CInt(Int(nCol갯수 / 26))
      문자2 = CInt(Util.drMOD(nCol갯수, 26))
      If 문자2 = 0 Then
         문자1 = 문자1 - 1
         문자2 = 26
      End If
      If nCol갯수 <= 26 Then
         Return Chr(64 + 문자2)
      Else
         Return Chr(64 + 문자1) & Chr(64 + 문자2)
      End If
   End Function

End Class
