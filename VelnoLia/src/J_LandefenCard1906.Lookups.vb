Imports System.Data.OleDb

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    '화면고정
    '그리드 Postion
    '셀컬러
    '거래처중복
    Dim ztw As Integer
    ''' <summary>
    ''' ztw is incremented for each row that zxb or zxc fills; ztx is set once any lookup returns
    ''' more than one row and is never reset here.
    ''' </summary>
    Dim ztx As Boolean

    '조사자 여신번호
    Private Sub zxa(ByVal 행 As Integer)

        '중복확인을 위한코드 , 추가인경우 중복확인

        Dim accDa1 As OleDbDataAdapter
        Dim accDa2 As OleDbCommandBuilder
        Dim accCon As OleDbConnection
        Dim accDt As DataTable

        Dim Sql As String

        Dim 거래처 As String
        Dim 유효일자 As String
        Dim 조회일자 As String

        Dim 권한 As Integer
        Dim 취소일자 As String

        ' The connection stays open for both the Fill and the later Update.
        accCon = New OleDbConnection(ConnStr)
        accCon.Open()

        거래처 = fpS.Cells(행, zrt.pos("거래처", True, True)).Text '거래처코드
        유효일자 = fpS.Cells(행, zrt.pos("유효일자", True, True)).Text

        ' Both branches take the first ten characters of 유효일자, and the non-여신 branch also strips
        ' hyphens, so "2020-01-05 ..." becomes "20200105"; a shorter text makes Substring throw.
        If rb여신.Checked = True Then
            조회일자 = 유효일자.Substring(0, 10)
            Sql = "SELECT * FROM 외상처조회 Where 번호 = " & zry & _
                 " and 유효일자 = ?" & _
                 " and 거래처 = ?" & _
                 " and jcode = " & util.drVAL(fpS.Cells(행, zrt.pos("조사자", True, True)).Text, True) & _
                 ""
        Else
            조회일자 = Replace(유효일자.Substring(0, 10), "-", "")
            Sql = "SELECT * FROM 외상처조회 Where 번호 = " & zry & _
              " and 유효일자 = ?" & _
              " and 거래처 = ?" & _
              " and jcode = " & util.drVAL(fpS.Cells(행, zrt.pos("중간처리조사자", True, True)).Text, True) & _
              ""
        End If

        accDa1 = New OleDbDataAdapter(Sql, accCon)
        ' OLE DB binds ? placeholders by position and ignores the names, so the first value added
        ' fills "유효일자 = ?" and the second fills "거래처 = ?".
        accDa1.SelectCommand.Parameters.AddWithValue("@유효일자", 조회일자)
        accDa1.SelectCommand.Parameters.AddWithValue("@거래처", 거래처)
        ' The command builder generates the UPDATE that accDa1.Update uses later, so the SELECT
        ' must return the table's key columns.
        accDa2 = New OleDbCommandBuilder(accDa1)

        accDt = New DataTable
        Try
            accDa1.Fill(accDt)
        Catch
            accCon.Close()
            Throw
        End Try

        ' Only the first matching row is changed, even if several rows match.
        If accDt.Rows.Count > 0 Then            '같은날에 저장된 데이터가 있을때, 저장된 거래처 권한을 가져온다.(해제할때는 이전 권한으로)

            If rb여신.Checked = True Then
                권한 = util.drVAL(fpS.Cells(행, zrt.pos("여신조사자번호", True, True)).Text, True)
            Else
                권한 = util.drVAL(fpS.Cells(행, zrt.pos("조사자번호", True, True)).Text, True)
            End If

            Dim chk As Boolean = False
            '정상인경우 chk가 false, 비정상인경우 true

            With accDt.Rows(0)

                ' A 권한 of 0 marks the row as abnormal, and the row is then left as it is, with no
                ' database write and no colour change.
                If 권한 = 0 Then chk = True

                If chk = False Then

                    ' Clearing jcode and Jname releases the surveyor assignment in the database,
                    ' and the grid's 조사자 cell is blanked to match.
                    .Item("jcode") = 0
                    .Item("Jname") = ""

                    취소일자 = ""

                    Try
                        ' If the update fails, the sub returns before the 조사자 cell, the reason
                        ' text, zvx and the recolouring change, so the grid keeps its old state.
                        accDa1.Update(accDt)
                    Catch ex As Exception
                        accCon.Close()
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                        Exit Sub
                    End Try

                    fpS.Cells(행, zrt.pos("조사자", True, True)).Text = ""

                    If rb여신.Checked = True Then
                        fpS.Cells(행, zrt.pos("거래상태사유", True, True)).Text = "2.기업폐업"
                    Else
                        fpS.Cells(행, zrt.pos("중간거래상태사유", True, True)).Text = "2.기업폐업"

                    End If

                    ' 취소일자 is always empty at this point.
                    zvx(fpS, 행, 취소일자)
                End If

            End With

            If chk = False Then

                ' The whole row up to zsn is tinted mint, and the loop that follows repaints
                ' columns from zsf to the end white and unlocks them; where the two ranges
                ' overlap, white wins.
                For k As Integer = 0 To zsn
                    fpS.Cells(행, k).BackColor = ColorTranslator.FromHtml("#EBFAF0")   '라이트민트색상
                Next

                For in_Row As Integer = zsf To fpS.ColumnCount - 1
                    fpS.Cells(행, in_Row).BackColor = Color.White
                    fpS.Cells(행, in_Row).Locked = False
                Next

                ' 지역매칭 is then locked again with the fixed colour, so it stays read-only after a
                ' reset.
                fpS.Cells(행, zrt.pos("지역매칭", True, True)).BackColor = zst

                fpS.Cells(행, zrt.pos("지역매칭", True, True)).Locked = True

            End If

        End If

        accCon.Close()

    End Sub

    '기업주간사처 매칭

    Private Sub zxb(ByVal 행 As Integer)

        Dim sql As String
        Dim accDa As OleDbDataAdapter, accDa2 As OleDbCommandBuilder
        Dim accCon As OleDbConnection
        Dim accDt As DataTable
        Dim 들어온값 As Integer, 일자 As String, 조직코드 As Integer, 조직명 As String

        '사원고정
        Dim f사원고정 As String = ""
        ' A nonzero config.x사원고정 limits results to that employee; the same clause is added to the
        ' join and to each WHERE line.
        If config.x사원고정 <> 0 Then
            f사원고정 = " and A.ST_S_CODE_EMP  = '" & config.x사원고정 & "'"
        End If

        accDa = New OleDbDataAdapter
        accCon = New OleDbConnection(ConnStr)

        sql = "SELECT *    " & vbCrLf
        sql &= " FROM (                   												" & vbCrLf
        sql &= " SELECT zA.*, zB.*												" & vbCrLf
        sql &= "  	FROM iREGI_SELECT_MATCH  zA												" & vbCrLf & _
               "			INNER JOIN iREGI_DETAIL zB ON zA.department COLLATE Korean_Wansung_CI_AS = zB.department							" & vbCrLf & _
               " 			WHERE zA.SRT_CODE = ?" & vbCrLf
        sql &= "   AND zA.업무구분 = ?" & vbCrLf
        sql &= " ) A                  												" & vbCrLf
        sql = sql & "			INNER JOIN iREGI_GURANTOR B ON A.GURJUB_CODE_s = B.GURJUB_EMP	" & f사원고정 & ""
        sql &= vbCrLf
        sql = sql & " 			WHERE A.Department is not null and A.Department <> '' 	" & f사원고정 & ""
        sql &= vbCrLf
        sql = sql & "   AND A.SRT_CODE is not null	" & f사원고정 & ""
        sql &= vbCrLf
        sql = sql & "   AND B.GURJUB_EMP is not null	" & f사원고정 & ""
        sql &= vbCrLf

        accDa = New OleDbDataAdapter(sql, accCon)
        ' The 거래처 code is trimmed and its hyphens removed, so "123-45" is searched as "12345"; the
        ' parameters are added in the same order as the two ? marks.
        accDa.SelectCommand.Parameters.AddWithValue("@SRT_CODE", fpS.Cells(행, zrt.pos("거래처", True, True)).Text.Trim().Replace("-", ""))
        accDa.SelectCommand.Parameters.AddWithValue("@업무구분", fpS.Cells(행, zrt.pos("업무구분", True, True)).Text.Trim())
        accDa2 = New OleDbCommandBuilder(accDa)

        accDt = New DataTable
        accDa.Fill(accDt)

        If accDt.DefaultView.Count > 0 Then

            ' More than one match is flagged by colouring the 번호 and 단축명 cells with zsv and
            ' setting ztx, but the first row is still used.
            If accDt.DefaultView.Count > 1 Then

                ztx = True

                With fpS.Cells(행, zsg)
                    .BackColor = zsv
                End With

                With fpS.Cells(행, zsh)
                    .BackColor = zsv

                End With

            End If

            Dim 직무코드 As Integer

            With accDt.DefaultView(0)
                들어온값 = NullToStr(.Item("조직코드"))
                일자 = NullToStr(.Item("조직명"))
                직무코드 = Convert.ToInt32(NullToNum(.Item("직군코드")))

            End With

            ' The job code comes from 업무구분: "여신연결" forces 16, "여신" forces 126, and "중간처리" keeps
            ' the fetched 직군코드. Any other value leaves 조직코드 at 0, so nothing is written.
            If fpS.Cells(행, zrt.pos("업무구분", True, True)).Text = "여신연결" Or fpS.Cells(행, zrt.pos("업무구분", True, True)).Text = "여신" Then

                If fpS.Cells(행, zrt.pos("업무구분", True, True)).Text = "여신연결" Then
                    직무코드 = 16
                Else
                    직무코드 = 126

                End If
                조직코드 = 들어온값
                조직명 = 일자
            ElseIf fpS.Cells(행, zrt.pos("업무구분", True, True)).Text = "중간처리" Then
                조직코드 = 들어온값
                조직명 = 일자
            End If

            ' An organisation code of 0 counts as no match, and the row is left unfilled and
            ' unticked.
            If 조직코드 <> 0 Then
                ztw = ztw + 1

                fpS.Cells(행, zsg).Text = 조직코드
                fpS.Cells(행, zsh).Text = 조직명
                fpS.Cells(행, zrt.pos("업무번호", True, True)).Text = 직무코드
                fpS.Cells(행, zrt.pos("업무명", True, True)).Text = GURARR(직무코드)

                ' The column whose header is "" is the row's selection tick.
                fpS.Cells(행, zrt.pos("", True, True)).Value = True

                get_danga(조직코드, 행)

            End If

        Else

            ' When nothing is found, the tick is cleared only in multi-select mode; otherwise it
            ' stays as it was.
            If chk다중선택.Checked = True Then
                fpS.Cells(행, zrt.pos("", True, True)).Value = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as zxb: a lookup by the 거래처 code fills the surveyor code and name, with
    ''' duplicates flagged in zsk and zsl.
    ''' </summary>
    Private Sub zxc(ByVal 행 As Integer)     '내구매거래처 업그레이드

        Dim sql As String
        Dim accDa As OleDbDataAdapter, accDa2 As OleDbCommandBuilder
        Dim accCon As OleDbConnection
        Dim accDt As DataTable

        Dim 들어온값 As String, 일자 As String

        Dim f사원고정 As String = ""
        If config.x사원고정 <> 0 Then
            f사원고정 = " and A.ST_S_CODE_EMP  = '" & config.x사원고정 & "'"
        End If

        accDa = New OleDbDataAdapter
        accCon = New OleDbConnection(ConnStr)

        ' When the UNDR row is missing, the CASE expressions fall back to the SHOPMS row reached
        ' through JUSIK.
        sql = "select   B.JCODE as 조사자, " & vbCrLf
        sql &= "        case when  B.CONJPIN         is null then D.SSSN    else  B.CONJPIN        end as  '조사자번호' , " & vbCrLf & _
               "        case when  B.JNAME         is null then D.SNAME    else  B.JNAME        end as  '성명' " & vbCrLf
        sql &= "  			From (SELECT * FROM SHOPMS WHERE SRT_CODE = ?) A																	" & vbCrLf
        ' Only UNDR rows whose JCODE equals their jccode join.
        sql &= "         left join UNDR B on A.SSSN = B.SSSN and B.JCODE = B.jccode                      " & vbCrLf
        sql = sql & "         left join JUSIK cc on A.SRT_CODE = cc.SRT_CODE         " & f사원고정 & ""
        sql &= vbCrLf & "         left join SHOPMS D on cc.SSSN = D.SSSN         " & vbCrLf
        sql = sql & " 	Where   1 = 1 " & f사원고정 & ""
        sql &= vbCrLf

        accDa = New OleDbDataAdapter(sql, accCon)
        accDa.SelectCommand.Parameters.AddWithValue("@SRT_CODE", fpS.Cells(행, zrt.pos("거래처", True, True)).Text.Trim())
        accDa2 = New OleDbCommandBuilder(accDa)

        accDt = New DataTable
        accDa.Fill(accDt)
        If accDt.DefaultView.Count > 0 Then

            If accDt.DefaultView.Count > 1 Then

                ztx = True

                With fpS.Cells(행, zsk)
                    .BackColor = zsv
                End With

                With fpS.Cells(행, zsl)
                    .BackColor = zsv

                End With

            End If

            With accDt.DefaultView(0)
                들어온값 = NullToStr(.Item("조사자"))
                일자 = NullToStr(.Item("성명"))

            End With

            ' Unlike zxb, any returned row counts as filled, even when the surveyor columns are
            ' null and the cells end up blank.
            ztw = ztw + 1

            fpS.Cells(행, zsk).Text = 들어온값
            fpS.Cells(행, zsl).Text = 일자

            fpS.Cells(행, zrt.pos("", True, True)).Value = True

        Else

            If chk다중선택.Checked = True Then
                fpS.Cells(행, zrt.pos("", True, True)).Value = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' 값 picks the match type from the radio position, and the meaning depends on rb여신: 0 or 1
    ''' under 여신, and 0, 1 or 2 otherwise.
    ''' </summary>
    Private Sub zxd(ByVal 값 As Integer, ByVal 행 As Integer)               '라디오버튼 셀변경
        Dim Cell조사값 As String
        ' 디폴트 is never assigned, so it holds the default Color value, and cells given it lose the
        ' fixed colour zst.
        Dim 디폴트 As Color

        If rb여신.Checked = True Then
            Select Case 값
                Case 0
                    Cell조사값 = "기업주간사처"
                Case 1
                    Cell조사값 = "거래처"

            End Select
        Else
            Select Case 값
                Case 0
                    Cell조사값 = "기업이사경"
                Case 1
                    Cell조사값 = "지점"
                Case 2
                    Cell조사값 = "지역"
            End Select
        End If

        ' For a 값 outside the listed cases, Cell조사값 stays Nothing, no Case below matches, and only
        ' chkType is changed.
        fpS.Cells(행, zrt.pos("chkType", True, True)).Value = Cell조사값

        ' Each Case sets which cells can be edited for the match type and moves the cursor to the
        ' first editable field. "거래처" locks every match column and opens only 지역매칭.
        Select Case Cell조사값
            ' "조사자" is never produced by the mapping above, so only "기업주간사처" reaches this branch.
            Case "기업주간사처", "조사자"
                fpS.Cells(행, zsg).BackColor = 디폴트
                fpS.Cells(행, zsg).Locked = True
                fpS.Cells(행, zsh).BackColor = 디폴트
                fpS.Cells(행, zsh).Locked = False

                fpS.Cells(행, zsj).BackColor = 디폴트
                fpS.Cells(행, zsj).Locked = False

                fpS.Cells(행, zsi).BackColor = 디폴트
                fpS.Cells(행, zsi).Locked = True

                fpS.Cells(행, zrt.pos("지역매칭", True, True)).BackColor = zst
                fpS.Cells(행, zrt.pos("지역매칭", True, True)).Locked = True

                fpS.SetActiveCell(행, zsg)
                fpS.AddSelection(행, zsg, 1, 1)

            Case "거래처"
                fpS.Cells(행, zsg).BackColor = zst
                fpS.Cells(행, zsg).Locked = True
                fpS.Cells(행, zsh).BackColor = zst
                fpS.Cells(행, zsh).Locked = True

                fpS.Cells(행, zsj).BackColor = zst
                fpS.Cells(행, zsj).Locked = True

                fpS.Cells(행, zsi).BackColor = zst
                fpS.Cells(행, zsi).Locked = True

                fpS.Cells(행, zrt.pos("지역매칭", True, True)).BackColor = 디폴트
                fpS.Cells(행, zrt.pos("지역매칭", True, True)).Locked = False

                fpS.SetActiveCell(행, zrt.pos("지역매칭", True, True))
                fpS.AddSelection(행, zrt.pos("지역매칭", True, True), 1, 1)

            ' "기업이사경" and "지역" have no Case here, so for them only the chkType value changes.
            Case "지점"

                fpS.Cells(행, zsg).BackColor = 디폴트
                fpS.Cells(행, zsg).Locked = False
                fpS.Cells(행, zsh).BackColor = 디폴트
                fpS.Cells(행, zsh).Locked = False

                fpS.Cells(행, zsj).BackColor = zst
                fpS.Cells(행, zsj).Locked = True

                fpS.Cells(행, zsi).BackColor = zst
                fpS.Cells(행, zsi).Locked = True

                fpS.Cells(행, zrt.pos("지역매칭", True, True)).BackColor = 디폴트
                fpS.Cells(행, zrt.pos("지역매칭", True, True)).Locked = False

                fpS.SetActiveCell(행, zsg)
                fpS.AddSelection(행, zsg, 1, 1)

        End Select

    End Sub

    Private Sub zxe()
        ' The flag is declared as Object, so the comparison below is a late-bound check of the
        ' boxed Boolean.
        Dim chk중복 As Object = False

        If fpS.RowCount > 0 Then
            For i As Integer = 0 To fpS.RowCount - 1

                ' A row counts as a duplicate only by its 번호 cell colour, so recolouring that cell
                ' elsewhere changes this result.
                If fpS.Cells(i, zsg).BackColor = zsv Then
                    chk중복 = True
                End If

            Next
        End If

        ' The labels are only hidden here and never shown, so an empty sheet hides them as well.
        If chk중복 = False Then

            Me.lbColor거래처중복.Visible = False
            Me.lb거래처중복.Visible = False
        End If

    End Sub
End Class
