Imports System.Data.OleDb
Imports VelnoLia.util

Partial Public Class TIOSHEET
    Inherits Form

    ''' <summary>
    ''' Takes the isEdit value of the last EditMode call. It is set only inside the gated block, so
    ''' a call whose gate check returns False leaves the earlier value in place.
    ''' </summary>
    Private is편집가능 As Boolean '>>> 편집가능이면 True

    ''' <summary>
    ''' Does all of its work only when the gate call with 18088 returns True; otherwise no control
    ''' changes. It first sets defaults for both modes: many items are disabled or hidden, and
    ''' others follow isEdit combined with config.ChkPass rights. In edit mode it then loads
    ''' balances, lays out the memo and order fields, and colours the tax invoice and statement
    ''' buttons. ParamConn is passed on to every database call. When is전화표시완료 is True, the F거래처라벨표시 call
    ''' is skipped in both modes.
    ''' </summary>
    Public Sub EditMode(ByVal ParamConn As OleDbConnection, ByVal isEdit As Boolean, Optional ByVal is전화표시완료 As Boolean = False)

        ' Both start at 0 and are read after VatUtil.chkSPR, so they only change if that call
        ' fills them.
        Dim taxSeq As Integer, taxSub As Integer

        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18088) Then

            is편집가능 = isEdit

            ' These three buttons are off in every call. Only the edit branch turns them back on,
            ' for some kinds, so in view mode they stay disabled.
            bt입출금.Enabled = False
            bt할인.Enabled = False
            bt부가세.Enabled = False

            ' The copy-read items follow isEdit. The copy-write and file-write items start
            ' disabled and are enabled only in edit mode when ILUTIL.al복사읽기 holds entries.
            ctm복사읽기.Enabled = isEdit
            ctm복사읽기전체.Enabled = isEdit
            ctm복사읽기처음부터.Enabled = isEdit
            ctm복사쓰기앞.Enabled = False
            ctm복사쓰기뒤.Enabled = False
            ctm복사쓰기반품처리.Enabled = False
            ctm화일쓰기.Enabled = False
            ctm핸디터미널수신.Enabled = isEdit
            ctm핸디터미널변환.Enabled = isEdit
            ctm서명조회.Enabled = isEdit

            ' Each delete or cut item needs edit mode and the ChkPass check with 26. Price
            ' reprocessing also needs the check with 38.
            bt삭제.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374904), 26, "")
            ctm삭제.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374912), 26, "")
            ctm삭제전체.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374920), 26, "")
            ctm삭제처음부터.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374928), 26, "")
            ctm잘라내기전체.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374936), 26, "")
            ctm잘라내기선택.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374944), 26, "")
            ctm단가재처리.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374952), 26, "") And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374960), 38, "")
            ctm빈줄삽입.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374968), 26, "")
            ctm다시읽기.Enabled = isEdit

            ctm셋트판매.Enabled = False
            bt셋트판매.Enabled = False
            ctm주문내역.Enabled = False

            ' All order, delivery-date, memo and invoice-number controls are hidden first. Only
            ' the edit-mode layout code shows them again, so view mode always leaves them hidden.
            bt주문찾기.Visible = False
            tb주문번호.Visible = False
            lb납품예정일.Visible = False
            dt납품예정일.Visible = False
            bt비고1.Visible = False
            bt비고2.Visible = False
            tb비고1.Visible = False
            tb비고2.Visible = False
            bt송장번호.Visible = False
            tb송장.Visible = False

            ' The print and tax invoice items start disabled. In edit mode they are enabled again
            ' later, after the document kind and rights are checked.
            bt거래표.Enabled = False
            ctm견적서로인쇄.Enabled = False
            ctm원격프린트로인쇄.Enabled = False
            bt세금서.Enabled = False

            ctm거래처최근거래로입력.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374976), 9, "")
            ctm거래처최근거래.Enabled = ctm거래처최근거래로입력.Enabled
            bt조회.Enabled = ctm거래처최근거래.Enabled
            ctm품목최근거래.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374984), 23, "")
            ctm거래처품목최근거래.Enabled = isEdit And ctm거래처최근거래.Enabled AndAlso ctm품목최근거래.Enabled

            ctm연간거래현황.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3374992), 7, "")
            ctm연간거래현황대체.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375000), 7, "")
            ctm입력시각조회.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375008), 4, "")
            ctm거래처조회.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375016), 4, "")
            ctm대체거래처조회.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375024), 4, "")
            ctm품목조회.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375032), 19, "")
            ctmLOT조회.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375040), 19, "")
            ctm사원조회.Enabled = isEdit And Not (config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375048)) AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375054), 13, "")

            ctm거래처수정.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375062), 2, "")
            ctm대체거래처수정.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375070), 2, "")
            ctm품목수정.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375078), 16, "")
            ctm사원수정.Enabled = isEdit And Not (config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375086)) AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375092), 11, "")

            ' The ledger items need two ChkPass checks each. The alternate-customer ledger simply
            ' follows the customer ledger item.
            ctm거래처원장.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375100), 1, "") And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375108), 2, "")
            ctm품목원장.Enabled = isEdit And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375116), 3, "") And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375124), 4, "")
            ctm대체거래처원장.Enabled = isEdit And ctm거래처원장.Enabled
            ' Shown only in edit mode and only for InWorkKind 3.
            ctm경상손익전표입력.Visible = isEdit And InWorkKind = 3

            bt저장.Enabled = isEdit
            bt과거품목검색이력.Enabled = isEdit
            bt품목.Enabled = isEdit
            bt비고1.Enabled = isEdit
            tb비고1.Enabled = isEdit
            bt비고2.Enabled = isEdit
            tb비고2.Enabled = isEdit
            bt송장번호.Enabled = isEdit
            tb송장.Enabled = isEdit

            ctm금액환경.Enabled = isEdit
            ctm비고환경.Enabled = isEdit
            ctm규격검색.Enabled = isEdit
            ' Quantity entry also needs is수량입력허용 to be True, and price entry (below) needs is단가입력허용. Both
            ' are fields of the class.
            ctm수량입력.Enabled = isEdit And is수량입력허용
            ctm단위란환경.Enabled = isEdit
            ctm단위란양식변경.Enabled = isEdit
            ctm단가입력.Enabled = isEdit And is단가입력허용
            ctm부가세입력.Enabled = isEdit
            ' Unchecked and disabled on every call. Only edit mode with config.cfgFWORK = 38
            ' checks it again, and even then it stays disabled.
            ctm수량2입력.Enabled = False
            ctm수량2입력.Checked = False

            ' These two calls run before the mode branch, so they happen in both edit and view
            ' mode.
            F라이트제한()
            F창제목(False)

            If isEdit Then

                ' Runs only in edit mode.
                F마스타보호(ParamConn)

                ' Reset to 0 first, so it stays 0 when the relevant key is not positive. For kinds
                ' 22 and 23 it is read by mJi, and mCust is ignored. For example, kind 22 with mJi
                ' = 0 keeps 0 even when mCust is set. Other kinds read it by mCust.
                guraeVAT = 0
                If InWorkKind = 22 Or InWorkKind = 23 Then
                    If mJi > 0 Then
                        guraeVAT = CInt(DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375132), mJi, False, False))
                    End If
                ElseIf mCust > 0 Then
                    guraeVAT = CInt(DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375142), mCust, False, False))
                End If

                is빈전표초기화중 = False

                Dim custKey As Integer, printCust As Integer
                Dim dtTax As DataTable
                Dim stateCode As String

                '>>> 전잔액
                If mCust > 0 AndAlso DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375152), mCust, False, False) = 0 AndAlso util.ASCAN(New Integer() {1, 2, 3, 4, 13, 14, 16, 17, 18, 19, 20, 21}, InWorkKind) > -1 Then
                    ' The customer opening balance is computed only when mCust is positive,
                    ' GuraeRead for mCust returns 0, and InWorkKind is in the first list. The call
                    ' passes mJunNo - 1 rather than the current voucher number. The
                    ' alternate-customer balance is then set to 0.
                    mCust_JUNJAN = MainUt.CUSTJAN_DATE(ParamConn, mDate, mJunNo - 1, mCust, 0, 0, False)
                    mCust2_JUNJAN = 0
                ElseIf mJi > 0 AndAlso DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375170), mJi, False, False) = 0 AndAlso (util.ASCAN(New Integer() {22, 23}, InWorkKind) > -1 Or InWorkKind = 26 And config.svFJIJAN = 2) Then
                    mCust_JUNJAN = 0
                    mCust2_JUNJAN = MainUt.CUSTJAN_DATE(ParamConn, mDate, mJunNo - 1, mJi, 0, 0, False)
                Else
                    mCust_JUNJAN = 0
                    mCust2_JUNJAN = 0
                End If

                ' The same skip on is전화표시완료 appears in the view branch. In both modes the full
                ' recalculation runs before SumDisp.
                If Not is전화표시완료 Then
                    F거래처라벨표시(ParamConn)
                End If

                SCR_SUM전체재계산()
                SumDisp(False)

                If config.cfgFWORK = 38 Then
                    ctm수량2입력.Checked = True
                End If

                ' Only kinds 3, 4, 22 and 23 get this button. Kinds 4 and 23 share one caption,
                ' and 3 and 22 share the other. Enablement depends only on the ChkPass check with
                ' 68.
                If util.ASCAN(New Integer() {3, 4, 22, 23}, InWorkKind) > -1 Then
                    If InWorkKind = 4 Or InWorkKind = 23 Then
                        bt입출금.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375188)
                    Else
                        bt입출금.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375204)
                    End If
                    bt입출금.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375220), 68, "")
                End If

                ' Kinds 5, 6, 11 and 12 keep the discount and VAT buttons disabled from the top.
                ' Kinds 7 and 8 get them here but lose them again further down.
                If util.ASCAN(New Integer() {5, 6, 11, 12}, InWorkKind) = -1 Then
                    bt할인.Enabled = True
                    bt부가세.Enabled = True
                End If

                ' Kinds 1, 3 and 22 share one caption pair, and 2, 4 and 23 the other. For 13, 14
                ' and 21 the statement caption starts with the trimmed text of cb입력구분. The tax
                ' invoice caption is untouched for kinds outside the first two cases.
                Select Case InWorkKind
                    Case 1, 3, 22
                        bt거래표.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375228)
                        bt세금서.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375246)
                    Case 2, 4, 23
                        bt거래표.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375264)
                        bt세금서.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375282)
                    Case 13, 14, 21
                        bt거래표.Text = cb입력구분.Text.Trim & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375300)
                    Case 7, 8
                        bt거래표.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375312)
                    Case Else
                        bt거래표.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375328)
                End Select

                ctm주문내역.Visible = False

                ' For one MAINWORK value this whole block is skipped, and the memo, invoice-number
                ' and order controls stay hidden.
                If config.MAINWORK <> ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375346) Then

                    bt비고1.Visible = True
                    tb비고1.Visible = True
                    bt비고2.Visible = True
                    tb비고2.Visible = True
                    ' The invoice-number field is shown only when config.cfgFWORK_ShopLinker is 1.
                    bt송장번호.Visible = config.cfgFWORK_ShopLinker = 1
                    tb송장.Visible = config.cfgFWORK_ShopLinker = 1

                    ' Any svFS_BALJU of 1 or more counts as on. The order layout also needs
                    ' InWorkKind to be in the list below.
                    Dim isBalju As Boolean = config.svFS_BALJU >= 1

                    If isBalju And util.ASCAN(New Integer() {1, 2, 3, 4, 13, 16, 17, 18, 20, 21, 22, 23}, InWorkKind) > -1 Then

                        ' The order layout moves all six memo and invoice controls 322 pixels
                        ' right of the plain layout. For example, bt비고1 goes from 83 to 405 and
                        ' tb송장 from 518 to 840. Each button keeps its text box 50 pixels to its
                        ' right.
                        bt비고1.Left = 405
                        tb비고1.Left = 455
                        bt비고2.Left = 633
                        tb비고2.Left = 683
                        bt송장번호.Left = 790
                        tb송장.Left = 840

                        ' This case list matches the outer filter, so the block always runs here.
                        ' The order number starts read-only, and the delivery date starts
                        ' disabled.
                        Select Case InWorkKind
                            Case 1, 2, 3, 4, 13, 16, 17, 18, 20, 21, 22, 23
                                dt납품예정일.Enabled = False
                                tb주문번호.ReadOnly = True

                                ' Kinds 13 and 21 with an empty order number get a new one. It is
                                ' built from mDate through util.STRT, a separator, and mJunNo
                                ' passed to util.STRZERO with width 5. The delivery date is then
                                ' set to config.x가상시계 and the number made editable. An existing
                                ' number stays read-only.
                                If util.ASCAN(New Integer() {13, 21}, InWorkKind) > -1 Then
                                    If tb주문번호.Text.Trim = "" Then
                                        tb주문번호.Text = util.STRT(mDate, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375352), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375358) & util.STRZERO(mJunNo, 5)
                                        dt납품예정일.Value = config.x가상시계
                                        tb주문번호.ReadOnly = False
                                    End If
                                    lb납품예정일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375364)
                                    dt납품예정일.Enabled = True
                                Else
                                    lb납품예정일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375372)
                                End If

                                bt주문찾기.Visible = True
                                ' The order search button is shown for every kind here, but kind
                                ' 21 cannot use it.
                                If util.ASCAN(New Integer() {21}, InWorkKind) > -1 Then
                                    bt주문찾기.Enabled = False
                                Else
                                    bt주문찾기.Enabled = True
                                End If

                                tb주문번호.Visible = True
                                lb납품예정일.Visible = True
                                dt납품예정일.Visible = True
                        End Select

                        ' This runs after the block above, so it has the final say on the
                        ' delivery-date controls. They are disabled for the two purchase and sales
                        ' groups and enabled for 13 and 21. It also sets the order-history caption
                        ' per group.
                        Select Case InWorkKind
                            Case 1, 3, 17, 22
                                ctm주문내역.Enabled = True
                                ctm주문내역.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375380)
                                lb납품예정일.Enabled = False
                                dt납품예정일.Enabled = False
                            Case 2, 4, 16, 18, 20, 23
                                ctm주문내역.Enabled = True
                                ctm주문내역.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375400)
                                lb납품예정일.Enabled = False
                                dt납품예정일.Enabled = False
                            Case 13, 14, 21
                                lb납품예정일.Enabled = True
                                dt납품예정일.Enabled = True
                        End Select

                    Else

                        ' The plain layout, used when ordering is off or the kind is not in the
                        ' list.
                        bt비고1.Left = 83
                        tb비고1.Left = 133
                        bt비고2.Left = 311
                        tb비고2.Left = 361
                        bt송장번호.Left = 468
                        tb송장.Left = 518

                    End If

                End If

                ' The paste and file-write items are enabled only when ILUTIL.al복사읽기 has entries.
                ' Paste-as-return stays off for kinds 7 and 8.
                If ILUTIL.al복사읽기.Count > 0 Then
                    ctm화일쓰기.Enabled = True
                    ctm복사쓰기앞.Enabled = True
                    ctm복사쓰기뒤.Enabled = True
                    If util.ASCAN(New Integer() {7, 8}, InWorkKind) > -1 Then
                        ctm복사쓰기반품처리.Enabled = False
                    Else
                        ctm복사쓰기반품처리.Enabled = True
                    End If
                End If

                ' Kinds 15, 16 and 20 get one caption pair for the set-sale items, and all other
                ' kinds get the other.
                If Not (config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375420)) And config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375426), 27, "") Then
                    If util.ASCAN(New Integer() {15, 16, 20}, InWorkKind) > -1 Then
                        ctm셋트판매.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375434)
                        bt셋트판매.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375462)
                    Else
                        ctm셋트판매.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375476)
                        bt셋트판매.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375502)
                    End If
                    ctm셋트판매.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375520), 27, "")
                    bt셋트판매.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375528), 27, "")
                End If

                ' This must stay after the earlier enables for the money, discount, VAT and
                ' set-sale buttons, because it turns them off again for kinds 7 and 8. The
                ' statement button's final state is set further down.
                If util.ASCAN(New Integer() {7, 8}, InWorkKind) > -1 Then
                    bt거래표.Enabled = True
                    bt세금서.Enabled = False
                    bt입출금.Enabled = False
                    bt할인.Enabled = False
                    bt부가세.Enabled = False
                    bt셋트판매.Enabled = False
                    ctm셋트판매.Enabled = False
                End If

                '>>> 세금서 발행여부
                If mJi > 0 And (InWorkKind = 22 Or InWorkKind = 23) Then
                    ' The tax invoice lookup uses mJi only for kinds 22 and 23 with a positive
                    ' mJi. Kind 23 with mJi = 0 falls back to mCust. The statement check below
                    ' always uses mCust.
                    custKey = mJi
                Else
                    custKey = mCust
                End If

                ' A found invoice turns the button red. A positive taxSeq also triggers a fetch of
                ' the electronic record. When that fetch returns no rows, the caption set on the
                ' next line stays as it is.
                If VatUtil.chkSPR(ParamConn, dt날짜.Value.Date, custKey, mJunNo, taxSeq, taxSub) Then
                    bt세금서.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375536)
                    If taxSeq > 0 Then
                        stateCode = ""
                        dtTax = New DataTable
                        dtTax = VatUtil.P전자계산서SEQ레코드(taxSeq, taxSub, True)
                        If dtTax.Rows.Count > 0 Then
                            stateCode = util.NullToStr(dtTax.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375554)))
                            ' The status text is added to the caption only when the record's code
                            ' appears in config.e전자계산서상태.
                            If Array.IndexOf(config.e전자계산서상태, stateCode) > -1 Then
                                bt세금서.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375570) & VatUtil.P전자계산서상태(stateCode, False) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375582)
                            End If
                        End If
                    End If
                    bt세금서.ForeColor = Color.Red
                Else
                    bt세금서.ForeColor = Color.Black
                End If

                '>>> 거래표 인쇄여부
                printCust = mCust
                ' A statement already found for this date, customer, voucher and kind changes the
                ' caption through util.STRT and turns the button red. Otherwise the button is
                ' black.
                If VatUtil.chk거래표인쇄(ParamConn, dt날짜.Value.Date, printCust, mJunNo, InWorkKind) Then
                    bt거래표.Text = util.STRT(bt거래표.Text, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375588), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375600))
                    bt거래표.ForeColor = Color.Red
                Else
                    bt거래표.ForeColor = Color.Black
                End If

                ' Kinds 13, 14 and 21 need the check with 67. Kinds 7 and 8 need both 65 and 67.
                ' All others need 65, and for kinds 1–4, 22 and 23 the quote print also needs 65
                ' and 67.
                If InWorkKind = 13 Or InWorkKind = 14 Or InWorkKind = 21 Then
                    bt거래표.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375612), 67, "")
                ElseIf util.ASCAN(New Integer() {7, 8}, InWorkKind) > -1 Then
                    bt거래표.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375620), 65, "") AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375628), 67, "")
                Else
                    bt거래표.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375636), 65, "")
                    If util.ASCAN(New Integer() {1, 2, 3, 4, 22, 23}, InWorkKind) > -1 Then
                        ctm견적서로인쇄.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375644), 65, "") AndAlso config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375652), 67, "")
                    End If
                End If

                ' Depends only on MainUt.VIP유료, not on the document kind or rights.
                ctm원격프린트로인쇄.Enabled = MainUt.VIP유료(False)

                ' Only the sale and purchase kinds can get the tax invoice button back. Every
                ' other kind keeps it disabled from the top.
                Select Case InWorkKind
                    Case 1, 3, 22
                        bt세금서.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375660), 66, "")
                    Case 2, 4, 23
                        bt세금서.Enabled = config.ChkPass(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3375668), 66, "")
                End Select

                ' Runs last and only in edit mode, after every control has been set.
                Lock쉬트(-1, -1, -1)
                GoEmptyRow(-1)

            Else

                ' View mode repeats the load and recalculation steps. It skips all layout and
                ' rights work and ends with F그리드포커스, which only this branch calls.
                If Not is전화표시완료 Then
                    F거래처라벨표시(ParamConn)
                End If

                SCR_SUM전체재계산()
                SumDisp(False)
                F그리드포커스()

            End If

        End If

    End Sub

End Class
