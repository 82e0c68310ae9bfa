Imports System.Data.oledb
Imports System.Drawing.Color
Imports FarPoint.Win
Imports System.IO
Imports System.IO.file
Imports LormeLia
Imports System.Drawing.Font
Imports System.Net.Mail
Imports System.math
Imports System.ServiceProcess
Imports System.Management
Imports LormeLia.TOOL
Imports LormeLia.uiForms
Imports Microsoft.VisualBasic
Imports System.Web

Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the click by turning the chosen stock-grid rows into a text file with one line per
    ''' label. A saved field layout is read first and validated, then resolved into sFORM, which
    ''' holds one row per layout slot with its field entry and width; sFORM is built once and read
    ''' for every label. Item rows are then loaded through OLE DB into a sorted DataView. Each
    ''' ticked grid row is matched to its item by key, and the fields are written in layout order.
    ''' Once the file is closed, a file is copied and the printing program is started, or a message
    ''' is shown when it is missing.
    ''' </summary>
    Private Sub Tag발행기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles Tag발행기.Click
        If ifP(540) Then
            Dim cmpNAME As String = gl(108560)
            Dim com1 As OleDbDataAdapter, cnn1 As OleDbConnection
            Dim sTMP As String, COMTT As String, SQL As String
            Dim dt1 As DataTable, dvw1 As DataView, out As FileStream
            Dim tmpDATE As String, tmpDATA As Integer
            Dim ROW As Integer, FORMLEN As Integer, sLINENO As Integer, IDX As Integer, CC As Integer
            Dim FFORM As Array = F004_재고보고서(31)
            Dim sFORM(FFORM.GetUpperBound(0), 5) As Object, COMD1() As String
            ' The first two characters of the layout hold the field count; if they do not give a
            ' nonzero number, the default layout in FFORM(0, 0) is used instead.
            sTMP = cfgRead(cmpNAME, FFORM(0, 0), "") : If Val(SUBS(sTMP, 1, 2)) = 0 Then sTMP = FFORM(0, 0)
            ' For example, a layout starting "05" gives FORMLEN 5 and so five label fields.
            FORMLEN = Val(SUBS(sTMP, 1, 2))
            ' Validation runs before any file is opened, so a rejected layout leaves the previous
            ' output file untouched.
            If CHK_FORM(FORMLEN, FFORM.GetUpperBound(0), sTMP, "") = False Then Exit Sub
            ' Width overrides are split into at least FORMLEN entries, because COMD1 is indexed as
            ' ROW - 1 for every slot below.
            COMD1 = drSPLIT(cfgRead(gl(108580), "", ""), gl(108604), FORMLEN, 1000)

            sTMP = NewFreeForm(FormLen, sTMP)
            For ROW = 1 To FormLen
                ' Each slot is a three-character field number starting at character 4, so slot 1
                ' reads characters 4–6 and slot 2 reads 7–9.
                sLINENO = drVAL(SUBS(sTMP, (ROW - 1) * 3 + 4, 3), True)
                ' Column 0 keeps the zero-based field index, for example 3 for field number 4.
                sFORM(ROW, 0) = sLINENO - 1
                sFORM(ROW, 1) = FFORM(sLINENO, 1)
                sFORM(ROW, 2) = FFORM(sLINENO, 2)
                ' A positive override width wins; an override of zero, blank or non-numeric falls
                ' back to the field's default width in FFORM.
                If drVAL(COMD1(ROW - 1), True) > 0 Then sFORM(ROW, 3) = drVAL(COMD1(ROW - 1), True) Else sFORM(ROW, 3) = FFORM(sLINENO, 3)
                sFORM(ROW, 4) = FFORM(sLINENO, 4)
                sFORM(ROW, 5) = FFORM(sLINENO, 5)
            Next ROW

            ' FileMode.Create truncates any existing file, so each click writes a fresh file
            ' holding only this run's labels.
            out = New FileStream(XDIR & gl(108610), FileMode.Create)
            Try
            With New BinaryWriter(out)
                cnn1 = New OleDbConnection(ConnStr)
                SQL = gl(108628)
                com1 = New OleDbDataAdapter(SQL, cnn1)
                ' Fill opens and closes the connection itself, so no explicit Open is needed.
                dt1 = New DataTable : com1.Fill(dt1)
                dvw1 = New DataView(dt1)
                dvw1.RowStateFilter = DataViewRowState.CurrentRows
                ' DataView.Find searches on the Sort key, so the sort must be set here before the
                ' Find calls in the loop.
                dvw1.Sort = gl(108806)
                ' Computed once and passed to every TRA call, so all labels in a run share the
                ' same value.
                tmpDATE = STRT(xxPICPR, gl(108818), gl(108824))
                '------------------------------------------------------------------------------------------------------------------------
                For CC = 0 To fpS.RowCount - 1
                    ' The quantity in this grid cell is the value written by the quantity field
                    ' case below.
                    tmpDATA = drVAL(fpS.Cells(CC, fp주유틸.pos(gl(108830), True, True)).Text, True)
                    sLINENO = drVAL(fpS.Cells(CC, fp주유틸.pos(gl(108842), True, True)).Text, True)
                    IDX = dvw1.Find(sLINENO)
                    ' A row is written only when its key exists in the view, its check cell is
                    ' True and its quantity is at least 1; otherwise no line is written for it.
                    If IDX > -1 AndAlso fpS.Cells(CC, fp주유틸.pos(gl(108854), True, True)).Value = True AndAlso tmpDATA >= 1 Then
                        sTMP = ""
                        With dvw1.Item(IDX)
                            For ROW = 1 To FormLen
                                ' Column 1 picks what each slot prints; each case appends the
                                ' value padded to the slot width in column 3, followed by a
                                ' separator.
                                Select Case sFORM(ROW, 1)
                                    ' STRZERO is used for numeric columns, ASPACE for text, and
                                    ' RSPACE for values passed through TRA with the shared
                                    ' tmpDATE.
                                    Case gl(108862) : sTMP = sTMP & STRZERO(.Item(gl(108870)), sFORM(ROW, 3)) & gl(108882)
                                    Case gl(108888) : sTMP = sTMP & ASPACE(.Item(gl(108900)), sFORM(ROW, 3)) & gl(108912)
                                    Case gl(108918) : sTMP = sTMP & ASPACE(.Item(gl(108934)), sFORM(ROW, 3)) & gl(108946)
                                    Case gl(108952) : sTMP = sTMP & ASPACE(.Item(gl(108968)), sFORM(ROW, 3)) & gl(108978)
                                    Case gl(108984) : sTMP = sTMP & ASPACE(.Item(gl(108992)), sFORM(ROW, 3)) & gl(109006)
                                    Case gl(109012) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109022)), tmpDATE, gl(109034), -1, -1), sFORM(ROW, 3)) & gl(109040)
                                    Case gl(109046) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109058)), tmpDATE, gl(109070), -1, -1), sFORM(ROW, 3)) & gl(109076)
                                    Case gl(109082) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109094)), tmpDATE, gl(109106), -1, -1), sFORM(ROW, 3)) & gl(109112)
                                    Case gl(109118) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109130)), tmpDATE, gl(109142), -1, -1), sFORM(ROW, 3)) & gl(109148)
                                    Case gl(109154) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109166)), tmpDATE, gl(109178), -1, -1), sFORM(ROW, 3)) & gl(109184)
                                    Case gl(109190) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109202)), tmpDATE, gl(109214), -1, -1), sFORM(ROW, 3)) & gl(109220)
                                    Case gl(109226) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109238)), tmpDATE, gl(109250), -1, -1), sFORM(ROW, 3)) & gl(109256)
                                    Case gl(109262) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109274)), tmpDATE, gl(109286), -1, -1), sFORM(ROW, 3)) & gl(109292)
                                    Case gl(109298) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109310)), tmpDATE, gl(109322), -1, -1), sFORM(ROW, 3)) & gl(109328)
                                    Case gl(109334) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109346)), tmpDATE, gl(109358), -1, -1), sFORM(ROW, 3)) & gl(109364)
                                    Case gl(109370) : sTMP = sTMP & RSPACE(TRA(.Item(gl(109380)), tmpDATE, gl(109394), -1, -1), sFORM(ROW, 3)) & gl(109400)
                                    Case gl(109406) : sTMP = sTMP & ASPACE(.Item(gl(109418)), sFORM(ROW, 3)) & gl(109432)
                                    Case gl(109438) : sTMP = sTMP & STRZERO(.Item(gl(109446)), sFORM(ROW, 3)) & gl(109458)
                                    ' Reading from character 3 drops the first two characters of
                                    ' this column before padding.
                                    Case gl(109464) : sTMP = sTMP & ASPACE(SUBS(.Item(gl(109476)), 3, 10000000), sFORM(ROW, 3)) & gl(109490)
                                    Case gl(109496) : sTMP = sTMP & ASPACE(.Item(gl(109504)), sFORM(ROW, 3)) & gl(109516)
                                    Case gl(109522) : sTMP = sTMP & ASPACE(.Item(gl(109532)), sFORM(ROW, 3)) & gl(109546)
                                    Case gl(109552) : sTMP = sTMP & ASPACE(.Item(gl(109562)), sFORM(ROW, 3)) & gl(109576)
                                    Case gl(109582) : sTMP = sTMP & STRZERO(.Item(gl(109594)), sFORM(ROW, 3)) & gl(109606)
                                    ' Barcode values pass through F바코드체크 before they are padded.
                                    Case gl(109612) : sTMP = sTMP & ASPACE(F바코드체크(.Item(gl(109630))), sFORM(ROW, 3)) & gl(109644)
                                    Case gl(109650) : sTMP = sTMP & ASPACE(F바코드체크(.Item(gl(109664))), sFORM(ROW, 3)) & gl(109676)
                                    ' This uses the grid quantity, not a database column.
                                    Case gl(109682) : sTMP = sTMP & STRZERO(tmpDATA, sFORM(ROW, 3)) & gl(109696)
                                    ' The company fields come from the sv values, so every label
                                    ' in the run carries the same text.
                                    Case gl(109702) : sTMP = sTMP & ASPACE(svCOMPANY, sFORM(ROW, 3)) & gl(109714)
                                    Case gl(109720) : sTMP = sTMP & ASPACE(svCOMPTEL, sFORM(ROW, 3)) & gl(109732)
                                    Case gl(109738) : sTMP = sTMP & ASPACE(svCOMPB1, sFORM(ROW, 3)) & gl(109756)
                                    Case gl(109762) : sTMP = sTMP & ASPACE(svCOMPB2, sFORM(ROW, 3)) & gl(109780)
                                    Case gl(109786) : sTMP = sTMP & ASPACE(svCOMPB3, sFORM(ROW, 3)) & gl(109804)
                                    Case gl(109810) : sTMP = sTMP & ASPACE(svCOMPB4, sFORM(ROW, 3)) & gl(109826)
                                    Case gl(109832) : sTMP = sTMP & ASPACE(svCOMPB5, sFORM(ROW, 3)) & gl(109850)
                                    Case gl(109856) : sTMP = sTMP & ASPACE(svCOMPENG, sFORM(ROW, 3)) & gl(109872)
                                    Case gl(109878) : sTMP = sTMP & ASPACE(svCOMPJUSO2, sFORM(ROW, 3)) & gl(109892)
                                    ' When a layout entry matches no case, its own text is written
                                    ' as the field.
                                    Case Else : sTMP = sTMP & sFORM(ROW, 1) & gl(109898)
                                End Select
                            Next ROW
                        End With
                        If sTMP.Length > 0 Then
                            ' This drops the last character, which is the tail of the separator
                            ' appended after the final field.
                            COMTT = SUBS(sTMP, 1, sTMP.Length - 1)
                            ' Encoding.Default writes the bytes in the system ANSI code page, and
                            ' each label line ends with CR LF.
                            .Write(System.Text.Encoding.Default.GetBytes(COMTT)) : .Write(New Byte() {13, 10})
                        End If
                    End If
                Next CC
                '------------------------------------------------------------------------------------------------------------------------
                .Close()
            End With
            Finally
            ' The stream is closed after the writer so that all bytes are flushed before the file
            ' is copied.
            out.Close()
            End Try

            ' Passing True overwrites an existing destination file.
            File.Copy(XDIR & gl(109904), XDIR & gl(109922), True)
            If File.Exists(XDIR & gl(109942)) Then
                ' Process.Start returns without waiting for the program to finish.
                Process.Start(XDIR & gl(109960), gl(109978))
            Else
                MsgBox(gl(109996))
            End If
        End If

    End Sub

End Class
