Imports VelnoLia.DBUtil
Imports VelnoLia.util
Imports VelnoLia.clsSetInfo

''' <summary>
''' Keeps the slip being sold in DtILPanme (item rows) and DtILPanme_Spec, edits them only through
''' PanmeTable, and tracks the current customer in dbDrGurae. Almost every path that finishes or
''' abandons a slip ends in NewPanme신규판매, which clears both tables and puts the retail customer
''' back, so callers can expect an empty slip afterwards. The customer row is written in two places
''' at once, PanmeTable.DtRow판매거래처 and config.xPos판매처, and every customer switch in this class sets
''' both.
''' </summary>
Public Class clsPanme
    Public Enum eTextBoxMode As Byte
        코드
        전화
        품명
        고객명
    End Enum

    ''' <summary>
    ''' Payment routes only 현금결재, 카드결재 and 기타결재. Any other value passed to it does nothing. The two
    ''' NO_VAN values are chosen inside Pay일반현금카드 and handed to fmPay.
    ''' </summary>
    Public Enum ePayKind As Byte
        현금결재 = 0
        카드결재 = 1
        카드결재NO_VAN = 2
        기타결재 = 3
        기타결재NO_VAN = 4
    End Enum
    ''' <summary>
    ''' Set from the multi-payment form when it closes. When either this or p카드승인번호 is non-blank,
    ''' the save routines pass the new slip number to POS_승인번호저장.
    ''' </summary>
    Public p현금승인번호 As String = ""
    Public p카드승인번호 As String = ""
    ''' <summary>
    ''' When True, an item added from a search gets quantity -1 instead of the default, so it enters
    ''' the slip as a return line.
    ''' </summary>
    Public isBanPumMode As Boolean
    Dim fmMsgCardCH As fmAskCardInfo = New fmAskCardInfo
    ''' <summary>
    ''' Built once in New over the two tables below. Those tables are only ever cleared and never
    ''' replaced, so the references PanmeTable holds stay valid for the life of this object.
    ''' </summary>
    Dim PanmeTable As clsPanmeTable
    Dim DtILPanme As DataTable = New DataTable
    Dim DtILPanme_Spec As DataTable = New DataTable
    Dim dbDrItem As clsDbDrItem
    Dim dbDrGurae As clsDbDrGurae
    ''' <summary>
    ''' Default quantity for the next added item. NewPanme resets it to 1 and SetDefaultEa
    ''' overwrites it. SelectItem leaves the last multi-selected quantity in it, and both AddItem
    ''' paths reset it to 1 or -1.
    ''' </summary>
    Private PreItem_Spec As Decimal = 1
    Private PreJunNo As Integer = 0
    ''' <summary>
    ''' Customer code of the slip. PanmeList takes it from a loaded past sale, and NewPanme takes it
    ''' from the current customer's fn.CODE.
    ''' </summary>
    Private IF_Gurae As Integer
    Private PreCustName As String = ""
    ''' <summary>
    ''' The order matters here. Both lookup objects and PanmeTable must exist before NewPanme신규판매
    ''' runs, because it looks up the retail customer and assigns that row to PanmeTable.
    ''' </summary>
    Public Sub New(ByVal mMsg As System.Windows.Forms.Label)
        dbDrGurae = New clsDbDrGurae
        dbDrItem = New clsDbDrItem
        PanmeTable = New clsPanmeTable(DtILPanme, DtILPanme_Spec)
        Me.NewPanme신규판매()
    End Sub

    ''' <summary>
    ''' Works in two modes, decided by whether the slip has rows. A non-empty slip is offered for
    ''' saving as a held order, while an empty slip opens the list of held orders so one can be
    ''' recalled into it.
    ''' </summary>
    Public Sub doWait()
        If DtILPanme.Rows.Count > 0 Then
            Dim fm As fmAsk보류저장 = New fmAsk보류저장
            fm.lblCust.Text = CStr(Me.GuraeInfo(fn.CUST_NAME))
            fm.lblTotEa.Text = NumStr(CDec(Total(fn.EA)))
            fm.lblTotGum.Text = NumStr(CDec(Total(fn.GUM)))
            fm.ShowDialog()

            ' The print step runs only after SaveWaitData succeeds. The success message and the
            ' reset to a new slip come after printing.
            If fm.DialogResult = DialogResult.OK Then
                Dim db수주보류 As New clsDbDrWait
                If db수주보류.SaveWaitData(DtILPanme) Then
                    If fm.ck내역인쇄.Checked Then
                        ' Printing goes ahead only when the WAIT_RECI setting reads exactly 2. Any
                        ' other value shows the failure message, resets to a new slip because the
                        ' held order is already saved, and leaves the sub before the success message.
                        If util.cfg숫자(sec.SHOW_LEDGER, sec.WAIT_RECI, "") <> 2 Then
                            MsgBox(">수주 전표 인쇄 실패.")
                            NewPanme신규판매()
                            Exit Sub
                        End If

                        ' The print object takes its date, slip number and customer code from the
                        ' first slip row, and the customer name is read separately through
                        ' GuraeRead. The whole table is then handed over as the print data.
                        Dim posObj As New C카드단말기
                        posObj.mDate = DtILPanme.Rows(0)(fn.DATE)
                        posObj.mJunNo = DtILPanme.Rows(0)(fn.JUNNO)
                        posObj.p판매처 = DtILPanme.Rows(0)(fn.PCode)
                        posObj.p판매처Name = DBUtil.GuraeRead(fn.C_NAME, posObj.p판매처, False, False)
                        posObj._Dt = DtILPanme

                        If SetInfo.PrtJan Then
                            Dim dbDrJunjan As New clsDbDrJunJan
                            Dim prejan As Decimal = dbDrJunjan.CalcJunJan(DtILPanme.Rows(0)(fn.CODE), DtILPanme.Rows(0)(fn.PCode), DtILPanme.Rows(0)(fn.DATE), False)
                        End If

                        ' The Kicc2015 connection is opened only in mode 2, and only when
                        ' is연결상태2015 reports it is not already connected. This has to happen
                        ' before the print call below.
                        If util.cfg숫자(sec.KICC_CN2_MODE, sec.WAIT_RECI, "") = 2 Then
                            If Not KiccDLL.is연결상태2015 Then
                                Dim PosObj2 As Kicc2015 = New Kicc2015
                                PosObj2.Connect()
                            End If
                        End If

                        posObj.KICC2015수주보류전표인쇄()

                    End If

                    InfoMessage("", True) = eMsg.수주저장성공
                    NewPanme신규판매()
                End If
            End If
        Else
            ' Recall path, taken when the slip is empty.
            Dim fm As fmListWait = New fmListWait
            fm.ShowDialog()
            If fm.DialogResult = DialogResult.OK Then
                Dim db수주보류 As New clsDbDrWait
                ' CanDelete is checked before anything is loaded. When it fails, the warning is
                ' shown and the current slip is left untouched.
                If db수주보류.CanDelete(fm.SelectedNO, fm.SelecteddDate) Then
                    If db수주보류.GetWait(fm.SelectedNO, fm.SelecteddDate) Then
                        If db수주보류.DTselect.Rows.Count > 0 Then
                            ' The held order's customer must be found first. It becomes the slip
                            ' customer before the rows are bound, and the held order is deleted
                            ' only after binding, so it cannot be recalled twice.
                            If Me.dbDrGurae.Find(db수주보류.DTselect.Rows(0)("판매처코드")) Then
                                Me.PanmeTable.DtRow판매거래처 = dbDrGurae.Info
                                config.xPos판매처 = Me.dbDrGurae.Info
                                PanmeTable.BindWait2PanmeDt(db수주보류.DTselect)
                                db수주보류.DeleteWait(db수주보류.DTselect.Rows(0)("NO"), db수주보류.DTselect.Rows(0)("날짜"))
                                InfoMessage("", True) = eMsg.수주불러우기성공
                            End If
                        End If
                    End If
                Else
                    MessageBox.Show("삭제할 수 없습니다." & vbCrLf & "이미 삭제된 자료이거나 매출이 이루어졌습니다.", sm.notice, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If

    End Sub
    Public ReadOnly Property PosName() As String
        Get
            Return SetInfo.PosName
        End Get
    End Property
    ''' <summary>
    ''' PanmeTable reports -1 when no row was modified, and that is returned as 0. Otherwise the key
    ''' is looked up in PanmeDv, which is sorted on process순번, so the result is a view position. For
    ''' example, with rows keyed 3, 5 and 7, key 5 gives 1. DataView.Find gives -1 for a key it
    ''' cannot find.
    ''' </summary>
    Public ReadOnly Property Modifiedrowkey() As Integer
        Get
            If PanmeTable.Modifiedrowkey = -1 Then Return 0
            Return PanmeDv.Find(PanmeTable.Modifiedrowkey)
        End Get
    End Property

    ''' <summary>
    ''' Opens the item search with empty text. A multi-selection comes back in config.selITEM, with
    ''' matching quantities in config.selITEMea. Items are added in order, and the first failed add
    ''' returns False, leaving earlier items on the slip. A single code uses PreItem_Spec as it
    ''' stands, or -1 in return mode. A code that Find cannot locate ends with the default False.
    ''' </summary>
    Public Function SelectItem(Optional ByVal FindWithSpecialCode As Boolean = False) As Boolean
        Dim i As Integer
        Dim result As Boolean
        Dim code As Integer
        Dim strArray() As String

        code = POS품목검색("", strArray)


        If config.selITEM.Length > 0 Then
            For i = 0 To config.selITEM.Length - 1
                code = config.selITEM(i)
                PreItem_Spec = config.selITEMea(i)

                If dbDrItem.Find(code) Then
                    result = PanmeTable.F판매전표_품목추가(dbDrItem.Info, PreItem_Spec, False, "")
                End If
                If Not result Then
                    Return False
                End If
            Next
            Return True
        Else
            If code > 0 Then
                If dbDrItem.Find(code) Then
                    If Me.isBanPumMode Then PreItem_Spec = -1
                    Return PanmeTable.F판매전표_품목추가(dbDrItem.Info, PreItem_Spec, False, "")
                End If
            Else
                Return False
            End If
        End If

    End Function


#Region " 전표 관련 코드 : Panme "
    ''' <summary>
    ''' Allowed only on an empty slip. Each of the three choices first resets the slip, loads the
    ''' chosen past sale and switches the customer to that sale's customer, then binds its rows with
    ''' a different pair of flags.
    ''' </summary>
    Public Sub PanmeList()
        If DtILPanme.Rows.Count > 0 Then
            ErrorMessage = eMsg.이전거래클릭불가
            Exit Sub
        End If
        Dim fm As fmListPanme이전거래 = New fmListPanme이전거래
        fm.ShowDialog()
        If fm.DialogResult = DialogResult.OK And fm.WhatToDo = fmListPanme이전거래.eWhatToDo.이전내역으로매출 Then
            Dim dbListPanme As clsDbDrILPanme
            NewPanme신규판매()
            dbListPanme = New clsDbDrILPanme()
            If dbListPanme.GetILPanme(fm.SelectedNO, fm.SelecteddDate) Then
                If dbListPanme.DTselect.Rows.Count > 0 Then
                    ' When 구입처코드 is 22, the customer code is taken from the 코드 column instead. The
                    ' same rule is repeated in the other two branches.
                    If dbListPanme.DTselect.Rows(0)("구입처코드") = 22 Then
                        IF_Gurae = dbListPanme.DTselect.Rows(0)("코드")
                    Else
                        IF_Gurae = dbListPanme.DTselect.Rows(0)("구입처코드")
                    End If

                    If Me.dbDrGurae.Find(IF_Gurae) Then
                        Me.PanmeTable.DtRow판매거래처 = Me.dbDrGurae.Info
                        config.xPos판매처 = Me.dbDrGurae.Info
                        ' Resale: the rows are bound with both flags False and left on screen to
                        ' be sold again.
                        PanmeTable.BindILPanme2PanmeDt(dbListPanme.DTselect, False, False)
                        InfoMessage("", True) = eMsg.이전거래로새판매하기
                    Else
                        ErrorMessage = eMsg.이전거래불러오기실패
                    End If
                Else
                    ErrorMessage = eMsg.이전거래불러오기실패
                End If
            Else
                ErrorMessage = eMsg.이전거래불러오기실패
            End If

        ElseIf fm.DialogResult = DialogResult.OK And fm.WhatToDo = fmListPanme이전거래.eWhatToDo.전체반품 Then
            Dim dbListPanme As clsDbDrILPanme
            NewPanme신규판매()
            dbListPanme = New clsDbDrILPanme()


            If dbListPanme.GetILPanme(fm.SelectedNO, fm.SelecteddDate) Then

                If dbListPanme.DTselect.Rows.Count > 0 Then
                    If dbListPanme.DTselect.Rows(0)("구입처코드") = 22 Then
                        IF_Gurae = dbListPanme.DTselect.Rows(0)("코드")
                    Else
                        IF_Gurae = dbListPanme.DTselect.Rows(0)("구입처코드")
                    End If

                    If Me.dbDrGurae.Find(IF_Gurae) Then
                        Me.PanmeTable.DtRow판매거래처 = Me.dbDrGurae.Info
                        config.xPos판매처 = Me.dbDrGurae.Info
                        ' Full return: the rows are bound with both flags True, and control goes
                        ' straight to multi-payment without further editing.
                        PanmeTable.BindILPanme2PanmeDt(dbListPanme.DTselect, True, True)
                        Me.Payment(ePayKind.기타결재)
                    Else
                        ErrorMessage = eMsg.이전거래불러오기실패
                    End If
                Else
                    ErrorMessage = eMsg.이전거래불러오기실패

                End If
            Else
                ErrorMessage = eMsg.이전거래불러오기실패
            End If

        ElseIf fm.DialogResult = DialogResult.OK And fm.WhatToDo = fmListPanme이전거래.eWhatToDo.일부반품 Then
            Dim dbListPanme As clsDbDrILPanme
            NewPanme신규판매()
            dbListPanme = New clsDbDrILPanme()

            If dbListPanme.GetILPanme(fm.SelectedNO, fm.SelecteddDate) Then

                If dbListPanme.DTselect.Rows.Count > 0 Then
                    If dbListPanme.DTselect.Rows(0)("구입처코드") = 22 Then
                        IF_Gurae = dbListPanme.DTselect.Rows(0)("코드")
                    Else
                        IF_Gurae = dbListPanme.DTselect.Rows(0)("구입처코드")
                    End If

                    If Me.dbDrGurae.Find(IF_Gurae) Then
                        Me.PanmeTable.DtRow판매거래처 = Me.dbDrGurae.Info
                        config.xPos판매처 = Me.dbDrGurae.Info
                        ' Partial return: the rows are bound with (False, True) and left on the
                        ' slip so lines can be edited before payment.
                        PanmeTable.BindILPanme2PanmeDt(dbListPanme.DTselect, False, True)
                    Else
                        ErrorMessage = eMsg.이전거래불러오기실패
                    End If
                Else
                    ErrorMessage = eMsg.이전거래불러오기실패
                End If
            Else
                ErrorMessage = eMsg.이전거래불러오기실패
            End If
        Else
            InfoMessage("", False) = eMsg.공백

        End If

        ' Lets pending window messages be processed after the dialog and any slip rebuild.
        Application.DoEvents()
    End Sub

#End Region

#Region " 전표 관련 코드 : Gurae "

    ''' <summary>
    ''' Opens the customer search prefilled with TelStr and reads the chosen code from the first
    ''' array element. A code of 0 or less reports 고객찾기실패. A code that Find cannot locate returns
    ''' the default False with no message.
    ''' </summary>
    Public Function SelectGurae(ByVal TelStr As String, ByVal SearchKind As eHowSearchGurae) As Boolean

        Dim strArray() As String
        Dim code As Integer
        POS거래처검색(TelStr, strArray)
        code = CInt(strArray(0))

        If code > 0 Then
            ' When util.drAT finds fn.CODE in config.xPosMode, the code is taken as a branch code
            ' instead. Only codes accepted by IsJijomCode are stored, and the slip customer is not
            ' changed.
            If util.drAT(fn.CODE, config.xPosMode, False) > 0 Then
                If SetInfo.IsJijomCode(code) Then
                    SetInfo.JijomCode = code
                    Return True
                End If

                MessageBox.Show("지점코드가 아닙니다." & vbCr & vbLf & "지점코드만 입력가능합니다.", sm.notice, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If Me.dbDrGurae.Find(code) Then
                ' Switching customer mid-sale is refused unless SetInfo.GuraeChange allows it. The
                ' check counts the rows in PanmeDv.
                If SetInfo.GuraeChange = False And PanmeDv.Count > 0 Then
                    ErrorMessage = eMsg.판매중거래처변경불가
                    Return False
                End If
                Me.PanmeTable.DtRow판매거래처 = dbDrGurae.Info
                config.xPos판매처 = dbDrGurae.Info
                InfoMessage("", True) = eMsg.고객변경성공
                Return True
            End If
        Else
            ErrorMessage = eMsg.고객찾기실패
            Return False
        End If

    End Function
    ''' <summary>
    ''' Same as the overload above, but takes the code from the search's return value and never uses
    ''' the branch-code path. NewPanme loops on this until a customer is chosen.
    ''' </summary>
    Public Function SelectGurae() As Boolean

        Dim code As Integer
        Dim code2 As String = ""
        Dim arr As String() = Nothing
        code = POS거래처검색(code2, arr)

        If code > 0 Then
            If Me.dbDrGurae.Find(code) Then
                If SetInfo.GuraeChange = False And PanmeDv.Count > 0 Then
                    ErrorMessage = eMsg.판매중거래처변경불가
                    Return False
                End If

                Me.PanmeTable.DtRow판매거래처 = Me.dbDrGurae.Info
                config.xPos판매처 = Me.dbDrGurae.Info
                InfoMessage("", True) = eMsg.고객변경성공
                Return True
            End If
        Else
            ErrorMessage = eMsg.고객찾기실패
            Return False
        End If
    End Function
#End Region

#Region " 전표 관련 코드 : 수량 "


    Public WriteOnly Property SetDefaultEa() As Decimal
        Set(ByVal Value As Decimal)
            PreItem_Spec = Value
        End Set
    End Property

#End Region


#Region " 전표 관련 코드 : 총금액 "


    ''' <summary>
    ''' A Collection keyed by fn constants such as fn.EA, fn.GUM and fn.TOT, read straight from
    ''' PanmeTable.
    ''' </summary>
    Public ReadOnly Property Total() As Collection
        Get
            Return PanmeTable.Total
        End Get
    End Property

#End Region

#Region " 정산 처리 "

    ''' <summary>
    ''' With AllowIpgum off, an empty slip is refused for every kind. With it on, an empty slip can
    ''' reach multi-payment as a deposit only. Cash and card always need rows and a total other than
    ''' exactly 0D.
    ''' </summary>
    Public Sub Payment(ByVal PayKind As ePayKind)

        If SetInfo.AllowIpgum = False And Me.DtILPanme.Rows.Count <= 0 Then
            InfoMessage("", True) = eMsg.외상입금처리불가
            Exit Sub
        End If

        If PayKind = ePayKind.기타결재 Then
            pay기타거래(PayKind)
        ElseIf (PayKind = ePayKind.현금결재) Or (PayKind = ePayKind.카드결재) Then
            If Me.DtILPanme.Rows.Count <= 0 Then
                InfoMessage("", True) = eMsg.외상입금모드안내
                Exit Sub
            End If

            If Me.PanmeTable.Total(fn.TOT) = 0D Then
                InfoMessage("", True) = eMsg.총금액0원정산불가
                Exit Sub
            End If

            Pay일반현금카드(PayKind)
        End If
    End Sub

    ''' <summary>
    ''' An empty slip with AllowIpgum on is the deposit-only case. It passes a total of 0 and a
    ''' local flag of False, which also disables the tax-invoice button. Otherwise the button is
    ''' disabled only when the customer's fn.INFO is blank.
    ''' </summary>
    Private Sub pay기타거래(ByVal a As ePayKind)
        Dim fm As fmPay_Multi
        Dim AllowIpgum As Boolean
        Dim 총금액 As Decimal
        If SetInfo.AllowIpgum = True And Me.DtILPanme.Rows.Count <= 0 Then
            총금액 = 0
            AllowIpgum = False
        Else
            총금액 = Total(fn.TOT)
            AllowIpgum = True
        End If

        ' AllowIpgum : True 외상입금 설정임
        fm = New fmPay_Multi(DtILPanme, DtILPanme_Spec, 총금액, GuraeJan, ePayKind.기타결재, GuraeInfo, AllowIpgum)

        If AllowIpgum Then
            If GuraeInfo(fn.INFO).ToString.Trim = "" Then
                fm.btPrtVat.Enabled = False
            End If
        Else
            fm.btPrtVat.Enabled = False
        End If

        fm.ShowDialog()
        ' The approval numbers are copied before DialogResult is checked, so a cancelled form
        ' still replaces the ones held here.
        p현금승인번호 = fm.clsPayment_Multi객체.p현금승인번호
        p카드승인번호 = fm.clsPayment_Multi객체.p카드승인번호

        If fm.DialogResult <> DialogResult.OK Then Exit Sub
        ' A deposit-only payment is refused when the form shows a total deposit of "0".
        If SetInfo.AllowIpgum And Me.DtILPanme.Rows.Count <= 0 And fm.lblTotIpgum.Body_Caption.Trim = "0" Then
            InfoMessage("", True) = eMsg.입금모드0원처리불가
            Exit Sub
        End If
        ' Every mode saves first and calls NewPanme신규판매 last. Printing reads DtILPanme.Rows(0), so
        ' clearing the slip earlier would lose the date and slip number.
        Select Case fm.PrintMode
            Case clsPayment_Multi.ePrintMode.영수증출력
                If Not 계산서저장처리() Then Exit Sub
                PrintReciept(fm)
                NewPanme신규판매()
            Case clsPayment_Multi.ePrintMode.거래명세서
                If Not 계산서저장처리() Then Exit Sub
                POS거래명세표인쇄(DtILPanme.Rows(0)("거래유형"), DtILPanme.Rows(0)("전표번호"))
                NewPanme신규판매()
            Case clsPayment_Multi.ePrintMode.거래명세서세금계산서
                ' A Cancel on the item-name form stops the payment before anything is saved.
                If SetInfo.CallVatItemNameForm Then
                    Dim fmVatW As New fmVatWrite
                    fmVatW.ShowDialog()
                    If fmVatW.DialogResult = DialogResult.Cancel Then Exit Sub
                End If

                ' 세금계산서 saves the slip with VAT entries included. The two VatDataTable calls then
                ' list the invoices issued for this slip, first with True and then with False, and
                ' each list is shown only when it has rows.
                If Not 세금계산서(True) Then Exit Sub
                POS거래명세표인쇄(DtILPanme.Rows(0)("거래유형"), DtILPanme.Rows(0)("전표번호"))
                Dim dbDrVat As clsDbDrVat = New clsDbDrVat
                dbDrVat.VatDataTable(DtILPanme.Rows(0)("날짜"), DtILPanme.Rows(0)("전표번호"), True)
                If dbDrVat.DTselect.Rows.Count > 0 Then
                    Dim fm세금 As fmAskPrtVat = New fmAskPrtVat(dbDrVat.DTselect)
                    fm세금.pnMsg.TitleText = "세금용"
                    fm세금.Text = "세금용(거래처용) 세금계산서 발행현황.."
                    fm세금.ShowDialog()
                End If

                dbDrVat.VatDataTable(DtILPanme.Rows(0)("날짜"), DtILPanme.Rows(0)("전표번호"), False)
                If dbDrVat.DTselect.Rows.Count > 0 Then
                    Dim fm세금 As fmAskPrtVat = New fmAskPrtVat(dbDrVat.DTselect)
                    fm세금.pnMsg.TitleText = "역발행용"
                    fm세금.Text = "역발행용(회사용) 세금계산서 발행현황.."
                    fm세금.ShowDialog()
                End If
                NewPanme신규판매()
            Case clsPayment_Multi.ePrintMode.영수증없음
                If Not 계산서저장처리() Then Exit Sub
                NewPanme신규판매()
            Case Else
                MessageBox.Show("정산코드 에러")
        End Select
    End Sub

    Private Sub Pay일반현금카드(ByVal a As ePayKind)
        Dim fm As fmPay
        Dim bOK As Boolean
        ' CalcDatas(True) runs before the total is read, so TOT reflects the current rows.
        Me.PanmeTable.CalcDatas(True)
        Dim 총금액 As Decimal = Me.PanmeTable.Total(fn.TOT)

        ' When CARD_LIST is 1 or more, the form gets 카드결재; otherwise it gets 카드결재NO_VAN.
        If a = ePayKind.카드결재 Then
            If util.cfg숫자(sec.CARD_LIST, sec.CONFIG, "") >= 1 Then
                fm = New fmPay(DtILPanme, 총금액, ePayKind.카드결재, Me.GuraeInfo, Me.GuraeJan)
            Else
                fm = New fmPay(DtILPanme, 총금액, ePayKind.카드결재NO_VAN, Me.GuraeInfo, Me.GuraeJan)
            End If
        Else
            fm = New fmPay(DtILPanme, 총금액, ePayKind.현금결재, Me.GuraeInfo, Me.GuraeJan)
        End If

        If Me.GuraeInfo.Item(fn.INFO).ToString.Trim = "" Then
            fm.bt세금서F5.Enabled = False
        End If

        fm.ShowDialog()


        If fm.DialogResult <> DialogResult.OK Then Exit Sub
        Select Case fm.PrintMode
            Case clsPayment_Multi.ePrintMode.영수증출력
                If Not 계산서저장처리() Then Exit Sub
                PrintReciept(fm)
                NewPanme신규판매()
            ' Cash-receipt and card modes run in a different order: BeforeSave, then PrintReciept
            ' (which carries out the approval), then SavePanmeData(True). When any step fails, bOK
            ' stays False and Delete입금전표 runs. AfterSave runs whenever _dNO is above 0, whether or
            ' not the save succeeded, and the slip is reset only on success.
            Case clsPayment_Multi.ePrintMode.현금영수증, clsPayment_Multi.ePrintMode.신용카드
                Dim dbILPanme As New clsDbDrILPanme(DtILPanme)
                If dbILPanme.BeforeSave Then
                    If PrintReciept(fm) Then
                        If dbILPanme.SavePanmeData(True) Then
                            bOK = True
                            NewPanme신규판매()
                        Else
                            ErrorMessage = eMsg.계산실패
                        End If
                    End If
                End If
                If bOK = False Then dbILPanme.Delete입금전표()
                If dbILPanme._dNO > 0 Then dbILPanme.AfterSave()
            Case clsPayment_Multi.ePrintMode.거래명세서
                If Not 계산서저장처리() Then Exit Sub
                POS거래명세표인쇄(DtILPanme.Rows(0)("거래유형"), DtILPanme.Rows(0)("전표번호"))
                NewPanme신규판매()
            Case clsPayment_Multi.ePrintMode.거래명세서세금계산서
                If SetInfo.CallVatItemNameForm Then
                    Dim fmVatW As New fmVatWrite
                    fmVatW.ShowDialog()
                    If fmVatW.DialogResult = DialogResult.Cancel Then Exit Sub
                End If

                If Not 세금계산서(True) Then Exit Sub
                POS거래명세표인쇄(DtILPanme.Rows(0)("거래유형"), DtILPanme.Rows(0)("전표번호"))

                Dim dbDrVat As clsDbDrVat = New clsDbDrVat
                dbDrVat.VatDataTable(DtILPanme.Rows(0)("날짜"), DtILPanme.Rows(0)("전표번호"), True)
                If dbDrVat.DTselect.Rows.Count > 0 Then
                    Dim fm세금 As fmAskPrtVat = New fmAskPrtVat(dbDrVat.DTselect)
                    fm세금.pnMsg.TitleText = "세금용"
                    fm세금.Text = "세금용(거래처용) 세금계산서 발행현황.."
                    fm세금.ShowDialog()
                End If

                dbDrVat.VatDataTable(DtILPanme.Rows(0)("날짜"), DtILPanme.Rows(0)("전표번호"), False)
                If dbDrVat.DTselect.Rows.Count > 0 Then
                    Dim fm세금 As fmAskPrtVat = New fmAskPrtVat(dbDrVat.DTselect)
                    fm세금.pnMsg.TitleText = "역발행용"
                    fm세금.Text = "역발행용(회사용) 세금계산서 발행현황.."
                    fm세금.ShowDialog()
                End If

                NewPanme신규판매()
            Case clsPayment_Multi.ePrintMode.영수증없음
                If Not 계산서저장처리() Then Exit Sub
                NewPanme신규판매()
            Case Else
                MessageBox.Show("정산코드 에러")
        End Select
    End Sub
    ''' <summary>
    ''' Returns the result of pos현금영수증_카드승인_단일결재 for cash-receipt and card modes when a mini printer
    ''' is selected and PrtDirect is off. Every other route returns True, whatever the dialog
    ''' result.
    ''' </summary>
    Private Function PrintReciept(ByVal PayObj As fmPay) As Boolean


        If SetInfo.isSelectedMiniPrt Then


            If SetInfo.PrtDirect Then
                Dim fm As fmAskPrtReciept = New fmAskPrtReciept(DtILPanme)
                fm.ShowDialog()
                If fm.DialogResult = DialogResult.OK Then Return True
            Else
                Select Case PayObj.PrintMode
                    Case clsPayment_Multi.ePrintMode.현금영수증, clsPayment_Multi.ePrintMode.신용카드
                        Return pos현금영수증_카드승인_단일결재(PayObj.clsPayment객체)
                End Select
                ' Driver printing receives the amount received and the change from the payment
                ' form.
                pos미니프린터드라이버인쇄(DtILPanme, PayObj.n받은금액, PayObj.n거스름돈, CType(PayObj.PrintMode, clsPayment.ePrintMode))
            End If

        Else
            Dim fm As fmAskPrtRecieptWin = New fmAskPrtRecieptWin(DtILPanme)
            fm.Text = "미니프린터 인쇄.."
            fm.GuraeInfo = GuraeInfo
            fm.ShowDialog()
            If fm.DialogResult = DialogResult.OK Then Return True
        End If

        Return True
    End Function

    ''' <summary>
    ''' Same printer choice as the fmPay version, except the driver print gets 0 received and 0
    ''' change, and nothing is reported back.
    ''' </summary>
    Private Sub PrintReciept(ByVal PayObj As fmPay_Multi)


        If SetInfo.isSelectedMiniPrt Then
            If SetInfo.PrtDirect Then
                Dim fm As fmAskPrtReciept = New fmAskPrtReciept(DtILPanme)
                fm.ShowDialog()
                If fm.DialogResult = DialogResult.OK Then Return
            Else
                pos미니프린터드라이버인쇄(DtILPanme, 0, 0, CType(PayObj.PrintMode, clsPayment.ePrintMode))
            End If

        Else
            Dim fm As fmAskPrtRecieptWin = New fmAskPrtRecieptWin(DtILPanme)
            fm.Text = "미니프린터 인쇄.."
            fm.GuraeInfo = GuraeInfo
            fm.ShowDialog()
            If fm.DialogResult = DialogResult.OK Then Return
        End If

    End Sub
    ''' <summary>
    ''' The drawer is opened before saving, so it opens even when the save fails. AutoOpenDrawer at
    ''' 1 or more uses POS_OpenDrawer. Otherwise the drawer is opened through the mini printer, but
    ''' only when the port is not mode_Window, a drawer is in use and PrtDirect is off.
    ''' </summary>
    Private Function 계산서저장처리() As Boolean

        If util.cfg숫자(sec.AutoOpenDrawer, sec.CONFIG, "") >= 1 Then
            POS_OpenDrawer(False)
        ElseIf SetInfo.PrtPort <> mode_Window And SetInfo.UseDrawer And Not SetInfo.PrtDirect Then
            Dim mPrt As New clsMiniPrinter
            mPrt.OpenPrt()
            mPrt.OpenDrawer()
            mPrt.PrtClose()
        End If


        Dim dbDrILPanme As clsDbDrILPanme = New clsDbDrILPanme(DtILPanme)

        ' SavePanmeData(False) sets _dNO. That number is needed to store any approval numbers
        ' against the saved slip.
        If dbDrILPanme.SavePanmeData(False) Then
            If Me.p현금승인번호 <> "" Or Me.p카드승인번호 <> "" Then
                POS_승인번호저장(dbDrILPanme._dNO)
            End If
            Return True
        Else
            ErrorMessage = eMsg.계산실패
            Return False
        End If


    End Function
    ''' <summary>
    ''' Same steps as 계산서저장처리, but the saver is told to insert VAT entries and is given the current
    ''' customer row before saving.
    ''' </summary>
    Private Function 세금계산서(ByVal a As Boolean) As Boolean

        If util.cfg숫자(sec.AutoOpenDrawer, sec.CONFIG, "") >= 1 Then
            POS_OpenDrawer(False)
        ElseIf SetInfo.PrtPort <> mode_Window And SetInfo.UseDrawer And Not SetInfo.PrtDirect Then
            Dim mPrt As New clsMiniPrinter
            mPrt.OpenPrt()
            mPrt.OpenDrawer()
            mPrt.PrtClose()
        End If


        Dim dbDrILPanme As clsDbDrILPanme = New clsDbDrILPanme(DtILPanme)


        dbDrILPanme.InsertVat2DB = True ' DB  VAT ENTRY
        dbDrILPanme.GuraeInfo = dbDrGurae.Info

        If dbDrILPanme.SavePanmeData(False) Then
            If Me.p현금승인번호 <> "" Or Me.p카드승인번호 <> "" Then
                POS_승인번호저장(dbDrILPanme._dNO)
            End If
            Return True
        Else
            ErrorMessage = eMsg.계산실패
            Return False
        End If

    End Function
    ''' <summary>
    ''' Opens its own connection from config.ConnStr. The date comes from the first slip row, so
    ''' this must run before the slip is cleared. The cash number goes to the row with 코드=1 and the
    ''' card number to the row with 코드=-1, each prefixed with YEAR4 of that date.
    ''' </summary>
    Private Function POS_승인번호저장(ByVal r전표번호 As Integer)

        Dim 일자 As String = DtILPanme.Rows(0)("날짜")

        Dim mConn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        mConn.Open()

        Try
            Dim mCmd As OleDb.OleDbCommand = mConn.CreateCommand()

            If p현금승인번호 <> "" Then
                mCmd.CommandText = "UPDATE A" & r전표번호 & " SET PRTDRV_IDX=? where 코드=1"
                mCmd.Parameters.Clear()
                mCmd.Parameters.AddWithValue("@IDX", YEAR4(일자) & p현금승인번호)
                mCmd.ExecuteNonQuery()
            End If

            If p카드승인번호 <> "" Then
                mCmd.CommandText = "UPDATE A" & r전표번호 & " SET PRTAPP_IDX=? where 코드=-1"
                mCmd.Parameters.Clear()
                mCmd.Parameters.AddWithValue("@IDX", YEAR4(일자) & p카드승인번호)
                mCmd.ExecuteNonQuery()
            End If
        Finally
            mConn.Close()
        End Try
    End Function

#End Region


    ''' <summary>
    ''' Default indexed property keyed by row. A numeric value such as "1200" sets that row's unit
    ''' price to 1200; any other text shows the price-key hint instead.
    ''' </summary>
    Default Public WriteOnly Property Item(ByVal Rowkey As Integer) As String
        Set(ByVal Value As String)
            If IsNumeric(Value) Then
                Me.PanmeTable.F단가변경(Rowkey) = CDec(Value)
            Else
                InfoMessage("", True) = eMsg.키기능_단가변경키
            End If
        End Set
    End Property

    ''' <summary>
    ''' Blank input calls PanmeTable.IncEa with 0. Numeric input sets the row quantity through
    ''' PanmeTable's default property. Other text is ignored.
    ''' </summary>
    Public WriteOnly Property IncEa(ByVal RowKey As Integer) As String
        Set(ByVal Value As String)
            If Value = "" Then
                Me.PanmeTable.IncEa(RowKey, 0)
            ElseIf (IsNumeric(Value)) Then
                Me.PanmeTable(RowKey) = CDec(Value)
            End If
        End Set
    End Property
    Public WriteOnly Property DecEa(ByVal RowKey As Integer) As String
        Set(ByVal Value As String)
            If Value = "" Then
                Me.PanmeTable.DecEa(RowKey)
            ElseIf (IsNumeric(Value)) Then
                ' The value is negated, so entering "3" sets the quantity to -3.
                Me.PanmeTable(RowKey) = CDec(Value) * (-1D)
            End If
        End Set
    End Property
    Public Sub DelRow(ByVal RowKey As Integer)
        Me.PanmeTable.DelRow(RowKey)
    End Sub
#Region "현재거래중 내용 처리"
    ''' <summary>
    ''' A new DataView is built on every call, sorted by process순번. Row indexes from the screen,
    ''' such as ListRecent's RowIndex, refer to this order and not to DataTable order.
    ''' </summary>
    Public ReadOnly Property PanmeDv() As DataView
        Get
            Dim dv As New DataView(DtILPanme)
            dv.Sort = "process순번"
            Return dv
        End Get
    End Property
#End Region


#Region "새로운거래"
    ''' <summary>
    ''' Clear removes rows but keeps the columns. When the retail code in SetInfo.SomaeCode is not a
    ''' known customer, the message and the customer search repeat until one is chosen, and that
    ''' customer's code becomes the new retail code. Because the slip is already empty, the mid-sale
    ''' customer-change block cannot stop that loop.
    ''' </summary>
    Public Sub NewPanme신규판매()

        DtILPanme.Clear()
        DtILPanme_Spec.Clear()
        PreItem_Spec = 1
        p현금승인번호 = "" : p카드승인번호 = ""

        If Not Me.dbDrGurae.Find(SetInfo.SomaeCode) Then
            Do
                MessageBox.Show("소매코드 설정을 해주세요." & vbCrLf & "현재 소매코드는 [0000] 입니다." & vbCrLf & "소매코드가 고객번호에 매핑 되어 있지 않습니다.", sm.notice, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Loop Until SelectGurae()
            SetInfo.SomaeCode = Me.GuraeInfo(fn.CUST_CODE)
        End If
        Me.PanmeTable.DtRow판매거래처 = Me.GuraeInfo
        config.xPos판매처 = dbDrGurae.Info
        ' The customer lookup must succeed before this line, since it reads fn.CODE from
        ' config.xPos판매처.
        IF_Gurae = config.xPos판매처(fn.CODE)
    End Sub
#End Region


    Public ReadOnly Property GuraeInfo() As DataRow
        Get
            Return Me.dbDrGurae.Info
        End Get
    End Property
    ''' <summary>
    ''' Recomputed through JunJan on every read, for whichever customer dbDrGurae currently holds.
    ''' </summary>
    Public ReadOnly Property GuraeJan() As Decimal
        Get
            Return Me.dbDrGurae.JunJan(Me.dbDrGurae.Info()(fn.CODE))
        End Get
    End Property
#Region "리스트 최근거래"
    Public Sub ListRecent(ByVal KindList As clsDbDrRecentList.eKindOfRecentList, ByVal RowIndex As Integer)
        Select Case KindList
            Case clsDbDrRecentList.eKindOfRecentList.품목최근거래
                If Me.PanmeDv.Count > 0 Then
                    ' The item code is read from the sorted view at RowIndex, so the index must
                    ' come from that same ordering.
                    POS품목최근거래(Me.PanmeDv(RowIndex)("품목코드"))
                End If
            Case clsDbDrRecentList.eKindOfRecentList.거래처최근거래
                POS거래처최근거래(Me.GuraeInfo(fn.CODE))
        End Select
    End Sub
#End Region

#Region "할인과 부가세"

    ''' <summary>
    ''' AlreadyDc allows only one discount per slip. The discount line is added by exact code
    ''' through AddItem with is원본코드처리 True, and PanmeTable.Discount is applied only when that add
    ''' succeeds.
    ''' </summary>
    Public Sub Discount할인(ByVal DcGum As Decimal, ByVal IsGum As Boolean)
        If Me.PanmeTable.AlreadyDc = False Then            '사전 중복 검사
            If Me.AddItem(CStr(SetInfo.DcCode), eHowSearchItem.FindCode, False, True) Then
                Me.PanmeTable.Discount(DcGum, IsGum)
            Else
                ErrorMessage = eMsg.할인코드등록요망
            End If
        Else
            ErrorMessage = eMsg.할인중복방지
        End If
    End Sub

    Public Sub 부가세수동입력(ByVal 부가세 As Decimal)
        Me.PanmeTable.F판매전표_부가세추가Table(부가세)
    End Sub

#End Region

#Region "(영업) 항목 추가"
    ''' <summary>
    ''' With is원본코드처리 True, the search is an exact lookup with a fallback to barcode-pattern
    ''' parsing. Otherwise it goes through the item search dialog, the same way SelectItem does.
    ''' </summary>
    Public Function AddItem(ByVal Searchstring As String, ByVal HowFind As eHowSearchItem, Optional ByVal Eahap As Boolean = False, Optional ByVal is원본코드처리 As Boolean = False) As Boolean

        '사전 검색 (원본코드)
        Dim TmpCon As OleDb.OleDbConnection
        Dim strCode As String, strBarcode As String, arr() As Object
        Dim TmpCode As String, TmpBarcode As String
        Dim ItemCode As Integer, tmpEa As Decimal
        Dim sql As String, TmpCodePat As String = "", TmpSpecPat As String = ""
        Dim DT As DataTable, SpecValue As Decimal, prea As Decimal, ita As Decimal
        Dim ITEMNAME As String, i거존표시 As Integer, i과세 As Integer
        Dim RS As OleDb.OleDbDataAdapter, DT2거존 As DataTable
        Dim isTimeSaleBug900 As Boolean
        Dim info As ITEM_CODE4
        If is원본코드처리 Then
            If Me.dbDrItem.Find_Select(Searchstring, HowFind, True) Then
                PreItem_Spec = 1
                If Me.isBanPumMode Then PreItem_Spec = -1

                ' With TRIM_MODE set to 1 and a search text exactly equal to the item's 품명, the
                ' quantity comes from the item's 트림모드 column instead of 1 or -1.
                If util.cfg숫자(sec.TRIM_MODE, sec.CONFIG, "") = 1 Then
                    Dim ITEM_NAME As String = dbDrItem.InfoSelect("품명")
                    If ITEM_NAME = Searchstring Then
                        PreItem_Spec = dbDrItem.InfoSelect("트림모드")
                    End If
                End If

                Return Me.PanmeTable.F판매전표_품목추가(dbDrItem.InfoSelect, PreItem_Spec, Eahap, "")
            End If

            TmpCon = New OleDb.OleDbConnection(config.ConnStr)
            strBarcode = "" : TmpCodePat = "" : TmpSpecPat = "" : sql = ""             '주문패턴
            TmpCode = Searchstring : TmpBarcode = Searchstring

            '거래처 개별주문패턴 조회
            If util.cfg숫자(sec.POSCD_SPECOM, sec.CONFIG, "") <> 1 Then Return False

            TmpSpecPat = ItemUT.F주문패턴환경복수처리(TmpCode)
            DT2거존 = New DataTable
            sql = "SELECT 주문패턴, 거존표시 FROM ITNAME WHERE 품목코드='" & TmpCode.Replace("'", "''") & "'"
            sql = UNION_ALL_전표(config.x서버시계.Year, config.svSTARTYEAR, sql, -1)
            RS = New OleDb.OleDbDataAdapter(sql, TmpCon)
            RS.Fill(DT2거존)
            If DT2거존.Rows.Count > 0 Then
                TmpCodePat = NullToStr(DT2거존.Rows(0)("주문패턴")).Trim
                i거존표시 = NullToNum(DT2거존.Rows(0)("거존표시"))
                If i거존표시 > 0 Then TmpSpecPat = ItemUT.F주문매입처패턴(i거존표시, TmpCode)  '매입처 거존패턴 적용된 결과로 추후 활용
            End If

            If TmpSpecPat.Length = 0 Then TmpSpecPat = ItemUT.F주문패턴환경복수처리(TmpCode)

            ' F주문바코드 splits the scanned text by the pattern, and element 0 is the code matched
            ' against head+Body+Tail in ITEM2. Reading TOP 2 tells one match from several, but
            ' both cases take the first row's 코드4. No match closes the connection and returns
            ' False.
            arr = ItemUT.F주문바코드(TmpBarcode, TmpSpecPat)
            strCode = arr(0)

            DT = New DataTable
            TmpCon.Open()
            RS = New OleDb.OleDbDataAdapter("SELECT TOP 2 * FROM ITEM2 WHERE head+Body+Tail=?", TmpCon)
            RS.SelectCommand.Parameters.AddWithValue("@CODE", strCode)
            RS.Fill(DT)

            If DT.Rows.Count = 1 Then
                strBarcode = TmpBarcode
                ItemCode = DT.Rows(0)("코드4")
            ElseIf DT.Rows.Count >= 2 Then
                strBarcode = TmpBarcode
                ItemCode = DT.Rows(0)("코드4")
            Else
                TmpCon.Close()
                Return False
            End If

            isTimeSaleBug900 = False
            info = New ITEM_CODE4
            If config.cfgFWORK = 14 AndAlso ItemCode > 0 Then '저울모드
                info.Decoding(ItemUT.ItemReadFast(TmpCon, "트림모드", ItemCode, False, False))
                If info.isLOT = False Then
                    isTimeSaleBug900 = True
                End If
            End If

            ' A second parse reads quantity from element 1, name from element 2, unit from element
            ' 3 and amount from element 4. Example with SET_JAN and AUTO_SE: quantity 2 and unit
            ' 1500 give an amount of 3000. With AUTO_DAN and AUTO_SE and quantity 2, an amount of
            ' 3000 gives a unit of 1500, rounded to the places F소수자릿수 gives for config.xxPICPR.
            If util.cfg숫자(sec.TRIM_MODE, sec.CONFIG, "") = 1 AndAlso strBarcode.Length > 0 Then
                arr = ItemUT.F주문바코드(strBarcode, TmpSpecPat)
                tmpEa = arr(1)         '수량
                ITEMNAME = arr(2)      '상품명
                If TmpCodePat.Length > 0 Then ITEMNAME = TmpCodePat

                If util.drAT(fn.SET_JAN, TmpSpecPat, False) > 0 AndAlso util.drAT(fn.AUTO_SE, TmpSpecPat, False) > 0 AndAlso util.drAT(fn.SET_VAT, TmpSpecPat, False) > 0 Then
                    SpecValue = arr(3)     '단위표현
                    prea = arr(4)
                ElseIf util.drAT(fn.SET_JAN, TmpSpecPat, False) > 0 AndAlso util.drAT(fn.AUTO_SE, TmpSpecPat, False) > 0 Then
                    SpecValue = arr(3)
                    prea = tmpEa * SpecValue
                ElseIf util.drAT(fn.AUTO_DAN, TmpSpecPat, False) > 0 AndAlso util.drAT(fn.AUTO_SE, TmpSpecPat, False) > 0 AndAlso tmpEa <> 0 Then
                    prea = arr(4)
                    SpecValue = util.ROUND(prea / tmpEa, util.F소수자릿수(config.xxPICPR))
                ElseIf util.drAT(fn.AUTO_DAN, TmpSpecPat, False) > 0 AndAlso util.drAT(fn.METER, TmpSpecPat, False) > 0 Then

                    MsgBox("개별주문설정 확인.", vbCritical, "확인")
                    TmpCon.Close()
                    Return False
                End If

                Dim tmpSec As Integer
                ' The item is added only when the pattern has SET_JAN or AUTO_SE. It is reread by
                ' code to fill InfoSelect, then added with the barcode quantity and the unit value
                ' as text. Any other pattern ends with False.
                If util.drAT(fn.SET_JAN, TmpSpecPat, False) > 0 OrElse util.drAT(fn.AUTO_SE, TmpSpecPat, False) > 0 Then
                    tmpSec = ItemUT.ItemReadFast(TmpCon, "과세", ItemCode, False, False)
                    If tmpSec = 1 Or tmpSec = 3 Or i과세 = 1 Then ita = 0 Else ita = util.drINT(prea * config.svFBUGA)
                    TmpCon.Close()

                    Me.dbDrItem.Find_Select(CStr(ItemCode), eHowSearchItem.FindCode, True)
                    Me.PanmeTable.F판매전표_품목추가(dbDrItem.InfoSelect, tmpEa, Eahap, CStr(SpecValue))
                    Return True
                End If
            End If

            TmpCon.Close()
            Return False

        Else '일반모드

            ' The selection arrays are emptied before searching, so items left from an earlier
            ' multi-selection cannot be added again.
            config.selITEM = New Integer() {} : config.selITEMea = New Decimal() {}
            Dim Searchstring22 As String = Searchstring
            Dim iStartEa As Integer
            Dim bSuccess As Boolean
            Dim arrSearch() As String = Nothing
            Dim iCode As Integer = POS품목검색(Searchstring22, arrSearch)
            If config.selITEM.Length > 0 Then
                ' Each selected item is added with its own quantity, and the first failure returns
                ' False. A single pick gets 1, or -1 in return mode. A code that Find cannot
                ' locate returns the default False.
                For iStartEa = 0 To config.selITEM.Length - 1
                    iCode = config.selITEM(iStartEa)
                    If Me.dbDrItem.Find(iCode) Then
                        bSuccess = Me.PanmeTable.F판매전표_품목추가(dbDrItem.Info, config.selITEMea(iStartEa), Eahap, "")
                    End If
                    If bSuccess = False Then Return False
                Next
                Return True
            Else
                If iCode > 0 Then
                    PreItem_Spec = 1
                    If Me.isBanPumMode Then PreItem_Spec = -1
                    If Me.dbDrItem.Find(iCode) Then
                        Return Me.PanmeTable.F판매전표_품목추가(dbDrItem.Info, PreItem_Spec, Eahap, "")
                    End If
                Else
                    Return False
                End If
            End If

        End If

    End Function

#End Region

End Class
