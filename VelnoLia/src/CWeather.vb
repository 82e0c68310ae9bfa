Option Explicit On 

Option Strict On

Imports VelnoLia.util
Imports System.IO.Path
Imports System.Web.HttpUtility

''' <summary>
''' Parses one packed bulletin for a region into public fields that the caller reads after
''' client날씨환율공지 returns True, and fills a region ComboBox from a list kept from that same bulletin.
''' The response is read by fixed position and must have at least 25 fields; sub-fields are split
''' further with separators taken from xAry. F지역초기화 reads 지역목록원문, which only client날씨환율공지 sets, so a
''' bulletin must be loaded before the picker is filled.
''' </summary>
Public Class CWeather

    'app 에서 _PopText에서 Assign 후 사용
    Public p전국주요도시날씨, p현재날씨, p동네날씨, p주간현황, p주간날씨, p3시간후날씨상태, p내일날씨상태 As String
    Public p현재날씨_지역괄호제거, p현재날씨_상태, p현재날씨_기온, p현재날씨_습도, p현재날씨_풍향풍속, p미세먼지 As String
    Public al오늘, al내일, al모레 As ArrayList

    Public p환율기준일시 As String
    Public pa국가별환율() As String

    Public a뉴스제목() As String
    Public a뉴스링크() As String

    Public pa공지사항_autokey() As Integer
    Public pa공지사항_ddate() As String
    Public pa공지사항_subject() As String

    ''' <summary>
    ''' Raw region list taken from field 19 of the last loaded bulletin; Nothing until a load
    ''' reaches that step.
    ''' </summary>
    Private 지역목록원문 As String
    Public Sub F지역초기화(cb지역 As ComboBox, init지역 As Integer)
        Dim a() As String = drSPLIT(지역목록원문, xAry(1), 0, 1000)
        cb지역.Items.Clear()
        For i As Integer = 0 To a.Length - 1
            cb지역.Items.Add(a(i))
        Next
        ' After Items.Clear the selection is -1, so an index past the end leaves the picker with
        ' nothing selected.
        If init지역 <= a.Length - 1 Then
            cb지역.SelectedIndex = init지역
        End If
    End Sub

    Public Function client날씨환율공지(i지역 As Integer, is날씨읽기 As Boolean) As Boolean
        Dim _p_오늘 As String = ""
        Dim _p_내일 As String = ""
        Dim _p_모레 As String = ""
        Dim _p_환율 As String = ""

        '이전은 지역별 날씨를 저장했음,, 대리점마다 다른지역 설정하면서 날씨정보도 다르게 나옴 

        '이 프로그램에서 말하는 지역번호 1~18까지임 =이경우 지점코드로 매크로하면안됨--지점코드는 이지역에 해당하는 다른 지역정보임 ,, 혼동주의
        '멀리서 지역번호를 읽어 들일경우 1~18까지 측정소 번호임
        '멀티 지역은  응답값 짧음:if a.Length = 1 then 오류

        Try
            Dim a() As String

            ' And binds tighter than Or, so this runs for the 408 branch with that ID, or for any
            ' user of the 304 branch.
            If config.xJIGWON = "408" And config.xID = "aaaaaa" Or config.xJIGWON = "304" Then
                Dim cw             As New CWeather직원업로드용
                a = cw.F공공서비스_직원용XML수집("cache_xml\날씨2016-" & i지역)
            End If

            Dim cwweb As New CWeatherWeb고객용다운로드
            ' Request name example: region 3 with is날씨읽기 True gives "날씨3-다운로드-S", with False
            ' "날씨3-다운로드".
            a = cwweb.F공공서비스읽기("날씨" & i지역 & "-다운로드" & StrIF(is날씨읽기, "-S", ""))

            ' A one-field reply is treated as error text and reported; replies of 2 to 24 fields
            ' fail silently.
            If 1 = a.Length Then
                F에러리포트("날씨정보 수집에 실패였습니다!" & a(0), "중요한 부분으로서 꼭 점검이 필요합니다.", False)
                client날씨환율공지 = False : Exit Function
            ElseIf a.Length < 25 Then
                client날씨환율공지 = False : Exit Function
            End If

            p현재날씨 = a(0)
            p주간현황 = a(1) : p주간날씨 = a(2) : p동네날씨 = a(3)


            p현재날씨_상태 = a(4)
            p현재날씨_기온 = a(5)
            p현재날씨_습도 = a(6)
            p현재날씨_풍향풍속 = a(7)

            p현재날씨_지역괄호제거 = a(8)

            p내일날씨상태 = a(9)
            p3시간후날씨상태 = a(10)
            p미세먼지 = a(11)

            '환율
            p환율기준일시 = a(12)
            _p_환율 = a(13)
            pa국가별환율 = drSPLIT(_p_환율, xAry(2), 0, 1000)


            _p_오늘 = a(14) : _p_내일 = a(15) : _p_모레 = a(16)


            Dim _a() As String

            Dim _p_예비 As String = a(17)

            Dim _송정CCTV As String = a(18)

            지역목록원문 = a(19)

            Dim _전국사고건수CCTV As String = a(20)


            a뉴스제목 = drSPLIT(a(21), xAry(3), 10, 1000)
            a뉴스링크 = drSPLIT(a(22), xAry(4), 10, 1000)

            Dim _a_공지사항() As String = drSPLIT(a(23), xAry(5), 4, 1000)
            ' ReDim Preserve gives each array four slots, indexes 0 to 3, keeping earlier values.
            ReDim Preserve pa공지사항_autokey(3)
            ReDim Preserve pa공지사항_ddate(3)
            ReDim Preserve pa공지사항_subject(3)
            For i As Integer = 0 To 3
                ' Each notice is split into three parts in fixed order: key, date, subject.
                Dim _a1 As String() = drSPLIT(_a_공지사항(i), xAry(0), 3, 1000)
                pa공지사항_autokey(i) = CInt(drVAL(_a1(0), True))
                pa공지사항_ddate(i) = _a1(1)
                pa공지사항_subject(i) = _a1(2)
            Next

            p전국주요도시날씨 = a(24)


            ' New lists on every call, so rows from an earlier bulletin never mix with this one.
            al오늘 = New ArrayList
            al내일 = New ArrayList
            al모레 = New ArrayList

            Dim _a0() As String

            _a = drSPLIT(_p_오늘, xAry(6), 0, 1000)
            For i As Integer = 0 To _a.Length - 1
                _a0 = drSPLIT(_a(i), xAry(2), 0, 1000)
                ' Only rows that split into exactly four parts are kept; a row with three parts is
                ' dropped.
                If _a0.Length = 4 Then
                    al오늘.Add(New String() {_a0(0), _a0(1), _a0(2), _a0(3)})
                End If
            Next

            _a = drSPLIT(_p_내일, xAry(6), 0, 1000)
            For i As Integer = 0 To _a.Length - 1
                _a0 = drSPLIT(_a(i), xAry(2), 0, 1000)
                If _a0.Length = 4 Then
                    al내일.Add(New String() {_a0(0), _a0(1), _a0(2), _a0(3)})
                End If
            Next

            _a = drSPLIT(_p_모레, xAry(6), 0, 1000)
            For i As Integer = 0 To _a.Length - 1
                _a0 = drSPLIT(_a(i), xAry(2), 0, 1000)
                If _a0.Length = 4 Then
                    al모레.Add(New String() {_a0(0), _a0(1), _a0(2), _a0(3)})
                End If
            Next

            Return True
        Catch ex As Exception
            F에러리포트("날씨정보 수집에 실패였습니다!" & ex.Message, "중요한 부분으로서 꼭 점검이 필요합니다.", False)
            Return False
        End Try


    End Function

End Class
