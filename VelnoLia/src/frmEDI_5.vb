Imports config
Imports System.Threading
Imports System.IO

Partial Public Class frmEDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' th수주입고 holds the background thread started after an Excel load; pit holds the issue-type code
    ''' for the scanner row being converted; pjm is False when EDI수주입고처리 runs on that thread after an
    ''' Excel load and True when EDI수주입고처리 runs directly after a scanner conversion.
    ''' </summary>
    Dim pit As Integer

    ''' <summary>
    ''' Loads an .xls file into the first sheet of Fp외부, keeps only that sheet, fixes column
    ''' formats, then hands the rows to EDI수주입고처리 on a new thread.
    ''' </summary>
    Private Sub bt엑셀불러오기_Click(sender As Object, e As EventArgs) Handles bt엑셀불러오기.Click
#If OptSpeed = False Then
        Dim openFile As New System.Windows.Forms.OpenFileDialog
        Dim path As String, ii As Integer
        openFile.InitialDirectory = "C:\"
        openFile.Filter = "Excel files (*.xls)|*.xls|All files (*.*)|*.*"
        openFile.Multiselect = False
        If openFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        path = openFile.FileName
        Me.Cursor = Cursors.WaitCursor
        ' Only files the grid recognises as Excel go on; any other file ends the handler without a
        ' message.
        If Fp외부.IsExcelFile(path) Then
            Try
                ' Clears the existing rows so the loaded rows replace them rather than being added
                ' to them.
                Fp외부.Sheets(0).RowCount = 0
                Fp외부.OpenExcel(path, CType(1025, FarPoint.Excel.ExcelOpenFlags))

                ' Removes every sheet but the first, counting down so that each removal doesn't
                ' shift the index of a sheet still to be visited.
                For ii = Fp외부.Sheets.Count - 1 To 1 Step -1
                    Fp외부.Sheets.RemoveAt(ii)
                Next
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox("파일 열기 에러 : " + ex.Message, MsgBoxStyle.Critical, "에러")
                Exit Sub
            End Try
            With Fp외부.Sheets(0)
                ' Identifier-style columns, located by header name through fp외부유틸.pos, get
                ' util_Farpoint's text cell type.
                .Columns(fp외부유틸.pos("사업자번호", True, True)).CellType = util_Farpoint.TxtCell
                .Columns(fp외부유틸.pos("상호", True, True)).CellType = util_Farpoint.TxtCell
                .Columns(fp외부유틸.pos("대표자", True, True)).CellType = util_Farpoint.TxtCell
                .Columns(fp외부유틸.pos("전화번호", True, True)).CellType = util_Farpoint.TxtCell
                .Columns(fp외부유틸.pos("계산서승인번호1", True, True)).CellType = util_Farpoint.TxtCell
                .Columns(fp외부유틸.pos("주민번호", True, True)).CellType = util_Farpoint.TxtCell
                .Columns(fp외부유틸.pos("업태", True, True)).CellType = util_Farpoint.TxtCell
                .Columns(fp외부유틸.pos("종목", True, True)).CellType = util_Farpoint.TxtCell

                .Columns(fp외부유틸.pos("계산서발행일", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
                .Columns(fp외부유틸.pos("전자매체구분", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
                .Columns(fp외부유틸.pos("발행유형", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
                .Columns(fp외부유틸.pos("영수청구구분", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            End With
            ' pko(True) runs on the UI thread before the worker starts, and pjm is reset to the
            ' Excel-path value.
            pko(True)
            pjm = False
            th수주입고 = New Thread(AddressOf EDI수주입고처리)
            th수주입고.Start()
        Else
            Me.Cursor = Cursors.Arrow
        End If
#End If
    End Sub


    ''' <summary>
    ''' Converts the handheld export sh0516.dat in XDIR into grid rows, one per valid line, then
    ''' runs EDI수주입고처리 synchronously.
    ''' </summary>
    Private Sub bt핸디터미널변환_Click(sender As Object, e As EventArgs) Handles bt핸디터미널변환.Click
#If OptSpeed = False Then
        Dim fil As String
        Dim strOut As New ArrayList, strR() As String, lineT As String, aR As Decimal
        Dim sr As StreamReader, i As Integer, index As Integer
        ' Both conditions are evaluated because Or doesn't short-circuit; failing either one shows
        ' the same missing-file message.
        If MainUt.F특수업종(44) = False Or File.Exists(XDIR & "\sh0516.dat") = False Then MsgBox("핸디터미널 파일이 없습니다.") : Exit Sub
        sr = New StreamReader(XDIR & "\sh0516.dat")
        lineT = ""
        While sr.Peek >= 0
            fil = sr.ReadLine
            strR = Split(fil, "|")
            ' Keeps only lines with exactly five pipe-separated fields, so "반품|A|B|3|C" is kept
            ' while a four-field line is dropped.
            If strR.Length = 5 Then strOut.Add(fil)
        End While
        sr.Close()
        If strOut.Count = 0 Then MsgBox("변환할 자료가 없습니다.") : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Clearing and then sizing the sheet to the kept line count replaces any earlier rows.
        Fp외부.Sheets(0).RowCount = 0
        Fp외부.Sheets(0).RowCount = strOut.Count
        For i = 0 To strOut.Count - 1
            strR = Split(strOut.Item(i), "|")
            ' Shipments and returns get negative quantities and everything else positive ones,
            ' with 0 becoming -1 or 1: "반품" with 5 gives -5, "출고" with 0 gives -1, and "재고조사" with
            ' 0 gives 1.
            If strR(0) = "출고" Or strR(0) = "반품" Then
                aR = util.drVAL(strR(3), True) * -1
                If aR = 0 Then
                    aR = -1
                End If
            Else
                aR = util.drVAL(strR(3), True)
                If aR = 0 Then
                    aR = 1
                End If
            End If
            index = i
            ' Maps the movement label to the issue-type code: 반품 4, 출고 3, 재고조사 17, 문전 18, and any
            ' unlisted label 10.
            Select Case strR(0)
                Case "정상", "결품", "회수", "일반"
                    pit = 10
                Case "반품"
                    pit = 4
                Case "출고"
                    pit = 3
                Case "재고조사"
                    pit = 17
                Case "문전"
                    pit = 18
                Case Else
                    pit = 10
            End Select



            With Fp외부.Sheets(0)
                .Cells(index, fp외부유틸.pos("사업자번호", True, True)).CellType = util_Farpoint.TxtCell
                .Cells(index, fp외부유틸.pos("계산서승인번호1", True, True)).CellType = util_Farpoint.TxtCell

                ' pit is written as cell text, followed by field 1 as the business name, field 2
                ' as the ID number and the signed quantity as the count.
                .Cells(index, fp외부유틸.pos("발행유형", True, True)).Text = pit

                .Cells(index, fp외부유틸.pos("상호", True, True)).Text = strR(1)
                .Cells(index, fp외부유틸.pos("주민번호", True, True)).Text = strR(2)
                .Cells(index, fp외부유틸.pos("매수", True, True)).Text = aR
            End With
        Next
        pjm = True
        ' EDI수주입고처리 runs here on the UI thread with pjm True, unlike the Excel path, so the wait cursor
        ' stays until it returns.
        EDI수주입고처리()
        Me.Cursor = Cursors.Arrow
#End If
    End Sub

End Class
