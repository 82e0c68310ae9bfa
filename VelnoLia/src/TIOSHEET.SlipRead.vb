Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form
#Region "전역변수선언"
#End Region

    ''' <summary>
    ''' Builds a filtered query on tio, fills the grid and the saved copy of the original lines,
    ''' then recalculates the totals. n자료수 returns the row count, and the function returns True
    ''' whenever it comes back.
    ''' </summary>
    Public Function F전표읽기(ByVal ParamConn As OleDbConnection, Optional ByVal pNoJanRead As String = "", Optional ByRef n자료수 As Int32 = 0, Optional ByVal n과세구분 As Int32 = -1) As Boolean
        Me.Cursor = Cursors.WaitCursor


        '과세구분 = 매출매입구분 - 매입매출 때문에....
        'n과세구분 = 0 - 매출에서  (과세만)
        'n과세구분 = 1 - 매입에서  (면세만)
        'n과세구분 = -1 - 수정모드에서 모든과세거래(매출+매입) = 과세,면세거래
        Dim cmd As OleDbDataAdapter '이건 매출매입
        Dim dt As DataTable
        Dim j, jShort As String
        j = ""
        jShort = ""
        Dim 부가세타입 As String = ""

        ' Maps the work kind to a 부가세타입 condition. For 7, 8 and the default case, an OR clause is
        ' spliced into the text, so the condition is wrapped in parentheses in the WHERE clause.
        Select Case InWorkKind
            Case 3
                부가세타입 = Keys부가세.과세매출
            Case 4
                부가세타입 = Keys부가세.면세매출
            Case 15
                부가세타입 = Keys부가세.과세매입
            Case 16
                부가세타입 = Keys부가세.면세매입
            Case 20
                부가세타입 = Keys부가세.부분면세예정로스
            Case 22
                부가세타입 = Keys부가세.미체크매출
            Case 23
                부가세타입 = Keys부가세.과세승인매출
            Case 7
                부가세타입 = Keys부가세.과세매출 & "' OR 부가세타입 <>'" & InWorkKind & "'"
            Case 8
                부가세타입 = Keys부가세.과세매출 & "' OR 부가세타입 <>'" & Keys부가세.과세승인매출
            Case Else
                '이건 매입-정상적으로 온게 아님 
                부가세타입 = Keys부가세.과세매입 & "' OR 부가세타입 <>'" & InWorkKind & "'"
        End Select
        부가세타입 = "부가세타입 ='" & 부가세타입 & If(부가세타입.EndsWith("'"), "", "'")
        ' The default of -1 appends nothing. For example, InWorkKind 4 with n과세구분 1 yields the
        ' 면세매출 key followed by the 매출매입구분 0 to 3 range. Because AND binds tighter than OR in SQL,
        ' for the compound cases the appended text applies only to the last OR term.
        Select Case n과세구분
            Case 0
                부가세타입 += " And 부가세타입 <> ''" '대금(미승인거래)
            Case 1
                부가세타입 += " And (매출매입구분 >= 0 And 매출매입구분 <=3)" '부가세 승인거래 
        End Select

        ' jShort stays empty, so the statement begins "Select DISTINCTROW * FROM tio WHERE".
        j = " FROM" & _
        " tio" & _
         " WHERE 전표일자 = '" & util.drLEFT(Me.mDate, 2) & "'   "

        j = "Select DISTINCTROW" & jShort & " * " & j

        If util.ASCAN(New Int32() {7, 8}, InWorkKind) > -1 Then
            j = j & " AND SUBSTRING(전표일자,1,2)='" & Me.mDate & "' AND 전표번호=" & Me.mJunNo & " AND (" & 부가세타입 & ") Order By 순번 ASC"

        ElseIf Me.mJi > 0 And (Me.InWorkKind = 22 Or Me.InWorkKind = 23) Then
            j = j & " AND SUBSTRING(전표일자,1,2)='" & Me.mDate & "' AND 전표번호=" & Me.mJunNo & " AND 거래처번호=" & Me.mCust & " AND 지점번호=" & Me.mJi & " AND (" & 부가세타입 & ") Order By 순번 ASC"
        Else '지점번호 없는거....
            j = j & " AND SUBSTRING(전표일자,1,2)='" & Me.mDate & "' AND 전표번호=" & Me.mJunNo & " AND 거래처번호=" & Me.mCust & " AND (" & 부가세타입 & ") Order By 순번 ASC"
        End If
        ' Fill opens and closes the connection itself when it is closed. On any error the cursor
        ' is restored, the message is shown and the program ends, so nothing below runs without a
        ' filled table.
        Try
            cmd = New OleDbDataAdapter(j, ParamConn)
            dt = New Data.DataTable()
            cmd.Fill(dt)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow

            MsgBox(ex.Message)
            End
        End Try

        ' The totals and the old grid contents are cleared before loading, so an empty result
        ' leaves an empty grid with zero rows.
        Me.initSum(False)
        Me.fpS.ClearRange(0, 0, fpS.RowCount, fpS.ColumnCount, True)

        Dim k As Integer = 0
        Me.al원본전표 = New System.Collections.ArrayList

        fpS.RowCount = dt.Rows.Count
        n자료수 = dt.Rows.Count

        ' Decoded again for each row from 비고2. It supplies autokey발주 for 발주번호 and, when is사원수수료입력 is
        ' set, the commission.
        Dim Biz As New IL91_BIGO2
        For k = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(k)
                Biz.Decoding(util.NullToStr(.Item("비고2")))
                fpS.Cells(k, Me.f.pos("순번", True, True)).Text = .Item("순번")
                fpS.Cells(k, Me.f.pos("품목코드", True, True)).Text = util.NullToStr(.Item("품목코드"))

                If util.ASCAN(New Int32() {7, 8}, InWorkKind) > -1 Then
                    fpS.Cells(k, Me.f.pos("LOT번호", True, True)).Text = util.NullToStr(.Item("LOT번호"))
                ElseIf config.cfgFWORK = 38 Then
                    fpS.Cells(k, Me.f.pos("브랜드", True, True)).Text = util.NullToStr(.Item("고객명") + " | " + .Item("제조사"))
                Else
                    fpS.Cells(k, Me.f.pos("브랜드", True, True)).Text = util.NullToStr(.Item("브랜드"))
                End If

                fpS.Cells(k, Me.f.pos("단가구분", True, True)).Text = .Item("단가구분")
                fpS.Cells(k, Me.f.pos("단위", True, True)).Text = .Item("단위")
                fpS.Cells(k, Me.f.pos("입수", True, True)).Text = .Item("입수")
                fpS.Cells(k, Me.f.pos("수량", True, True)).Text = .Item("수량")
                fpS.Cells(k, Me.f.pos("단가", True, True)).Text = .Item("단가")
                fpS.Cells(k, Me.f.pos("구매단가", True, True)).Text = .Item("구매단가")

                If is사원수수료입력 Then
                    fpS.Cells(k, Me.f.pos("사원수수료", True, True)).Text = util.TRA(Biz.사원수수료)
                Else
                    fpS.Cells(k, Me.f.pos("사원수수료", True, True)).Text = util.NullToStr(.Item("사원수수료"))
                End If
                fpS.Cells(k, Me.f.pos("공급가액", True, True)).Text = util.NullToStr(.Item("공급가액"))
                fpS.Cells(k, Me.f.pos("적수", True, True)).Text = .Item("적수")
                If util.ASCAN(New Int32() {7, 8}, InWorkKind) = -1 Then fpS.Cells(k, Me.f.pos("LOT번호", True, True)).Text = ""
                fpS.Cells(k, Me.f.pos("포장단위", True, True)).Text = .Item("포장단위")

                fpS.Cells(k, Me.f.pos("공급가액", True, True)).Text = util.NullToStr(.Item("공급가액"))
                fpS.Cells(k, Me.f.pos("과세구분", True, True)).Text = .Item("과세구분")
                fpS.Cells(k, Me.f.pos("기본창고번호", True, True)).Text = .Item("기본창고번호")
                fpS.Cells(k, Me.f.pos("등급", True, True)).Text = .Item("등급")
                ' Several cells hold columns under other names: 단위수량 gets 위치번호, 재고량 gets 키값, 비고3
                ' gets 원가단가 and 기타수익1 gets 포인트단가.
                fpS.Cells(k, Me.f.pos("단위수량", True, True)).Text = .Item("위치번호")
                fpS.Cells(k, Me.f.pos("재고량", True, True)).Value = .Item("키값")
                fpS.Cells(k, Me.f.pos("포인트수량", True, True)).Value = .Item("포인트수량")
                fpS.Cells(k, Me.f.pos("구매공급율", True, True)).Value = .Item("구매공급율")
                fpS.Cells(k, Me.f.pos("거래처번호", True, True)).Value = .Item("거래처번호")
                fpS.Cells(k, Me.f.pos("비고3", True, True)).Text = .Item("원가단가")
                fpS.Cells(k, Me.f.pos("영세여부", True, True)).Text = util.NullToStr(.Item("영세여부"))
                fpS.Cells(k, Me.f.pos("발주번호", True, True)).Value = Biz.autokey발주
                fpS.Cells(k, Me.f.pos("기타수익1", True, True)).Text = util.NullToNum(.Item("포인트단가"))
                fpS.Cells(k, Me.f.pos("기타수익2", True, True)).Text = util.NullToNum(.Item("기타수익율2"))
                fpS.Cells(k, Me.f.pos("유상지급수량", True, True)).Text = util.NullToNum(.Item("유상지급수량"))
                fpS.Cells(k, Me.f.pos("부가세", True, True)).Text = .Item("부가세")
                fpS.Cells(k, Me.f.pos("정상업체부담액", True, True)).Text = util.NullToStr(.Item("정상업체부담액"))

                If config.cfgFWORK = 38 Then
                    ' ReDim Preserve forces exactly three parts. For example, "A|B" gives m(2) =
                    ' Nothing and an empty cell, while "A|B|C|D" drops "D".
                    Dim m As String() = Split(.Item("약"), "|")
                    ReDim Preserve m(2)
                    fpS.Cells(k, Me.f.pos("약", True, True)).Text = m(0)
                    fpS.Cells(k, Me.f.pos("폐수1", True, True)).Text = m(1)
                    fpS.Cells(k, Me.f.pos("폐수2", True, True)).Text = m(2)
                Else
                    '단위별 가격그리드
                    OilUtil.F단위컬럼레코드(k, dt.DefaultView.Item(k), Nothing)
                End If

                '원본전표 저장
                Me.al원본전표.Add(New Object() {.Item("순번"), .Item("품목코드"), .Item("브랜드"), .Item("단가구분"), .Item("단위"), util.NullToNum(.Item("수량")), .Item("단가"), .Item("공급가액"), .Item("적수"), .Item("거래처번호"), .Item("전표일자"), .Item("전표번호"), .Item("입수"), .Item("과세구분"), .Item("부가세"), .Item("재고량"), util.NullToNum(.Item("기본창고번호")), util.NullToStr(.Item("발주번호"))})   '18개(배열의 크기를 나타낸다)

                GF_DISP(k, False, False)
            End With
        Next
        ' Totals are recomputed once, after every row is in place, rather than row by row.
        SCR_SUM전체재계산()
        Row증가(Me.m라인증가수, True)
        ' Column visibility is set only after loading, from the current warehouse and lot
        ' settings.
        Me.fpS.Columns(Me.f.pos("LOT번호", True, True)).Visible = is입출고창고용거래()
        Me.fpS.Columns(Me.f.pos("포장단위", True, True)).Visible = is로트관리()
        Me.Cursor = Cursors.Arrow
        Return True

    End Function
End Class
