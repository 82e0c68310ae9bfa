Imports VelnoLia.util

''' <summary>
''' Converts an order notice between its public fields and one fixed-width text record, and back
''' again. Encoding joins 24 fixed-width slices in a set order, 158 characters in all by the given
''' widths. Decoding reads the same slices at matching 1-based offsets, then works out the Boolean
''' flags and the dotted date from the text it just read. The is-flags and 입금일자4자리DOT are set only
''' by Decoding, so assigning fields directly leaves them stale. The widths in Encoding and the
''' offsets in Decoding must always change together.
''' </summary>
Public Class COrderMsn
		Public 예비 As String = ""
		Public 특수업종 As String = ""
		Public 입금여부 As String = ""
		Public 계산서발행여부 As String = ""
		Public 용지승인여부 As String = ""
		Public 예금주 As String = ""
		Public 입금일자 As String = ""
		Public 입금액 As Integer
		Public 고객코드 As Integer
		Public dNo As Integer
		Public VAT As Integer
		Public SEQ As Integer
		Public PAPER As Integer
		Public FWORK As Integer
		Public V고객코드 As Integer
    Public ID1 As String = ""
    Public 충전코드 As String = ""
    Public 충전기존 As Integer
    Public 충전수 As Integer
    Public 맞춤제작여부 As String = ""
    Public 처리제외여부 As String = ""
    Public 영남지사처리여부 As String = ""
    Public 메뉴바로가기1 As Integer
    Public 메뉴바로가기2 As Integer
    Public 제외자 As String = ""

    ''' <summary>
    ''' Each is-flag is true when its one-character field equals the value gk returns for that flag.
    ''' </summary>
    Public is입금여부 As Boolean
    Public is계산서발행여부 As Boolean
    Public is용지승인여부 As Boolean
    Public is맞춤제작여부 As Boolean
    Public is처리제외여부 As Boolean
    Public is영남지사처리여부 As Boolean
    ''' <summary>
    ''' Decoding rebuilds this from 입금일자, and leaves it empty when 입금일자 is empty.
    ''' </summary>
    Public 입금일자4자리DOT As String = ""

    Public Function Encoding() As String
    ' The slice order sets the record layout: widths 7,1,1,1,10,6 and so on add up to 158, so the
    ' last slice, 제외자, takes positions 156 to 158.
    Dim r(23) As String
      r(0) = ASPACE(예비, 7)
      r(1) = ASPACE(입금여부, 1)
      r(2) = ASPACE(계산서발행여부, 1)
      r(3) = ASPACE(용지승인여부, 1)
      r(4) = ASPACE(예금주, 10)
      r(5) = ASPACE(입금일자, 6)
      r(6) = ASPACE(입금액.ToString, 10)
      r(7) = ASPACE(고객코드.ToString, 7)
      r(8) = ASPACE(dNo.ToString, 4)
      r(9) = ASPACE(VAT.ToString, 10)
      r(10) = ASPACE(SEQ.ToString, 10)
      r(11) = ASPACE(PAPER.ToString, 10)
      r(12) = ASPACE(FWORK.ToString, 10)
      r(13) = ASPACE(V고객코드.ToString, 7)
      r(14) = ASPACE(ID1, 36)
      r(15) = ASPACE(충전코드, 1)
      r(16) = ASPACE(충전기존.ToString, 9)
      r(17) = ASPACE(충전수.ToString, 6)
      r(18) = ASPACE(맞춤제작여부, 1)
      r(19) = ASPACE(처리제외여부, 1)
      r(20) = ASPACE(영남지사처리여부, 1)
      r(21) = ASPACE(메뉴바로가기1.ToString, 3)
      r(22) = ASPACE(메뉴바로가기2.ToString, 3)
      r(23) = ASPACE(제외자, 3)
      Return String.Concat(r)
	End Function

  ''' <summary>
  ''' Offsets are 1-based, and each is the previous offset plus the previous width; for example 입금액
  ''' starts at 27 because 1+7+1+1+1+10+6 = 27.
  ''' </summary>
  Public Function Decoding(ByVal CONFIG2 As String) As String

    예비 = ASPACE(SUBS(CONFIG2, 1, 7), 7)
    입금여부 = ASPACE(SUBS(CONFIG2, 8, 1), 1)
    계산서발행여부 = ASPACE(SUBS(CONFIG2, 9, 1), 1)
    용지승인여부 = ASPACE(SUBS(CONFIG2, 10, 1), 1)
    예금주 = ASPACE(SUBS(CONFIG2, 11, 10), 10).Trim
    입금일자 = ASPACE(SUBS(CONFIG2, 21, 6), 6).Trim
    입금액 = CInt(drVAL(SUBS(CONFIG2, 27, 10), True))
    고객코드 = CInt(drVAL(SUBS(CONFIG2, 37, 7), True))
    ' Numeric slices pass through drVAL and then CInt, so a converted value outside the Integer
    ' range makes CInt throw an OverflowException.
    dNo = CInt(drVAL(SUBS(CONFIG2, 44, 4), True))
    VAT = CInt(drVAL(SUBS(CONFIG2, 48, 10), True))
    SEQ = CInt(drVAL(SUBS(CONFIG2, 58, 10), True))
    PAPER = CInt(drVAL(SUBS(CONFIG2, 68, 10), True))
    FWORK = CInt(drVAL(SUBS(CONFIG2, 78, 10), True))
    V고객코드 = CInt(drVAL(SUBS(CONFIG2, 88, 7), True))
    ' Text fields such as 예금주, 입금일자, ID1, 충전코드 and 제외자 are trimmed, while 예비 and the one-character
    ' flags keep their padding, so the flags compare as exact characters.
    ID1 = ASPACE(SUBS(CONFIG2, 95, 36), 36).Trim
    충전코드 = ASPACE(SUBS(CONFIG2, 131, 1), 1).Trim
    충전기존 = CInt(drVAL(SUBS(CONFIG2, 132, 9), True))
    충전수 = CInt(drVAL(SUBS(CONFIG2, 141, 6), True))
    맞춤제작여부 = ASPACE(SUBS(CONFIG2, 147, 1), 1)
    처리제외여부 = ASPACE(SUBS(CONFIG2, 148, 1), 1)
    영남지사처리여부 = ASPACE(SUBS(CONFIG2, 149, 1), 1)
    메뉴바로가기1 = CInt(drVAL(SUBS(CONFIG2, 150, 3), True))
    메뉴바로가기2 = CInt(drVAL(SUBS(CONFIG2, 153, 3), True))
    제외자 = ASPACE(SUBS(CONFIG2, 156, 3), 3).Trim
    ' The flags are set only after every slice is read, because each one tests a flag character
    ' that has already been decoded.
    is입금여부 = BooIF(입금여부 = gk("980A86DCF6364D8FAA2LL8C3A3E2D049A8427F987ED0AFD79B2E433BD45DE4F5"), True, False)
    is계산서발행여부 = BooIF(계산서발행여부 = gk("F6C961FCC8BF4BF1BF785A769A747B2EB8D4A1803178887A1AB4C796628905D0"), True, False)
    is용지승인여부 = BooIF(용지승인여부 = gk("77F948054AF6465fA9F3BEEE4883DDA4A12489C9449FD6B1B8DD73E0B9167D8D"), True, False)
    is맞춤제작여부 = BooIF(맞춤제작여부 = gk("B73C9FE9DBFB4702839F3A2FA9367D2E0F5379FEE16BLL8496165DCC7C8B84FF"), True, False)
    is처리제외여부 = BooIF(처리제외여부 = gk("03879CE93C1044E4B81C944784FBB5EC92B4065866224B1BB816147704A2FA28"), True, False)
    is영남지사처리여부 = BooIF(영남지사처리여부 = gk("3B5A6BB5889846LL9068C2CDAD21C553E2B80BBEF8BC46BAA077762E9DF31E09"), True, False)
    ' The six-character date is split into three two-character parts joined by separators from gk,
    ' and the result goes to YEAR4.
    If 입금일자 <> "" Then
      입금일자4자리DOT = SUBS(입금일자, 1, 2) & gk("9A08EC072B5E40EABBA1CE6EF90CD5B76A8A2A72BD9C78C01D0A27FD265D616B") & SUBS(입금일자, 3, 2) & gk("B496AFFAA88F4EE1A9E27LL18585ACCCAEA9FE8A069447FF90C29E3A29A56F04") & SUBS(입금일자, 5, 2)
      입금일자4자리DOT = YEAR4(입금일자4자리DOT)
    Else
      입금일자4자리DOT = ""
    End If
  End Function
End Class
