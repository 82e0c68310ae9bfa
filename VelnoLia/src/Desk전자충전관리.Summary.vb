Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports dzLib
Imports dz
Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' iow holds the order text that every row of fpAIS is cut from; F입금충전요약 also overwrites iok on
    ''' every call that passes its first check.
    ''' </summary>
    Dim iok As String
    ''' <summary>
    ''' These three lists run parallel to ipn: F입금충전요약 recreates all four on each call and adds exactly
    ''' one entry to each, so index 0 of every list describes the same charge choice.
    ''' </summary>
    Dim ipo As List(Of Integer)
    ''' <summary>
    ''' F입금충전요약 replaces ipx with an empty Collection at the start of every call that gets past the
    ''' eb(4084) check.
    ''' </summary>
    Dim ipx As Collection

    '선택행의 입금,충전요약 설정
    Private Sub F입금충전요약(ByVal a As Integer, ByVal b As Integer)
        ' Rows 0 to 10 of fpAIS are filled for row a of fpS in a fixed order: reset the buttons,
        ' cut each field out of iow, compare it with the deposit held in 현재주문, look the customer up
        ' on the host service and then the local database, and finally set the buttons; every Exit
        ' Sub on that path leaves the charge, invoice and slip buttons disabled as they are reset
        ' below.
        Dim md() As String, [me]() As String

        ' When this returns False the method ends before any field, grid cell or button is
        ' touched.
        If eb(4084) = False Then Exit Sub

        ipx = New Collection
        bt입금선택.Enabled = True
        bt충전.Text = eb(863052)
        bt충전.ForeColor = Color.Green
        ' All three action buttons start disabled; only the deposited branch at the end turns bt충전
        ' back on.
        bt충전.Enabled = False
        bt전자계산서.Text = eb(863060)
        bt전자계산서.ForeColor = Color.Red
        bt전자계산서.Enabled = False
        bt매출전표.Text = eb(863074)
        bt매출전표.ForeColor = SystemColors.ControlText
        bt매출전표.Enabled = False

        Dim ikf As Boolean = True
        Dim be As String = fpS.Cells(a, fpS유틸.pos(eb(863086), True, True)).Text  '입금요약
        Dim i As String = fpS.Cells(a, fpS유틸.pos(eb(863094), True, True)).Text   '충전요약
        iok = eb(863106)   '선택됨

        '-------------------------------------------------
        fpAIS.RowCount = 0
        ' Dropping to zero rows first discards the previous selection's cells, spans and colours
        ' before 15 fresh rows are created.
        fpAIS.RowCount = 15
        '0행 상호
        md = util.drSPLIT(iow, eb(863118), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863132), 2, 1000)
        fpAIS.Cells(0, 0).Text = eb(863140)
        fpAIS.Cells(0, 1).Text = util.vbCr제거([me](0))
        write거래처정보(fpAIS.Cells(0, 1).Text, eb(863148))
        write거래처정보(fpAIS.Cells(0, 1).Text, eb(863156))
        '1행 사업자등록번호
        md = util.drSPLIT(iow, eb(863166), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863186), 2, 1000)
        fpAIS.Cells(1, 0).Text = eb(863194)
        Dim ms As String = util.vbCr제거([me](0))
        ' A ten-character value that fails the drAT test is rebuilt from its 3, 2 and 5 character
        ' pieces with two separators between them.
        If util.drAT(eb(863206), ms, False) = 0 AndAlso ms.Length = 10 Then
            ms = util.SUBS(ms, 1, 3) & eb(863212) & util.SUBS(ms, 4, 2) & eb(863218) & util.SUBS(ms, 6, 5)
        End If

        ' Anything still shorter than 12 characters is blanked and refused, so rows 2 onward stay
        ' empty and every action button stays disabled.
        If ms.Length < 12 Then
            ms = ""
        End If
        If ms = "" Then
            MsgBox(eb(863224))
            Exit Sub
        End If

        fpAIS.Cells(1, 1).Text = ms
        fpAIS.Cells(1, 1).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(1, 1).Text, eb(863242))
        write거래처정보(fpAIS.Cells(1, 1).Text, eb(863254))
        '2행 대표자
        md = util.drSPLIT(iow, eb(863268), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863286), 2, 1000)
        fpAIS.Cells(2, 0).Text = eb(863294)
        fpAIS.Cells(2, 1).Text = util.vbCr제거([me](0))
        ' Column 2 shows the first six characters of iow, the same prefix the final branch
        ' compares when deciding whether deposit selection is blocked.
        fpAIS.Cells(2, 2).Text = util.drLEFT(iow, 6)
        fpAIS.Cells(2, 2).ForeColor = Color.Blue
        write거래처정보(fpAIS.Cells(2, 1).Text, eb(863306)) '대표자
        '3행 수량  - 충전금액
        md = util.drSPLIT(iow, eb(863318), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863336), 2, 1000)
        fpAIS.Cells(3, 0).Text = eb(863344)
        Dim ix As Integer = util.drVAL(util.vbCr제거([me](0)), True)
        fpAIS.Cells(3, 1).Text = util.TRA(ix, eb(863356), eb(863390), -1, -1).Trim
        write거래처정보(fpAIS.Cells(3, 1).Text, eb(863396))
        '충전인수
        Dim iy As Integer = util.drVAL(read거래처정보(eb(863408)), True)
        '충전구분/금액설정--------------------------------
        Dim i1 As String = ""
        Dim ju As Integer = 1152
        Dim jv As Integer = 1
        Dim i2 As Integer
        ' Only 33000 and 55000 match exactly, and 110000 or more takes the third setting; any
        ' other amount only shows a message, and the defaults (ju 1152, jv 1, i2 0, empty i1) are
        ' still added to the lists.
        Select Case ix
            Case 33000
                ju = 1152 : i2 = 30000
                i1 = eb(863420)
            Case 55000
                ju = 1153 : i2 = 50000
                i1 = eb(863446)
            Case Is >= 110000
                ju = 1154 : i2 = 100000
                ' The division yields a Double that is rounded to even when stored as Integer:
                ' 220000 gives 2, 165000 (1.5) gives 2, and 275000 (2.5) also gives 2.
                jv = ix / 110000
                i1 = eb(863472)
            Case Else
                MsgBox(eb(863500) & ix)
        End Select

        ipn = New List(Of String)
        ipo = New List(Of Integer)
        ipp = New List(Of Integer)
        ipq = New List(Of Integer)
        ipn.Add(i1)
        ipo.Add(ju)
        ipp.Add(jv)
        ipq.Add(i2)

        ' The deposit amount cell is shown and made editable only when a deposit date exists.
        If 현재주문.입금일자 <> "" Then
            fpAIS.Cells(3, 2).Text = util.TRA(현재주문.입금액, eb(863516), eb(863550), -1, -1).Trim
            fpAIS.Cells(3, 2).Locked = False
            fpAIS.Cells(3, 2).BackColor = Color.PaleTurquoise
        End If
        ' The label turns red when the parsed amount differs from the deposit or no deposit amount
        ' is recorded, for example 55000 in the order against 50000 deposited.
        If ix <> 현재주문.입금액 Or 현재주문.입금액 = 0 Then
            fpAIS.Cells(3, 0).BackColor = Color.OrangeRed
            fpAIS.Cells(3, 0).ForeColor = Color.White
        End If
        '4행 업태
        md = util.drSPLIT(iow, eb(863556), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863572), 2, 1000)
        fpAIS.Cells(4, 0).Text = eb(863580)
        fpAIS.Cells(4, 1).Text = util.vbCr제거([me](0))
        fpAIS.Cells(4, 1).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(4, 1).Text, eb(863590))
        '5행 업종
        md = util.drSPLIT(iow, eb(863600), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863614), 2, 1000)
        fpAIS.Cells(5, 0).Text = eb(863622)
        fpAIS.Cells(5, 1).Text = util.F전화숫자만(util.vbCr제거([me](0)))
        write거래처정보(fpAIS.Cells(5, 1).Text, eb(863632))
        write거래처정보(fpAIS.Cells(5, 1).Text, eb(863642))
        '6행 주소
        md = util.drSPLIT(iow, eb(863654), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863670), 2, 1000)
        fpAIS.Cells(6, 0).Text = eb(863678)
        fpAIS.Cells(6, 1).Text = util.vbCr제거([me](0))
        fpAIS.Cells(6, 1).ColumnSpan = 2
        write거래처정보(fpAIS.Cells(6, 1).Text, eb(863688))
        '7행 입금요약 날짜 number
        md = util.drSPLIT(iow, eb(863698), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863716), 2, 1000)
        fpAIS.Cells(7, 0).Text = eb(863724)
        ms = util.vbCr제거([me](0))
        ms = util.STRT(util.vbCr제거([me](0)), eb(863734), eb(863740))
        fpAIS.Cells(7, 1).Text = ms
        write거래처정보(fpAIS.Cells(7, 1).Text, eb(863746))
        If 현재주문.입금일자.Trim <> "" Then
            fpAIS.Cells(7, 2).Text = 현재주문.입금일자4자리DOT
        End If
        ' The order's date text is compared with the first ten characters of the formatted deposit
        ' date; a missing deposit date flags the row as well.
        If fpAIS.Cells(7, 1).Text <> util.drLEFT(fpAIS.Cells(7, 2).Text, 10) Or fpAIS.Cells(7, 2).Text = "" Then
            fpAIS.Cells(7, 0).BackColor = Color.OrangeRed
            fpAIS.Cells(7, 0).ForeColor = Color.White
        End If

        '8행 입금함 거래처
        md = util.drSPLIT(iow, eb(863756), 2, 1000)
        [me] = util.drSPLIT(md(1), eb(863772), 2, 1000)
        fpAIS.Cells(8, 0).Text = eb(863780)
        fpAIS.Cells(8, 1).Text = util.vbCr제거([me](0))
        write거래처정보(fpAIS.Cells(8, 1).Text, eb(863790))


        If 현재주문.예금주.Trim <> "" Then
            fpAIS.Cells(8, 2).Text = 현재주문.예금주
        End If

        ' The depositor name must match the order's text exactly, and an empty name also flags the
        ' row.
        If fpAIS.Cells(8, 1).Text <> fpAIS.Cells(8, 2).Text Or fpAIS.Cells(8, 2).Text = "" Then
            fpAIS.Cells(8, 0).BackColor = Color.OrangeRed
            fpAIS.Cells(8, 0).ForeColor = Color.White


        End If


        '-1행 잔액
        F계좌조회()

        '그리드요약에서 상호,고객코드를 찾음-------------------------------------------------
        Dim ifu As String = util.STRT(read거래처정보(eb(863800)), eb(863812), "")
        ' ifu and ima are read back from the values stored for the rows above and passed through
        ' util.STRT before they go into the query.
        Dim ima As String = util.STRT(read거래처정보(eb(863818)), eb(863826), "")
        Dim oconn As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
        ' Single quotes are doubled in both values because they are joined straight into the query
        ' text.
        Dim iv As String = eb(863832) & Replace(ima, "'", "''") & eb(863954) & Replace(ifu, "'", "''") & eb(864014)
        Dim ds As System.Data.DataTable

        Try
            ds = UtilWebService.QryHome(iv, True)
        Catch ex1 As System.Exception
            MsgBox(eb(864092), vbCritical, eb(864140))
            Exit Sub
        End Try
        ' If the query on both values finds nothing, a second query uses ifu alone; a hit there
        ' only raises a message, and its first row then feeds the same steps below as a normal
        ' match.
        If ds.Rows.Count = 0 Then
            iv = eb(864154) & Replace(ifu, "'", "''") & eb(864270)
            Try
                ds = UtilWebService.QryHome(iv, True)
            Catch ex2 As System.Exception
                MsgBox(eb(864348), vbCritical, eb(864396))
                Exit Sub
            End Try

            If ds.Rows.Count > 0 Then
                MsgBox(eb(864410) & ima & eb(864488) & eb(864496) & ds.Rows(0)(eb(864524)), MsgBoxStyle.Information, ifu)
            End If

        End If
        Dim dr As System.Data.DataRow
        Dim i3, jt, iu As Integer
        If ds.Rows.Count > 0 Then
            dr = ds.Rows(0)
            write거래처정보(dr(eb(864542)), eb(864560))
            ' Null columns become 0 before conversion; jt is iu minus i3, so iu 12 and i3 5 give 7
            ' in row 9 beside 12.
            i3 = Convert.ToInt32(util.NullToNum(dr(eb(864574))))
            iu = Convert.ToInt32(util.NullToNum(dr(eb(864596))))
            jt = iu - i3
            현재주문.고객코드 = Convert.ToInt32(util.NullToNum(dr(eb(864616))))
            ' Both customer code fields get the host's value, which keys the local query below.
            현재주문.V고객코드 = 현재주문.고객코드
            fpAIS.Cells(0, 2).Text = 현재주문.고객코드
            fpAIS.Cells(0, 2).ForeColor = Color.Blue
            write거래처정보(현재주문.V고객코드, eb(864628))
            dr = Nothing

        Else
            MsgBox(eb(864642) & ifu & eb(864666) & ima)
            Exit Sub
        End If

        '--------------------------------------------------------------
        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        iv = eb(864672) & 현재주문.고객코드
        ' Fill opens and closes conn by itself, and only the first returned row is used.
        Dim Reader As New System.Data.OleDb.OleDbDataAdapter(iv, conn)
        ds = New DataTable
        Reader.Fill(ds)

        If ds.Rows.Count = 0 Then
            MsgBox(eb(864738) & 현재주문.고객코드 & eb(864784) & ifu & eb(864792) & ima)
            Exit Sub

        End If
        Dim dr1 As System.Data.DataRow = ds.Rows(0)
        write거래처정보(dr1(eb(864798)), eb(864806))
        write거래처정보(dr1(eb(864814)), eb(864826))
        write거래처정보(dr1(eb(864834)), eb(864846))
        write거래처정보(dr1(eb(864856)), eb(864866))
        Dim jw As String = dr1(eb(864876))
        ' A match of jw against any of the three values shows a critical message, but the method
        ' still goes on to fill the count rows.
        If util.drAT존재(jw, eb(864890), eb(864902), eb(864914)) Then
            MsgBox(eb(864922) & 현재주문.고객코드 & eb(864962) & ifu & eb(864970) & ima & eb(864976) & eb(864984) & eb(864992) & dr1(eb(865012)) & eb(865024) & dr1(eb(865032)) & eb(865046), vbCritical, eb(865114))
        End If
        dr1 = Nothing
        ' The host count is taken only while 충전기존 is still zero, so a count already on the order
        ' survives repeated selections; 40 plus iy 3 shows 43 in red in row 10.
        If 현재주문.충전기존 = 0 Then
            현재주문.충전기존 = iu
        End If
        Dim iq As Integer = 현재주문.충전기존 + iy

        fpAIS.Cells(9, 0).Text = eb(865130)
        fpAIS.Cells(9, 1).Text = jt
        fpAIS.Cells(9, 2).Text = iu
        write거래처정보(jt, eb(865144))
        fpAIS.Cells(10, 0).Text = eb(865156)
        fpAIS.Cells(10, 1).Text = 현재주문.충전기존
        fpAIS.Cells(10, 2).Text = iq
        fpAIS.Cells(10, 2).ForeColor = Color.Red
        write거래처정보(현재주문.충전기존, eb(865170))
        write거래처정보(iq, eb(865182))
        ' Excluded orders, or orders whose six-character prefix matches, return here before F충전버튼상태
        ' runs, with deposit selection and charge both disabled.
        If 현재주문.is처리제외여부 Or util.drLEFT(iow, 6) = eb(865194) Then
            bt입금선택.Enabled = False
            Exit Sub
        ElseIf 현재주문.is입금여부 = True Then
            lb안내.Text = eb(865210)
            lb안내.ForeColor = Color.Blue
            bt입금확인.BackColor = SystemColors.Control
            bt입금확인.ForeColor = SystemColors.ControlText
            bt입금선택.ForeColor = SystemColors.ControlText
            bt입금선택.Text = eb(865256)
            bt충전.Text = eb(865268)
            bt충전.ForeColor = Color.Green

            bt충전.Enabled = True
        Else
            '입금선택 필요구분=1
            lb안내.Text = eb(865276)
            lb안내.ForeColor = Color.Red
            bt입금확인.BackColor = Color.Red
            bt입금확인.ForeColor = Color.White
            bt입금선택.ForeColor = Color.DeepPink
            bt입금선택.Text = eb(865322)
            bt충전.Enabled = False
        End If
        ' F충전버튼상태 is reached only from the deposited and not-deposited branches, never after an
        ' earlier exit.
        F충전버튼상태()

    End Sub

End Class
