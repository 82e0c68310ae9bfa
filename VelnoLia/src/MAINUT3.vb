Option Strict Off
Option Explicit On
Imports VelnoLia.TEXTILE
Imports System.Data.OleDb


''' <summary>
''' The module keeps no fields of its own. All shared state it touches lives in config: the item
''' selection arrays, the messenger bank and the connection strings. Each call reads the current
''' settings at run time.
''' </summary>
Module MAINUT3
    '우편번호 검색창
    'is공란검색허용=주소공란이어도 우편번호검색창을 띄울것인가
    'is우편번호5자리강제=우편번호가 5자리인것만 출력
    Public Sub ZipFind(ByVal c우편번호 As TextBox, ByVal c주소 As TextBox, Optional ByVal is공란검색허용 As Boolean = False, Optional ByVal is우편번호5자리강제 As Boolean = False)
        ' When blank search is not allowed, an address that is empty or only spaces ends the call
        ' before any form is created. Both text boxes stay untouched.
        If is공란검색허용 = False Then
            If c주소.Text.Trim.Length = 0 Then Exit Sub
        End If
        Dim frm As New POST(c주소.Text, is우편번호5자리강제)
        ' This test uses Length without Trim. So with blank search allowed, an address of two
        ' spaces does not take this branch; it goes through F검색 like a typed address.
        If is공란검색허용 = True AndAlso c주소.Text.Length = 0 Then
            ' Opening straight into the dialog skips F검색, so the search starts from an empty
            ' address. The boxes are written only on OK.
            frm.ShowDialog()
            If frm.DialogResult = DialogResult.OK Then
                c우편번호.Text = frm.c우편번호
                c주소.Text = frm.c주소
            End If
        Else
            ' F검색 searches the current address first. When it returns False, no dialog appears and
            ' both boxes keep their text.
            If frm.F검색() Then
                frm.ShowDialog()
                If frm.DialogResult = DialogResult.OK Then
                    c우편번호.Text = frm.c우편번호
                    c주소.Text = frm.c주소
                End If
            End If
        End If
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' G_EDIT returns a three-slot String array (code, name, management code) typed as Object. Slot
    ''' 0 carries the outcome: "-1" when a blank Enter is refused or MSEEK equals
    ''' FNC_GENERAL_CODEINPUT; "0" with "0" in the other slots when registration is not permitted;
    ''' "0" with empty strings on cancel; otherwise the chosen customer code.
    ''' </summary>
    Public Function G_EDIT(ByVal VALUE As Integer, ByVal MSEEK As String, Optional ByVal is전표입력상태 As Boolean = False, Optional ByVal is버튼클릭 As Boolean = False, Optional ByVal is포스 As Boolean = False, Optional ByVal is한개자료강제띄우기 As Boolean = False) As Object
        Dim frm As XBROW
        Dim msql As String = ""
        Dim r(,) As Object
        '빈칸으로 거래처찾기,단축키 엔터로 찾기는 권한을 체크한다.
        Dim bls공란여부 As Boolean = False
        Dim BlsF3 As Boolean = False
        ' MSEEK is right-trimmed here, so the later tests and the name given to a new record both
        ' use the trimmed text.
        MSEEK = MSEEK.TrimEnd
        Select Case MSEEK.TrimEnd
            Case ""
                ' A blank search typed with Enter is refused when config.cfgEMPTYENTER is 0. A
                ' button click bypasses this and goes on to the full list.
                If is버튼클릭 = False And config.cfgEMPTYENTER = 0 Then
                    '엔터로 거래처찾기 권한
                    Dim r1(2) As String
                    ' With Option Strict Off the Integer -1 is stored as the string "-1".
                    r1(0) = -1 '에러메세지출력할 경우 사용
                    r1(1) = ""
                    r1(2) = ""
                    Return r1
                End If
                ' A blank search skips both the nothing-found prompt and the single-match shortcut
                ' below, so the browser is always shown for it.
                bls공란여부 = True
            Case FNC_GENERAL_CODEINPUT
                Dim r1(2) As String
                r1(0) = -1
                r1(1) = ""
                r1(2) = ""
                Return r1
        End Select
        ' dt_pub, which the row counts below read, is filled by DataLoad. The search text and
        ' query settings are therefore applied and the grid built before it.
        frm = New XBROW
        frm.WORK = "거래처찾기"
        frm.is포스 = is포스
        frm.is메인메뉴 = False
        ' is공란표시 is cleared only for typed searches; a blank search keeps XBROW's own setting.
        If MSEEK <> "" Then frm.is공란표시 = False
        frm.F검색문자열(MSEEK)
        frm.F조회환경()
        frm.ItemForm()
        frm.DataLoad(False)
        frm.isLoad = True
        ' Zero matches for a typed search lead to the new-customer path instead of an empty
        ' browser.
        If bls공란여부 = False And frm.dt_pub.Rows.Count = 0 Then
            '검색된것이 없으면 신규여부 확인
            Dim iCNT = Convert.ToInt32(util.cfg숫자(FNC_거래처수, 프로그램설정버전, ""))
            If config.ChkPass(FNC_거래처, 1, "") = False Or util.is데모용량범위내(FNC_거래처, "") = False Or iCNT = 2 Or iCNT = 3 Then
                Dim r1(2) As String
                ' "0" in all three slots separates this refusal from a plain cancel, which returns
                ' empty strings in slots 1 and 2.
                r1(0) = 0
                r1(1) = 0
                r1(2) = 0
                Return r1
            End If
            If MsgBox("찾으시는 거래처가 없습니다." + Chr(13) + Chr(13) + "거래처를 새로 등록하시겠습니까?", MsgBoxStyle.YesNo, MSEEK) = MsgBoxResult.Yes Then
                Dim F신규 As Object
                ' The setting chooses between GuraeGet and GuraeGetPic to create the record. Both
                ' are called late-bound through Object.
                If util.cfg숫자(FNC_거래처찾기창거래처신규등록사용방법, 프로그램설정버전, "") = 0 Then
                    F신규 = New GuraeGet(FNC_거래처, 0, 0, 0)
                Else
                    F신규 = New GuraeGetPic(FNC_거래처, 0, 0, 0)
                End If
                ' DbAppend inserts a new customer seeded with MSEEK and returns its code. A code
                ' of 0 or less skips the edit form and falls through to the cancel result.
                Dim code As Integer = F신규.DbAppend(MSEEK)
                If code > 0 Then
                    Dim 거래처수정F As Object = MainUt.F거래처화면(FNC_거래처, code, 0, 0)
                    거래처수정F.ShowDialog()
                    ' Only an OK from the edit form keeps the record. Its name and management code
                    ' come from the form's Now거래처명 and Now관리코드.
                    If 거래처수정F.DialogResult = DialogResult.OK Then
                        frm.Dispose()
                        거래처수정F.Dispose()
                        Dim x(2) As String
                        x(0) = CStr(code)
                        x(1) = 거래처수정F.Now거래처명
                        x(2) = 거래처수정F.Now관리코드
                        Return x
                    End If
                    ' On cancel, the just-appended customer is removed again through the browser
                    ' with p추가취소 set, so an abandoned blank record is not left behind.
                    frm.p추가취소 = True
                    frm.F거래처삭제(code)
                End If
            End If
            frm.Dispose()
            Dim r0(2) As String
            r0(0) = 0
            r0(1) = ""
            r0(2) = ""
            Return r0
        End If
        '이후 루틴은 거래처검색창을 띄운다
        If is한개자료강제띄우기 = False Then
            If bls공란여부 = False And frm.dt_pub.Rows.Count = 1 Then
                ' A single match is returned directly only when its 상태 column is below BANGSU.미거래.
                ' A single match at or above that value still opens the dialog.
                If frm.dt_pub.Rows(0).Item(frm.f.pos("상태", True, True)) < BANGSU.미거래 Then
                    frm.Dispose()
                    Dim r1(2) As String
                    ' The first three columns named in frm.f.spFIELD supply code, name and management
                    ' code.
                    r1(0) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(0, 0))
                    r1(1) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(1, 0))
                    r1(2) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(2, 0))
                    Return r1
                End If
            End If
        End If
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            r = frm.retArr
            frm.Dispose()
            Dim r1(2) As String
            ' retArr is two-dimensional and only its first row is read. A multi-row selection
            ' therefore returns its first entry.
            r1(0) = r(0, 0)
            r1(1) = r(0, 1)
            r1(2) = r(0, 2)
            Return r1
        End If
        frm.Dispose()
        Dim r2(2) As String
        r2(0) = 0
        r2(1) = ""
        r2(2) = ""
        Return r2
    End Function
    ''' <summary>
    ''' S_EDIT follows the G_EDIT flow for staff and returns the same three-slot result. A blank
    ''' search is never refused here, and a single match is returned without any status check.
    ''' </summary>
    Public Function S_EDIT(ByVal VALUE As Integer, ByVal MSEEK As String, Optional ByVal is전표입력상태 As Boolean = False, Optional ByVal is포스 As Boolean = False) As Object
        Dim frm As XBROW
        Dim msql As String = ""
        Dim r(,) As Object
        Dim bls공란여부 As Boolean = False
        MSEEK = MSEEK.TrimEnd
        Select Case MSEEK.TrimEnd
            Case ""
                bls공란여부 = True
            ' MSEEK equal to FNC_EXP_CODEINPUT returns "-1" without opening any form.
            Case FNC_EXP_CODEINPUT
                Dim r1(2) As String
                r1(0) = -1
                r1(1) = ""
                r1(2) = ""
                Return r1
        End Select
        frm = New XBROW
        frm.is포스 = is포스
        frm.WORK = "사원찾기"
        frm.F검색문자열(MSEEK)
        frm.F조회환경()
        frm.ItemForm()
        frm.DataLoad(False)
        frm.isLoad = True
        If bls공란여부 = False And frm.dt_pub.Rows.Count = 0 Then
            ' Registration is blocked when ChkPass fails at level 10, when the demo capacity check
            ' fails, or when the staff-count setting is 1 or 3.
            Dim iCNT = Convert.ToInt32(util.cfg숫자(FNC_사원수, 프로그램설정버전, ""))
            If config.ChkPass(FNC_사원, 10, "") = False Or util.is데모용량범위내(FNC_사원, "") = False Or iCNT = 1 Or iCNT = 3 Then
                Dim r1(2) As String
                r1(0) = 0
                r1(1) = 0
                r1(2) = 0
                Return r1
            End If
            ' The prompt uses config.SaName to obtain the label shown for staff.
            If MsgBox(Chr(13) + Chr(13) + "찾으시는 " + config.SaName("사원") + "이 없습니다." + Chr(13) + Chr(13) + "사원을 새로 등록하시겠습니까?" + Chr(13) + Chr(13), MsgBoxStyle.YesNo, MSEEK) = MsgBoxResult.Yes Then
                Dim F사원 As New SAGTnew(FNC_사원, 0)
                ' DbAppend runs on a SAGTnew created with code 0. The form is then recreated with
                ' the returned code, so the dialog edits that new row.
                Dim code As Integer = F사원.DbAppend(MSEEK)
                If code > 0 Then
                    F사원 = New SAGTnew(FNC_사원, code)
                    F사원.ShowDialog()
                    If F사원.DialogResult = DialogResult.OK Then
                        frm.Dispose()
                        F사원.Dispose()
                        Dim r1(2) As String
                        r1(0) = CStr(code)
                        r1(1) = F사원.c사원
                        r1(2) = F사원.c관리코드
                        Return r1
                    Else
                        frm.p추가취소 = True
                        ' A cancelled edit deletes the appended staff row through the browser with
                        ' p추가취소 set.
                        frm.F사원삭제(code)
                    End If
                End If
            End If
            frm.Dispose()
            Dim r0(2) As String
            r0(0) = 0
            r0(1) = ""
            r0(2) = ""
            Return r0
        End If
        '이후 루틴은 사원검색창을 띄운다
        If bls공란여부 = False And frm.dt_pub.Rows.Count = 1 Then
            frm.Dispose()
            Dim r1(2) As String
            r1(0) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(0, 0))
            r1(1) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(1, 0))
            r1(2) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(2, 0))
            Return r1
        End If
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            r = frm.retArr
            frm.Dispose()
            Dim r1(2) As String
            r1(0) = r(0, 0)
            r1(1) = r(0, 1)
            r1(2) = r(0, 2)
            Return r1
        End If
        frm.Dispose()
        Dim r2(2) As String
        r2(0) = 0
        r2(1) = ""
        r2(2) = ""
        Return r2
    End Function
    ''' <summary>
    ''' M_EDIT repeats the S_EDIT flow for business cards. It uses XBROW in 명함찾기 mode, MemberGtNew
    ''' for new records, and the same three-slot result codes.
    ''' </summary>
    Public Function M_EDIT(ByVal VALUE As Integer, ByVal MSEEK As String, Optional ByVal is전표입력상태 As Boolean = False, Optional ByVal is포스 As Boolean = False) As Object
        Dim frm As XBROW
        Dim msql As String = ""
        Dim r(,) As Object
        Dim bls공란여부 As Boolean = False
        MSEEK = MSEEK.TrimEnd
        Select Case MSEEK.TrimEnd
            Case ""
                bls공란여부 = True
            Case FNC_CARD_CODEINPUT
                Dim r1(2) As String
                r1(0) = -1
                r1(1) = ""
                r1(2) = ""
                Return r1
        End Select
        frm = New XBROW
        frm.is포스 = is포스
        frm.WORK = "명함찾기"
        frm.F검색문자열(MSEEK)
        frm.F조회환경()
        frm.ItemForm()
        frm.DataLoad(False)
        frm.isLoad = True
        If bls공란여부 = False And frm.dt_pub.Rows.Count = 0 Then
            Dim iCNT = Convert.ToInt32(util.cfg숫자(FNC_명함수, 프로그램설정버전, ""))
            ' Permission is checked with FNC_명함 at level 10 and with the business-card count
            ' setting, which blocks at 1 or 3.
            If config.ChkPass(FNC_명함, 10, "") = False Or util.is데모용량범위내(FNC_명함, "") = False Or iCNT = 1 Or iCNT = 3 Then
                Dim r1(2) As String
                r1(0) = 0
                r1(1) = 0
                r1(2) = 0
                Return r1
            End If
            If MsgBox("찾으시는 사원이 없습니다." + Chr(13) + Chr(13) + "사원을 새로 등록하시겠습니까?", MsgBoxStyle.YesNo, MSEEK) = MsgBoxResult.Yes Then
                Dim F명함 As New MemberGtNew(FNC_명함, 0)
                Dim code As Integer = F명함.DbAppend(MSEEK)
                If code > 0 Then
                    ' The form is rebuilt with the appended code so the dialog edits the new card.
                    ' On cancel the card is deleted via frm.F명함삭제.
                    F명함 = New MemberGtNew(FNC_명함, code)
                    F명함.ShowDialog()
                    If F명함.DialogResult = DialogResult.OK Then
                        frm.Dispose()
                        F명함.Dispose()
                        Dim r1(2) As String
                        r1(0) = CStr(code)
                        r1(1) = F명함.c명함
                        r1(2) = F명함.c관리코드
                        Return r1
                    Else
                        frm.p추가취소 = True
                        frm.F명함삭제(code)
                    End If
                End If
            End If
            frm.Dispose()
            Dim r0(2) As String
            r0(0) = 0
            r0(1) = ""
            r0(2) = ""
            Return r0
        End If
        '이후 루틴은 명함검색창을 띄운다
        If bls공란여부 = False And frm.dt_pub.Rows.Count = 1 Then
            frm.Dispose()
            Dim r1(2) As String
            r1(0) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(0, 0))
            r1(1) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(1, 0))
            r1(2) = frm.dt_pub.Rows(0).Item(frm.f.spFIELD(2, 0))
            Return r1
        End If
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            r = frm.retArr
            frm.Dispose()
            Dim r1(2) As String
            r1(0) = r(0, 0)
            r1(1) = r(0, 1)
            r1(2) = r(0, 2)
            Return r1
        End If
        frm.Dispose()
        Dim r2(2) As String
        r2(0) = 0
        r2(1) = ""
        r2(2) = ""
        Return r2
    End Function
    ''' <summary>
    ''' ITEMEDIT returns a five-slot array: item code, name, 품목코드, then _re거래처 and _re거래처코드. _re거래처
    ''' becomes SEEK_MAIN when hits came from the order-barcode retry. _re거래처코드 is filled only by
    ''' the semi-automatic check; both stay empty otherwise. A cancelled pick puts FNC_GENERAL_상품 in
    ''' slot 0.
    ''' </summary>
    Public Function ITEMEDIT(ByVal INITCODE As Integer, ByVal SEEK_MAIN As String, Optional ByVal SEEK_SUB As String = "", Optional ByVal is멀티체크 As Boolean = False, Optional ByVal is버튼클릭 As Boolean = False, Optional ByVal is포스 As Boolean = False, Optional ByVal is한개자료강제띄우기 As Boolean = False, Optional ByVal p거래처코드 As Integer = 0, Optional ByVal OR_BARPATT As String = "") As Object
        Dim frm As JEGOINQR
        Dim msql As String = ""
        Dim r(,) As Object
        Dim r1() As String
        Dim bls공란여부 As Boolean = False
        Dim _re거래처, _re거래처코드 As String
        '상품바코드를 읽고 상품이 숫자만으로 이루어져있을 경우
        ', 상품코드와 동일하면 바코드로 새로 인식하지 않는다
        _re거래처 = ""
        _re거래처코드 = ""
        ' The shared selection arrays in config are emptied at the start of every call, so nothing
        ' selected in an earlier search remains there.
        config.selITEM = New Integer() {}
        config.selITEMea = New Decimal() {}
        SEEK_MAIN = SEEK_MAIN.TrimEnd
        SEEK_SUB = SEEK_SUB.TrimEnd
        ' The code-input sentinel and a fully blank search (both SEEK_MAIN and SEEK_SUB empty) are
        ' handled together.
        If SEEK_MAIN = FNC_ITEM_CODEINPUT Or (SEEK_MAIN = "" And SEEK_SUB = "") Then
            ' A blank Enter without a button click is refused when cfgEMPTYENTER is 0. The result
            ' has "0" in the first three slots.
            If is버튼클릭 = False And config.cfgEMPTYENTER = 0 Then
                ReDim r1(4)
                r1(0) = 0
                r1(1) = 0
                r1(2) = 0
                r1(3) = _re거래처
                r1(4) = _re거래처코드
                Return r1
            End If
            bls공란여부 = True
            ' With cfgITEMMENU set to 1, a blank search opens the WS_ITEM screen instead of the
            ' JEGOINQR browser. Any other value continues to the browser below.
            If config.cfgITEMMENU = 1 Then
                '바로 메뉴화면을 띄움
                Dim frm2 As New WS_ITEM
                frm2.p거래처코드 = p거래처코드
                frm2.is포스 = is포스
                frm2.is멀티체크 = is멀티체크
                frm2.INITCODE = INITCODE
                frm2.ShowDialog()
                If frm2.DialogResult = Windows.Forms.DialogResult.OK Then
                    r = frm2.retArr
                    frm2.Dispose()
                    ReDim r1(4)
                    r1(0) = r(0, 0)
                    r1(1) = r(0, 1)
                    r1(2) = r(0, 2)
                    r1(3) = _re거래처
                    r1(4) = _re거래처코드
                    Return r1
                End If
                ReDim r1(4)
                r1(0) = FNC_GENERAL_상품
                r1(1) = ""
                r1(2) = ""
                r1(3) = _re거래처
                r1(4) = _re거래처코드
                Return r1
            End If
        End If
        frm = New JEGOINQR
        frm.p거래처코드 = p거래처코드
        frm.is포스 = is포스
        frm.is멀티체크 = is멀티체크
        frm.INITCODE = INITCODE
        ' The query text comes from ItemUT.F품목검색문자열, using the configured item-code mode and both
        ' search strings.
        frm.sql검색 = ItemUT.F품목검색문자열(config.cfgFITEMCODE, SEEK_MAIN, SEEK_SUB)
        frm.F조회환경()
        frm.DataLoad(False, False, 0)
        ' In list mode (FNC_전표목록모드 = 1), a search with no hits is retried as an order barcode
        ' derived from SEEK_MAIN and OR_BARPATT.
        If frm.dt_pub.Rows.Count = 0 AndAlso util.cfg숫자(FNC_전표목록모드, 프로그램설정버전, "") = 1 Then
            Dim tiosh() As Object = ItemUT.F주문바코드(SEEK_MAIN, OR_BARPATT)
            Dim bar As String = CStr(tiosh(0))
            ' This parses as (bar.TrimEnd = "") = False, so the query is replaced only for a
            ' non-blank barcode. Otherwise DataLoad just reruns the original query.
            If bar.TrimEnd = "" = False Then
                ' Single quotes in the barcode are doubled before it is placed inside the quoted
                ' SQL literal.
                frm.sql검색 = FNC_GENERAL_Or_YENTRY + FNC_GENERAL_CODEINPUT + bar.Replace("'", "''") + "'"
            End If
            frm.DataLoad(False, False, 0)
            ' A unique barcode hit marks _re거래처 with the searched text, but still goes on to the
            ' dialog or the shortcut below.
            If frm.dt_pub.Rows.Count = 1 Then
                _re거래처 = SEEK_MAIN
            ElseIf frm.dt_pub.Rows.Count >= 2 Then
                '바코드이지만 여러개로 검색되어졌을 경우
                '하나라도 거래처 부합시에 자동처리가 된다
                _re거래처 = SEEK_MAIN
                Dim i As Integer
                ' With several hits, the first row whose 거래처코드 equals p거래처코드 is returned
                ' immediately. If none matches, the loop ends and the normal path follows.
                For i = 0 To frm.dt_pub.Rows.Count - 1
                    If util.NullToNum(frm.dt_pub.Rows(i).Item("거래처코드")) = p거래처코드 Then
                        ReDim r1(4)
                        r1(0) = frm.dt_pub.Rows(i).Item("상품코드")
                        r1(1) = frm.dt_pub.Rows(i).Item("상품명")
                        r1(2) = frm.dt_pub.Rows(i).Item("품목코드")
                        r1(3) = _re거래처
                        r1(4) = _re거래처코드
                        Return r1
                    End If
                Next
            End If
        End If
        frm.isLoad = True
        ' When stock use or list mode is on, the browser is shown whatever the number of hits.
        ' Neither the single-match shortcut nor new-item registration below runs in that case.
        If util.cfg숫자(FNC_재고사용, 프로그램설정버전, "") = 1 OrElse util.cfg숫자(FNC_전표목록모드, 프로그램설정버전, "") = 1 Then
            If frm.ShowDialog = DialogResult.OK Then
                r = frm.retArr
                ReDim r1(4)
                r1(0) = r(0, 0)
                r1(1) = r(0, 1)
                r1(2) = r(0, 2)
                r1(3) = _re거래처
            Else
                ReDim r1(4)
                r1(0) = FNC_GENERAL_상품
                r1(1) = ""
                r1(2) = ""
                r1(3) = _re거래처
            End If
            frm.Dispose()
            ' Slot 4 is set after the branch, so OK and cancel both carry the same _re거래처코드. It is
            ' still empty on this path.
            r1(4) = _re거래처코드
            Return r1
        End If
        '상품을 찾을 수 없고, 권한 없음
        If bls공란여부 = False And frm.dt_pub.Rows.Count = 0 Then
            frm.Dispose()
            ' iCNT picks the registration path: 1 refuses, 0 asks the user, and 2 and 3 append
            ' without asking. Any other value reaches the fallback result at the end.
            Dim iCNT = Convert.ToInt32(util.cfg숫자(FNC_상품수, 프로그램설정버전, ""))
            ' Items are checked with ChkPass at level 15.
            If config.ChkPass(FNC_상품, 15, "") = False Or util.is데모용량범위내(FNC_상품, "") = False Or iCNT = 1 Then
                ReDim r1(4)
                r1(0) = 0
                r1(1) = 0
                r1(2) = 0
                r1(3) = _re거래처
                r1(4) = _re거래처코드
                Return r1
            End If
            If iCNT = 0 Then
                If MsgBox(Chr(13) + Chr(13) + "찾으시는 상품/자재가 없습니다." + Chr(13) + Chr(13) + "상품을 새로 등록하시겠습니까?" + Chr(13) + Chr(13), MsgBoxStyle.YesNo, FNC_상품찾기) = MsgBoxResult.Yes Then
                    ' The new item is appended with both search strings. Only its code is
                    ' returned, with an empty name and 품목코드.
                    Dim X As Object = New ItemGet(FNC_상품, 0, 0, False)
                    Dim code As Integer = X.DbAppend(SEEK_MAIN, SEEK_SUB, 0)
                    If code > 0 Then
                        Dim frm2 As Object = MainUt.F품목화면(FNC_상품, code, False)
                        frm2.ShowDialog()
                        If frm2.DialogResult = DialogResult.OK Then
                            frm2.Dispose()
                            ReDim r1(4)
                            r1(0) = CStr(code)
                            r1(1) = ""
                            r1(2) = ""
                            r1(3) = _re거래처
                            r1(4) = _re거래처코드
                            Return r1
                        Else
                            '빈 품목이므로 삭제
                            Dim frm자재 As New WS_ITEM
                            frm자재.p외부호출작업 = True
                            frm자재.p추가취소 = True
                            frm자재.Now품목코드 = code
                            frm자재.bt삭제_Click(New Object, New EventArgs)
                            frm2.Dispose()
                        End If
                    End If
                End If
            ElseIf iCNT = 2 OrElse iCNT = 3 Then
                ' With iCNT 3, the value 99 goes both to the ItemGet constructor and to DbAppend;
                ' with 2 it is 0. The appended code is returned in slot 0 and no form is shown.
                Dim 신규품목 As New ItemGet(FNC_상품, 0, IIf(iCNT = 3, 99, 0), False)
                Dim iret = 신규품목.DbAppend(SEEK_MAIN, SEEK_SUB, IIf(iCNT = 3, 99, 0), "")
                ReDim r1(4)
                r1(0) = iret
                r1(1) = ""
                r1(2) = ""
                r1(3) = _re거래처
                r1(4) = _re거래처코드
                Return r1
            End If
        Else
            ' One typed match is returned directly unless is한개자료강제띄우기 is set. A blank search never
            ' takes this shortcut.
            If is한개자료강제띄우기 = False AndAlso bls공란여부 = False And frm.dt_pub.Rows.Count = 1 Then
                frm.Dispose()
                ' With FNC_SEMIAUTO_EDIT at 1, the item is read back by CODE. When that value
                ' equals SEEK_MAIN, the item's stored 거래처코드 goes into slot 4.
                If util.cfg숫자(FNC_SEMIAUTO_EDIT, 프로그램설정버전, "") = 1 Then
                    Dim MS As String = ItemUT.ItemRead(FNC_상품, frm.dt_pub.Rows(0).Item("CODE"), False, False)
                    If MS = SEEK_MAIN Then
                        _re거래처코드 = ItemUT.ItemRead(FNC_거래처코드, frm.dt_pub.Rows(0).Item("CODE"), False, False).ToString
                    End If
                End If
                ReDim r1(4)
                r1(0) = frm.dt_pub.Rows(0).Item("상품코드")
                r1(1) = frm.dt_pub.Rows(0).Item("상품명")
                r1(2) = frm.dt_pub.Rows(0).Item("품목코드")
                r1(3) = _re거래처
                r1(4) = _re거래처코드
                Return r1
            End If
            frm.ShowDialog()
            If frm.DialogResult = DialogResult.OK Then
                r = frm.retArr
                ReDim r1(4)
                r1(0) = r(0, 0)
                r1(1) = r(0, 1)
                r1(2) = r(0, 2)
                r1(3) = _re거래처
            Else
                ReDim r1(4)
                r1(0) = FNC_GENERAL_상품
                r1(1) = ""
                r1(2) = ""
                r1(3) = _re거래처
            End If
            frm.Dispose()
            r1(4) = _re거래처코드
            Return r1
        End If
        ' This is reached when registration was declined, DbAppend returned 0 or less, the item
        ' form was cancelled, or iCNT lies outside 0 to 3.
        ReDim r1(4)
        r1(0) = FNC_GENERAL_상품
        r1(1) = ""
        r1(2) = ""
        r1(3) = _re거래처
        r1(4) = _re거래처코드
        Return r1
    End Function
    ''' <summary>
    ''' WORK is split on "=" into r. r(0) names the signal and r(1) onward carry its values.
    ''' </summary>
    Public Sub F메신저상태값변경(ByVal WORK As String, Optional ByVal 상호 As String = "")
        Dim r As String() = util.drSPLIT(WORK, "=", 10, 1000)
        ' autokeyQNA selects the record to change. When it is 0, nothing is read or written.
        Dim FLD = config.OCommMsgBank.autokeyQNA
        If FLD = 0 Then Exit Sub
        Dim conn As New OleDbConnection(config.HostConnStr)
        Dim msql As String = "SELECT * FROM MsnCommV1_OrderMsnQNA WHERE QNA=" + CStr(FLD)
        Dim adp As New OleDbDataAdapter(msql, conn)
        ' The command builder derives the UPDATE used by adp.Update from this single-table SELECT
        ' *. That requires the table to have a primary key.
        Dim CB As New OleDbCommandBuilder(adp)
        Dim dt As New DataTable
        Try
            ' Fill opens and closes the connection itself. If no row matches, dt.Rows(0) throws
            ' and the Catch reports the SQL.
            adp.Fill(dt)
            Dim MSG As String = util.NullToStr(dt.Rows(0).Item("상태"))
            Dim 저장거래처 As String = util.NullToStr(dt.Rows(0).Item("거래처"))
            ' The user confirms first, and answering No exits before anything is decoded or saved.
            ' For 발주자승인읽기완료 the prompt lists r(1) as quantity, r(2) as unit price and r(3) as
            ' total.
            Select Case r(0)
                Case "발주자승인읽기완료"
                    Dim 묻기문자열 = 저장거래처 + " 발주수량 " + r(1) + "EA  단가 " + r(2) + "원  총액 " + r(3) + "원"
                    If MsgBox(묻기문자열, MsgBoxStyle.YesNo, 저장거래처 + "에서 발주 승인하였습니다 계속 진행하시겠습니까") = MsgBoxResult.No Then Exit Sub
                Case Else
                    If MsgBox(저장거래처 + "에서 발주 접수하였습니다 계속 진행하시겠습니까", MsgBoxStyle.YesNo, WORK) = MsgBoxResult.No Then Exit Sub
            End Select
            Dim MSNCLASS As New COrderMsn
            ' The 상태 column holds the encoded COrderMsn state. It is decoded, changed, then
            ' encoded again.
            MSNCLASS.Decoding(MSG)
            Select Case r(0)
                Case "입금확인여부"
                    MSNCLASS.입금여부 = TRUE_VALUE
                    MSNCLASS.예금주 = r(1).Trim
                    ' r(2) has its "-" characters removed, then util.SUBS(…, 3, 6) is applied
                    ' before the result is stored.
                    MSNCLASS.입금일자 = util.SUBS(util.STRT(r(2).Trim, "-", ""), 3, 6)
                    ' The "원" suffix is stripped from the amount text.
                    MSNCLASS.입금액 = util.STRT(r(3).Trim, "원", "")
                    MSNCLASS.ID1 = r(4).Trim
                Case "용지승인여부"
                    MSNCLASS.용지승인여부 = TRUE_VALUE
                Case "계산서발행여부"
                    MSNCLASS.계산서발행여부 = TRUE_VALUE
                ' An unrecognised signal only shows a message. The state is still re-encoded and
                ' written back.
                Case Else
                    MsgBox("존재하지 않은 신호값입니다" + r(0))
            End Select
            MSG = MSNCLASS.Encoding
            dt.Rows(0).Item("상태") = MSG
            adp.Update(dt)
            ' 레코드읽기요청 is raised only after adp.Update has returned without an exception.
            config.OCommMsgBank.레코드읽기요청 = True
        Catch ex As Exception
            util.F에러리포트("SQL문에러=" + msql + vbNewLine + "에러메세지=" + ex.Message)
        End Try
    End Sub
    Public Sub DB등록_수정로그_전표기록(ByVal 수정로그 As String, ByVal conn As OleDbConnection, ByVal p거래처코드 As Integer)
        '착오분 수정로그
        '업데이트시는 바로 데이타삽입
        Dim tioshCLASS As TIOSHEET
        Dim dbcmd As OleDbCommand
        Dim al As New ArrayList
        ' Each pass keeps a 250-wide head from util.drLEFT and continues from position 251 via
        ' util.SUBS, until only blanks remain. For example, a 600-character log yields pieces of
        ' 250, 250 and 100.
        While 수정로그.Trim.Length > 0
            al.Add(util.drLEFT(수정로그, 250))
            수정로그 = util.SUBS(수정로그, 251, 10000000)
        End While
        tioshCLASS = New TIOSHEET
        dbcmd = conn.CreateCommand
        ' OleDb binds ? markers by position, not by name. The order of these Add calls therefore
        ' has to match the order of markers in CommandText.
        dbcmd.Parameters.Add("@전표구분", OleDbType.Integer)
        dbcmd.Parameters.Add("@전표번호", OleDbType.Integer)
        dbcmd.Parameters.Add("@작성일자", OleDbType.VarChar, 8)
        dbcmd.Parameters.Add("@적요구분", OleDbType.Integer)
        dbcmd.Parameters.Add("@거래처코드", OleDbType.Integer)
        dbcmd.Parameters.Add("@진행경로", OleDbType.Integer)
        dbcmd.Parameters.Add("@적요", OleDbType.VarChar, 255)
        dbcmd.Parameters.Add("@결과", OleDbType.Decimal)
        dbcmd.Parameters.Add("@순번", OleDbType.Decimal)
        dbcmd.Parameters.Add("@단가여부", OleDbType.Decimal)
        dbcmd.Parameters.Add("@단가", OleDbType.Decimal)
        dbcmd.Parameters.Add("@비고", OleDbType.Integer)
        dbcmd.Parameters.Add("@할인금액", OleDbType.Integer)
        dbcmd.Parameters.Add("@할인율", OleDbType.Decimal)
        dbcmd.Parameters.Add("@미수금액", OleDbType.VarChar, 255)
        dbcmd.Parameters.Add("@업무코드", OleDbType.Integer)
        Dim i As Integer
        For i = 0 To al.Count - 1
            ' A fresh number from TIOSHEET.F신규번호 for the server date is taken for every piece and
            ' placed in @전표구분; @전표번호 stays 0.
            Dim seq As Integer = tioshCLASS.F신규번호(conn, util.DTOC(config.x서버시계, False, 0), "", "", True)
            dbcmd.Parameters("@전표구분").Value = seq
            dbcmd.Parameters("@전표번호").Value = 0
            dbcmd.Parameters("@작성일자").Value = util.DTOC(config.x서버시계, False, 0)
            ' The values 626 and 32 are the same for every piece, as are the zero amounts and @순번
            ' 1.
            dbcmd.Parameters("@적요구분").Value = 626
            dbcmd.Parameters("@거래처코드").Value = p거래처코드
            dbcmd.Parameters("@진행경로").Value = 32
            dbcmd.Parameters("@적요").Value = al.Item(i)
            dbcmd.Parameters("@결과").Value = 0
            dbcmd.Parameters("@순번").Value = 1
            dbcmd.Parameters("@단가여부").Value = 0
            dbcmd.Parameters("@단가").Value = 0
            dbcmd.Parameters("@비고").Value = config.cfg영업고정코드
            dbcmd.Parameters("@할인금액").Value = 0
            dbcmd.Parameters("@할인율").Value = 0
            ' Each piece's own timestamp goes into @미수금액 as text.
            dbcmd.Parameters("@미수금액").Value = util.TimeStamp() '발생시간
            dbcmd.Parameters("@업무코드").Value = 0
            ' The table name carries the server year through util.cYY, and the sixteen markers
            ' follow the order of the parameters above.
            dbcmd.CommandText = "insert into tiosheet" + util.cYY(config.x서버시계.Year) + " (전표구분, 전표번호, 작성일자, 적요구분, 거래처코드, 진행경로, 적요, 결과, 순번, 단가여부, 단가, 비고, 할인금액, 할인율, 미수금액, 업무코드) values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            Try
                dbcmd.ExecuteNonQuery()
            Catch ex As Exception
                ' A failure on one piece is shown with its index and text, and the loop continues
                ' with the next piece.
                MsgBox(ex.Message + vbNewLine + "/index=" + CStr(i) + vbNewLine & al.Item(i))
            End Try
        Next
        tioshCLASS.Dispose()
    End Sub
    ''' <summary>
    ''' The function fills a최종매출단가, parallel to aItemCode, with each item's latest sale price to
    ''' customer mCust up to mDate, formatted by util.TRA. Items with no row get "데이타없음". It returns
    ''' False for an empty list or a failed query, and True otherwise.
    ''' </summary>
    Public Function 최종매출단가(ByVal mDate As String, ByVal mCust As Integer, ByVal aItemCode() As Integer, ByRef a최종매출단가() As String) As Boolean
        Dim conn As New OleDbConnection(config.ConnStr)
        conn.Open()

        If aItemCode.Length = 0 Then
            conn.Close()
            Return False
        End If

        ' The ByRef array is resized to match aItemCode, so index j of the result belongs to
        ' aItemCode(j).
        ReDim a최종매출단가(aItemCode.Length - 1)
        Dim dt As DataTable
        Dim bls전표불러옴 As Boolean
        Dim j, k As Integer
        Dim n2, n3 As Decimal
        Dim itemSearch, dbSkip As String, Son As Decimal
        Dim msql As String = ""
        ' The codes become a comma list; {12, 7} gives "12,7,". drLEFT then drops the trailing
        ' comma to form " Item_Code IN (12,7)".
        For j = 0 To aItemCode.Length - 1
            a최종매출단가(j) = ""
            msql += CStr(aItemCode(j)) + ","
        Next
        msql = " Item_Code IN (" + util.drLEFT(msql, msql.Length - 1) + ")"
        Son = 0
        bls전표불러옴 = False
        '전표read
        Dim beforYear As Integer = util.CTOD(mDate).Year
        Dim startYear As Integer
        ' cfgPRICE_YEAR limits how far back the search goes: with 3 and an mDate year of Y,
        ' startYear is Y-2. When it is 0, startYear stays 0 and the next line lifts it to
        ' svSTARTYEAR.
        If config.cfgPRICE_YEAR > 0 Then startYear = beforYear - config.cfgPRICE_YEAR + 1
        If startYear < config.svSTARTYEAR Then startYear = config.svSTARTYEAR

        dbSkip = ""
        ' dbSkip completes the outer WHERE and appends a UNION ALL branch over Item_Record, tagged
        ' GUBUN 4. Item_a rows are tagged 1, and their Item_Ikey is raised by 10000000.
        dbSkip = " SendCorpCode=" + CStr(mCust) + " AND Send_Date<=? " & _
                " UNION ALL " & _
                " SELECT Item_Code, Item_Price, Item_Qty, Item_Vat, 4 AS GUBUN, Item_SerialNo, Item_Ikey, Item_Qty*Item_Price AS SON " & _
                " FROM Item_Record WHERE SendCorpCode=" + CStr(mCust) + " AND Send_Date<=? "

        If config.XDB = "ACCESS" Then
            itemSearch = "SELECT Item_Code, Item_Price, Item_Qty, Item_Vat, 1 AS GUBUN, Item_SerialNo, Item_Ikey + 10000000 AS Item_Ikey, Item_Qty*Item_Price AS SON " & _
            " FROM Item_a"
            ' util.UNION_ALL_전표 builds the combined query from this base SELECT and the span from
            ' startYear to beforYear.
            itemSearch = util.UNION_ALL_전표(beforYear, startYear, itemSearch, -1)
            itemSearch = " SELECT Item_Code, Item_Price, Item_Qty, Item_Vat, GUBUN, Item_SerialNo, Item_Ikey, SON FROM ( " & _
            itemSearch & _
            " ) WHERE " & msql & " AND " & dbSkip & _
            " ORDER BY Send_Date DESC, Item_SerialNo DESC, GUBUN ASC "
        Else
            itemSearch = "SELECT Item_Code, Item_Price, Item_Qty, Item_Vat, 1 AS GUBUN, Item_SerialNo, Item_Ikey + 10000000 AS Item_Ikey, Item_Qty*Item_Price AS SON " & _
            " FROM Item_a"
            itemSearch = util.UNION_ALL_전표(beforYear, startYear, itemSearch, -1)
            itemSearch = " SELECT Item_Code, Item_Price, Item_Qty, Item_Vat, GUBUN, Item_SerialNo, Item_Ikey, SON FROM ( " & _
            itemSearch & _
            " ) WHERE " & msql & " AND " & dbSkip & _
            " ORDER BY Send_Date DESC, Item_Serialno DESC, GUBUN ASC, Item_Ikey "
        End If

        Try
            Dim cmd As New OleDbCommand(itemSearch, conn)
            ' The two positional ? markers, one in the outer WHERE and one in the Item_Record
            ' branch, both receive mDate.
            cmd.Parameters.AddWithValue("@Send_Date1", mDate)
            cmd.Parameters.AddWithValue("@Send_Date2", mDate)
            Dim adp As New OleDbDataAdapter(cmd)
            dt = New DataTable
            adp.Fill(dt)
        Catch ex As Exception
            Return False
        Finally
            ' Finally closes the connection whether Fill succeeded or failed.
            conn.Close()
        End Try
        ' The view sort groups each item's rows together. Within an item, the first row in this
        ' order supplies the price.
        If config.XDB = "ACCESS" Then
            dt.DefaultView.Sort = "Item_Code ASC, Item_SerialNo DESC, Gubun, Item_IKey DESC"
        Else
            dt.DefaultView.Sort = "Item_Code ASC, GUBUN, Item_SerialNo DESC, Item_IKey DESC, Son DESC"
        End If
        For j = 0 To aItemCode.Length - 1
            k = aItemCode(j)
            ' Filters the view to one item code and takes the first row left.
            dt.DefaultView.RowFilter = "Item_Code =" + CStr(k)
            If dt.DefaultView.Count = 0 Then
                a최종매출단가(j) = "데이타없음"
            Else
                a최종매출단가(j) = util.TRA(dt.DefaultView.Item(0).Item("Item_Price"), config.xxPICPR, "", -1, -1)
            End If

        Next

        Return True
    End Function
End Module
