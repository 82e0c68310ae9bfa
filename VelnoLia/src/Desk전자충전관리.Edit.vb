Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column of the last fpAI cell entered; fpAI_EditModeOn reads it once and resets it to 0.
    ''' </summary>
    Dim fpAI진입열 As Integer

    ''' <summary>
    ''' Takes the row's pfCHARTID and pfPaCID cells (columns found by name through fpS유틸.pos), loads
    ''' every AAS message for that id newest first and uses only the first one. It then builds a
    ''' one-line summary and writes it to AP.LASTSSAA for the pfPaCID record. If no message exists,
    ''' nothing is written; the Finally block closes the connection whether or not a step throws.
    ''' </summary>
    Private Sub F최근메시지요약(row As Integer)
        If 1 = 1 Then


            질문자 = fpS.Cells(row, fpS유틸.pos("pfCHARTID", True, True)).Text
            현재주문순번 = fpS.Cells(row, fpS유틸.pos("pfPaCID", True, True)).Text

            Dim cn As New OleDbConnection(config.HostShopConnStr)
            Dim da As OleDbDataAdapter
            Dim sql As String = "SELECT *  FROM AAS WHERE AASID=?  ORDER BY INUM DESC"

            Try
                cn.Open()

                da = New OleDbDataAdapter(sql, cn)
                da.SelectCommand.Parameters.Add("?", OleDbType.Integer).Value = 질문자
                Dim dt As New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Dim dr As DataRowView = dt.DefaultView.Item(0)
                    Dim ss As String = util.NullToStr(dr("AASSS"))

                    ' cc is indexed by AASFROM and cr by AASRECU; a null value gives index 0 and
                    ' an empty prefix, e.g. AASRECU 2 gives "Re2: ". An index outside these arrays
                    ' throws and is caught by the Try, so no update happens.
                    Dim cc() As String = {"", "● ", "< ", "Q> "}
                    Dim cr() As String = {"", "Re: ", "Re2: ", "Re3: ", "Re4: ", "Re5: ", "Re6: ", "Re7: "}

                    ' Fields are joined with two spaces. A blank AASSS is shown as "문의". The three
                    ' util.TRG calls share AASFILE and config.xxPICGUM and differ only in label,
                    ' and the attachment text from F첨부목록읽기 goes last.
                    Dim sql1 As String = "" & cr(Convert.ToInt32(util.NullToNum(dr("AASRECU")))) & " " & " " & dr("AASICID") & " " & " " & util.StrIF(ss = "", "문의", ss) & " " & " " & util.NullToStr(dr("AASTITLE")) & " " & " " & util.NullToStr(dr("AASSEND")) & " " & " " & util.NullToStr(dr("AASRECV")) & " " & " " & util.NullToStr(dr("AASMEMO")) & " " & " " & util.NullToStr(dr("AASMEMO2")) & " " & " " & cc(Convert.ToInt32(util.NullToNum(dr("AASFROM")))) & " " & " " & dr("AASMEMO3") & " " & " " & util.TRG(util.NullToNum(dr("AASFILE")), config.xxPICGUM, "사진") & " " & " " & util.TRG(util.NullToNum(dr("AASFILE")), config.xxPICGUM, "녹음") & " " & " " & util.TRG(util.NullToNum(dr("AASFILE")), config.xxPICGUM, "문서") & " " & " " & "[파일" & " " & F첨부목록읽기(cn, CStr(dr("AASID")))

                    ' Single quotes are doubled so the summary stays inside the SQL string
                    ' literal.
                    sql = "UPDATE AP SET  LASTSSAA='" & Replace(sql1, "'", "''") & "' WHERE PaPID=" & 현재주문순번
                    Dim ok As Boolean = UtilWebService.NoneQryHome(sql, "")

                    dr = Nothing
                End If
            Catch ex As Exception
            Finally
                cn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Uses the caller's open connection. For each PDATT row whose PaPID equals the message id,
    ''' newest first, it appends "INUM*PDMESS*PDFILE※". It then splits PDFILE on "*" and takes the
    ''' part after "|" in each piece as a PIGGY INUM. Example: row 5, message "hi", PDFILE "x|12"
    ''' with PIGGY 12 present gives "5*hi*x|12※|12/PIGDAT/PISORG".
    ''' </summary>
    Private Function F첨부목록읽기(cn As OleDbConnection, iid As String) As String
        If 1 = 1 Then


            Dim sql1 As String = "SELECT INUM,PDMESS,PDFILE FROM PDATT WHERE PaPID=? ORDER BY INUM DESC"

            Dim da As OleDbDataAdapter
            da = New OleDbDataAdapter(sql1, cn)
            da.SelectCommand.Parameters.Add("?", OleDbType.Integer).Value = iid
            Dim dt As New DataTable
            da.Fill(dt)

            Dim rt As String = ""

            Dim ista As String = ""
            For r = 0 To dt.Rows.Count - 1
                Dim dr1 As DataRow = dt.Rows(r)
                ista = util.NullToStr(dr1("PDFILE"))

                Dim ar() As String = util.drSPLIT(ista, "*", 100, 1000)

                rt &= dr1("INUM") & "*" & dr1("PDMESS") & "*" & dr1("PDFILE") & "※"
                For i = 0 To 100
                    Dim ar2() As String = util.drSPLIT(ar(i), "|", 2, 1000)

                    ' The first piece with nothing after "|" ends the attachment scan for this
                    ' row.
                    If ar2(1).Length = 0 Then Exit For

                    sql1 = "SELECT INUM,PIGDAT,PISORG,PISSTO,PISTYP FROM PIGGY WHERE INUM=?"

                    da = New OleDbDataAdapter(sql1, cn)
                    da.SelectCommand.Parameters.Add("?", OleDbType.Integer).Value = ar2(1)
                    Dim dt1 As New DataTable
                    da.Fill(dt1)

                    If dt1.Rows.Count > 0 Then

                        Dim dr As DataRow = dt1.Rows(0)
                        rt &= "|" & dr("INUM") & "/" & dr("PIGDAT") & "/" & dr("PISORG") & ""

                        dr = Nothing
                    End If
                Next
                dr1 = Nothing


            Next
            Return rt


        End If
    End Function
    ''' <summary>
    ''' In view mode the caption is "전송" and the click switches to answering. With any other caption
    ''' the button closes the form.
    ''' </summary>
    Private Sub bt종료_Click(sender As System.Object, e As System.EventArgs) Handles bt종료.Click
        If 1 = 1 Then


            If bt종료.Text = "전송" Then
                If is수정모드 Then
                    Dim xx As DialogResult = MsgBox("답 저장 후 문의 확인 수정을 하여야 합니다.진행하시겠습니까?", MsgBoxStyle.YesNo, "진행확인")
                    If xx <> DialogResult.Yes Then Exit Sub

                    F답변버튼표시(True)
                    F선택행읽기()

                    ck자동갱신.Checked = True

                Else
                    Dim xx As DialogResult = MsgBox("답 전송 전 문의확인 수정을 하여야 합니다.진행하시겠습니까?", MsgBoxStyle.YesNoCancel, "진행확인")
                    Select Case xx
                        Case DialogResult.Yes
                            Dim sql1 As String = "UPDATE HSP SET HSPCHYN= 'NF' WHERE INUM=" & 현재주문순번
                            Dim ok As Boolean = UtilWebService.NoneQryHome(sql1, "")

                            F답변버튼표시(True)
                            F선택행읽기()

                            ck자동갱신.Checked = True

                        ' No leaves the mode unchanged and runs bt저장보내기_Click with inv raised; Cancel only
                        ' reapplies view mode.
                        Case DialogResult.No
                            inv = True
                            bt저장보내기_Click(sender, e)
                            inv = False
                        Case Else
                            F답변버튼표시(True)
                    End Select
                End If
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' True shows the answer buttons and delete menu, enables fp and captions the button "전송".
    ''' False shows the save button and captions it "문의확인수정". fp is disabled while editing, so the
    ''' selected row cannot change mid-answer.
    ''' </summary>
    Private Sub F답변버튼표시(viewMode As Boolean)
        bt추가답하기.Visible = viewMode
        bt수정답하기.Visible = viewMode
        ctm삭제.Visible = viewMode

        F편집모드(Not viewMode)

        bt저장보내기.Visible = Not viewMode
        If viewMode Then
            bt종료.Text = "전송"
        Else
            bt종료.Text = "문의확인수정"
        End If

        fp.Enabled = viewMode
    End Sub

    ''' <summary>
    ''' Packs height and width into 4 digits each, top and left into 5 each, then 3 per column
    ''' width. The layout is saved only when it differs from inm, but the two filter flags are
    ''' always saved, e.g. both checked gives "11".
    ''' </summary>
    Private Sub fn윈도우닫기시()
        If 1 = 1 Then


            Dim i As Integer

            Dim ss As String = ""

            ss += util.drSTR(Me.Height, 4)
            ss += util.drSTR(Me.Width, 4)
            ss += util.drSTR(Me.Top, 5)
            ss += util.drSTR(Me.Left, 5)
            For i = 0 To fpS.Columns.Count - 1
                ss += util.drSTR(fpS.Columns(i).Width, 3)
            Next

            If inm <> ss Then
                util.cfg(ino, ss)

            End If

            ss = ""

            ss += util.StrIF(ctm제외보기.Checked, "1", "0")
            ss += util.StrIF(ctm충전완료제외.Checked, "1", "0")

            util.cfg(inr, ss)
        End If

    End Sub

    ''' <summary>
    ''' Only columns 1 and 2 get the highlighted editor with the cursor at the end. Resetting fpAI진입열
    ''' means edit mode reached without a new EnterCell is not highlighted.
    ''' </summary>
    Private Sub fpAI_EditModeOn(sender As Object, e As System.EventArgs) Handles fpAI.EditModeOn
        Select Case fpAI진입열
            Case 1, 2
                Dim call1 As GeneralEditor = fpAI.EditingControl

                call1.BackColor = Color.GreenYellow

                call1.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.End

        End Select
        fpAI진입열 = 0
    End Sub

    ''' <summary>
    ''' Every edit that ends in fp runs F편집종료(True).
    ''' </summary>
    Private Sub fp_EditModeOff(sender As Object, e As System.EventArgs) Handles fp.EditModeOff
        F편집종료(True)
    End Sub

    ''' <summary>
    ''' Entering any fpAI cell starts editing at once, which raises EditModeOn with this column.
    ''' </summary>
    Private Sub fpAI_EnterCell(sender As Object, e As EnterCellEventArgs) Handles fpAI.EnterCell
        fpAI진입열 = e.Column

        fpAI.EditMode = True

    End Sub
End Class
