Module modMessage
    ''' <summary>
    ''' Label that every message is written to. It is set only by MakeMessage, so both properties
    ''' throw NullReferenceException if they run before MakeMessage, or after MakeMessage returned
    ''' early because G_HIDE_MESSAGE was set and the flag was cleared afterwards.
    ''' </summary>
    Private mMsg As Label
    ''' <summary>
    ''' Message texts keyed by eMsg member name, for example "계산실패". Lookups by a key that was never
    ''' added throw ArgumentException.
    ''' </summary>
    Private mMsgCollection As Collection

    ''' <summary>
    ''' Set True to silence the message label: MakeMessage and InfoMessage then return at once.
    ''' Nothing in this program sets it, so messages are shown.
    ''' </summary>
    Public G_HIDE_MESSAGE As Boolean = False

    ''' <summary>
    ''' The line feed breaks each message onto a second label line, and the util.SPACE(4) value
    ''' starts that line. Texts are concatenated once in MakeMessage, so changing this field
    ''' afterwards does not alter stored messages.
    ''' </summary>
    Public _NewLine As String = ControlChars.Lf & util.SPACE(4)
    ''' <summary>
    ''' Values run from 1 to 43, and MakeMessage adds one text for each member. ToString yields the
    ''' member name used as the collection key. A cast value outside the enum, such as CType(44,
    ''' eMsg), yields "44" as its key, and that lookup fails.
    ''' </summary>
    Enum eMsg As Byte
        공백 = 1
        시작인사 = 2
        품목찾기실패 = 3
        고객찾기실패 = 4
        수주불러우기성공 = 5
        수주저장성공 = 6
        수주저장실패 = 7
        수주불러오기실패 = 8
        새판매처리 = 9
        계산실패 = 10
        계산취소 = 11
        단가변경 = 12
        수량변경 = 13
        행삭제 = 14
        할인중복방지 = 15
        할인코드등록요망 = 16
        할인성공 = 17
        할인단가변경불가 = 18
        할인수량변경불가 = 19
        키기능_단가변경키 = 20
        키기능_수량키 = 21
        키기능_DEL키 = 22
        키기능_금액할인 = 23
        키기능_할인율적용 = 24
        키기능_바코드검색 = 25
        키기능_금전함 = 26
        고객변경성공 = 27
        고객검색_전화번호 = 28
        고객검색_상호 = 29
        품목검색_품명혹은바코드 = 30
        판매모드_안내 = 31
        반품모드_안내 = 32
        할인율입력에러 = 33
        이전거래클릭불가 = 34
        이전거래로새판매하기 = 35
        이전거래불러오기실패 = 36
        일부반품 = 37
        판매중거래처변경불가 = 38
        거스름돈안내 = 39
        외상입금모드안내 = 40
        외상입금처리불가 = 41
        총금액0원정산불가 = 42
        입금모드0원처리불가 = 43
    End Enum


    ''' <summary>
    ''' Used by assignment, as in ErrorMessage = eMsg.계산실패. The stored text is shown as is, with no
    ''' String.Format step. Like InfoMessage, it does nothing while G_HIDE_MESSAGE is set.
    ''' </summary>
    Public WriteOnly Property ErrorMessage() As eMsg
        Set(ByVal value As eMsg)
            If G_HIDE_MESSAGE Then Exit Property
            mMsg.Font = New System.Drawing.Font("돋움", 9, FontStyle.Bold, GraphicsUnit.Point)
            mMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            mMsg.ForeColor = Color.Red
            mMsg.Text = mMsgCollection.Item(value.ToString)
            ' Sound plays after the text is set, so the label already shows the error when the
            ' sound starts.
            modSound.ErrorSound()

        End Set
    End Property

    ''' <summary>
    ''' Called as InfoMessage = eMsg.x or InfoMessage(param, False) = eMsg.x. Param fills any {0}
    ''' placeholder, and passing False for playSOund updates the label silently.
    ''' </summary>
    Public WriteOnly Property InfoMessage(Optional ByVal Param As String = "", Optional ByVal playSOund As Boolean = True) As eMsg
        Set(ByVal value As eMsg)
            ' Exits before touching the label, so when messages are hidden the previous text and
            ' colour remain.
            If G_HIDE_MESSAGE Then Exit Property
            mMsg.Font = New System.Drawing.Font("돋움", 9, FontStyle.Bold, GraphicsUnit.Point)
            mMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            mMsg.ForeColor = Color.Blue
            ' CStr turns the Object returned by Collection.Item into the format string. Stored
            ' texts contain no braces, so formatting leaves them unchanged and Param is not
            ' inserted. A text containing an unmatched brace would make String.Format throw
            ' FormatException.
            mMsg.Text = String.Format(CStr(mMsgCollection.Item(value.ToString)), Param)
            If playSOund Then modSound.InfoSound()

        End Set
    End Property

    ''' <summary>
    ''' Must run once before either property is used. Each call replaces the label and builds a
    ''' fresh collection, so repeated calls never raise duplicate-key errors.
    ''' </summary>
    Public Sub MakeMessage(ByVal mMsgLabel As Label)
        ' With G_HIDE_MESSAGE set, neither the label nor the collection is assigned.
        If G_HIDE_MESSAGE Then Exit Sub
        mMsg = mMsgLabel
        ' Clears any text left on the label before the first message is shown.
        mMsg.Text = ""
        mMsgCollection = New Collection
        ' Maps 공백 to an empty string, so InfoMessage = eMsg.공백 blanks the label while still
        ' applying the colour and playing the sound.
        mMsgCollection.Add("", eMsg.공백.ToString)
        mMsgCollection.Add("등록된 시작인사가 없습니다. 등록화면에서 등록해주십시요." & _NewLine & "거스름돈안내하십쇼....", eMsg.거스름돈안내.ToString)
        mMsgCollection.Add("매장 등록된 시작인사가없습니다. 등록화면에서 등록해주십시요." & _NewLine & "AAA멤버십에 가입하실래요?", eMsg.시작인사.ToString)
        mMsgCollection.Add("거래하신 품목을 찾을수없습니다." & _NewLine & "메뉴화면에서 상품의 이미지를 클릭하시면 주문가능합니다.", eMsg.품목찾기실패.ToString)
        mMsgCollection.Add("고객을 찾을수 없습니다. " & _NewLine & "고객검색을 사용해주십시요.", eMsg.고객찾기실패.ToString)
        ' SetInfo.SujuName is read here only once. If it changes later, these texts keep the old
        ' value until MakeMessage runs again.
        mMsgCollection.Add("" & SetInfo.SujuName & "를 불러왔습니다." & _NewLine & "" & SetInfo.SujuName & "를 수정하세요.", eMsg.수주불러우기성공.ToString)
        mMsgCollection.Add("" & SetInfo.SujuName & "를 저장할 수 없습니다. " & _NewLine & SetInfo.SujuName & "데이타확인 및 정보를 다시 입력해주십시요.", eMsg.수주저장실패.ToString)
        mMsgCollection.Add("" & SetInfo.SujuName & "를 불러올 수 없습니다. " & _NewLine & SetInfo.SujuName & "데이타확인 및 정보를 다시 입력해주십시요.", eMsg.수주불러오기실패.ToString)
        mMsgCollection.Add("" & SetInfo.SujuName & "를 저장했습니다." & _NewLine & "등록리스트를 확인해주십시요.", eMsg.수주저장성공.ToString)
        mMsgCollection.Add("계좌번호" & _NewLine & "123-456789-01-234", eMsg.새판매처리.ToString)
        mMsgCollection.Add("종업원님 혹시 뭐 빼먹으신건 없나요." & _NewLine & "아주머님!! 계산이 되지않습니다. 계산실패 ", eMsg.계산실패.ToString)
        mMsgCollection.Add("비정상계산, 계산금액이 0원입니다." & _NewLine & "아주머님!! 정산금액이 0원입니다. 종료", eMsg.계산취소.ToString)
        mMsgCollection.Add("영수증 취소를 해주셨어야죠." & _NewLine & "영수증 취소를 진행해주십쇼.", eMsg.단가변경.ToString)
        mMsgCollection.Add("영수증 취소를 해주셨어야죠." & _NewLine & "영수증 취소를 진행해주십쇼.", eMsg.수량변경.ToString)
        mMsgCollection.Add("권한이 부여되지않았거나 " & _NewLine & "로그인하지않으셨습니다. 본사에문의해주세요.", eMsg.행삭제.ToString)
        mMsgCollection.Add("정확한 할인코드를 입력해주십시요." & _NewLine & "참여주체 : 학교대표, 코드번호 : ", eMsg.할인중복방지.ToString)
        mMsgCollection.Add("할인코드가 입력하신코드가 일치하는 코드가 존재하지않습니다." & _NewLine & "다시 입력해주십쇼.", eMsg.할인코드등록요망.ToString)
        mMsgCollection.Add("카페에서는 할인이 적용되지않습니다." & _NewLine & "안내해주십시요.", eMsg.할인성공.ToString)
        mMsgCollection.Add("영수증 취소를 해주셨어야죠." & _NewLine & "유효한 주문번호가 없습니다. 메뉴화면에서 주문 후 판매해주세요.", eMsg.키기능_단가변경키.ToString)
        mMsgCollection.Add("영수증 취소를 해주셨어야죠." & _NewLine & "유효한 주문번호가 없습니다. 메뉴화면에서 주문 후 판매해주세요.", eMsg.키기능_수량키.ToString)
        mMsgCollection.Add("영수증 취소를 해주셨어야죠." & _NewLine & _
                           "유효한 주문번호가 없습니다. 메뉴화면에서 주문 후 판매해주세요.", eMsg.키기능_DEL키.ToString)
        mMsgCollection.Add("영수증 취소를 해주셨어야죠." & _NewLine & _
                           "유효한 주문번호가 없습니다. 메뉴화면에서 주문 후 판매해주세요.", eMsg.키기능_금액할인.ToString)
        mMsgCollection.Add("영수증 취소를 해주셨어야죠." & _NewLine & _
                           "유효한 주문번호가 없습니다. 메뉴화면에서 주문 후 판매해주세요.", eMsg.키기능_할인율적용.ToString)
        mMsgCollection.Add("이전거래 클릭 후 단가/수량을 변경할 수 없습니다." & _NewLine & "확인을 누르시면 물건이 새로 등록됩니다.", eMsg.할인수량변경불가.ToString)
        mMsgCollection.Add("할인이 적용되어서 단가변경이 불가능합니다." & _NewLine & "확인을 누르시면 물건이 새로 등록됩니다.", eMsg.할인단가변경불가.ToString)
        mMsgCollection.Add("바코드의 유효시간이 지났습니다." & _NewLine & "유효시간: 자정", eMsg.키기능_바코드검색.ToString)
        mMsgCollection.Add("고객변경이 완료됐습니다." & _NewLine & "바뀐 고객 ID로 계산을 완료해주십시요.", eMsg.고객변경성공.ToString)
        mMsgCollection.Add("금전함이 안열려요!!!" & _NewLine & "잉잉잉 주문번호가 있어야여어~ ", eMsg.키기능_금전함.ToString)
        mMsgCollection.Add("네네 전화번호를 입력해주세요" & _NewLine & "검색하실 문자를 입력하십시요.", eMsg.고객검색_전화번호.ToString)
        mMsgCollection.Add("검색하실 문자를 입력하십시요." & _NewLine & "햇살상회 중앙점을 중앙, 햇살 등으로 검색가능합니다.", eMsg.고객검색_상호.ToString)
        mMsgCollection.Add("검색하실 문자를 입력하십시요." & _NewLine & "바코드의 경우, 빠른속도를 위해 '업데이트' 키를 눌러주시기 바랍니다.", eMsg.품목검색_품명혹은바코드.ToString)
        ' Texts ending in _NewLine & "" leave the label with an empty second line.
        mMsgCollection.Add("판매모드 입니다." & _NewLine & "", eMsg.판매모드_안내.ToString)
        mMsgCollection.Add("반품모드 입니다." & _NewLine & "", eMsg.반품모드_안내.ToString)
        mMsgCollection.Add("숫자 0~100 사이값을 입력해주십시요." & _NewLine & "", eMsg.할인율입력에러.ToString)
        mMsgCollection.Add("판매중입니다. " & _NewLine & "기존주문완료 혹은 취소줌 수정 하십시요.", eMsg.이전거래클릭불가.ToString)
        mMsgCollection.Add("기존거래의 할인은 적용되지않습니다." & _NewLine & _
                           "기존거래의 전상품 반품을 원하시면 반품 창으로 이동해주십시요.", eMsg.이전거래로새판매하기.ToString)
        mMsgCollection.Add("거래내용을 불러오는중 문제가 발생했습니다." & _NewLine & "", eMsg.이전거래불러오기실패.ToString)
        mMsgCollection.Add("부분반품입니다. 반품처리를 하셨습니다. " & _NewLine & _
                           "부분반품은 현금 혹은 카드로 지불해주셔야 합니다.", eMsg.일부반품.ToString)
        mMsgCollection.Add("판매중인 거래는 거래처를 변경할 수 없습니다." & _NewLine & "이미 판매중이던 내용은 혹시 없으셨나요? ", eMsg.판매중거래처변경불가.ToString)
        mMsgCollection.Add("외상 입금 처리모드 입니다. " & _NewLine & _
                           "이생태로 입금 처리를 진행해주시면 외상금액에서 바로 반영이됩니다.", eMsg.외상입금모드안내.ToString)
        mMsgCollection.Add("외상 입금 처리모드 중에만 실행가능한 기능입니다." & _NewLine & _
                           "현재내용 입금처리 완료 후, 외상입금처리모드로 전환해주십시요.", eMsg.외상입금처리불가.ToString)
        mMsgCollection.Add("거스름돈이 없거나 물건의 유동이 없을 경우에는" & _NewLine & "0원 정산이 존재하지않습니다.", eMsg.총금액0원정산불가.ToString)
        ' Every eMsg member now has a text, so any defined enum value passed to either property
        ' finds its key.
        mMsgCollection.Add("0원입금은 처리할 수 없습니다. 판매를 먼저 완료해 주세요." & _NewLine & "", eMsg.입금모드0원처리불가.ToString)

    End Sub
End Module
