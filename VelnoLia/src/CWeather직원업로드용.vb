Imports ed6Ijd6V48tSg9p6EG

Partial Public Class CWeather직원업로드용

    ''' <summary>
    ''' Reset to empty at the start of the major-city pass, then returned both by that pass and as
    ''' the last slot (24) of the collected result array.
    ''' </summary>
    Dim m전국날씨 As String
    ''' <summary>
    ''' The m항목 fields are copied into the result array by index, so m항목NN lands in slot NN for
    ''' 00–17, 19 and 21–23; slots 18, 20 and 24 are filled from other values.
    ''' </summary>
    Dim m항목00 As String
    Dim m항목03 As String
    Dim m항목01 As String
    Dim m항목02 As String
    Dim m항목10 As String
    Dim m항목09 As String
    Dim m항목08 As String
    Dim m항목04 As String
    Dim m항목05 As String
    Dim m항목06 As String
    Dim m항목07 As String
    Dim m항목11 As String
    Dim m항목14 As String
    Dim m항목15 As String
    Dim m항목16 As String
    Dim m항목12 As String
    Dim m항목13 As String
    Dim m항목배열 As String()
    Dim m항목21 As String
    Dim m항목22 As String
    Dim m항목23 As String
    ''' <summary>
    ''' The service key is URL-encoded into m인코딩키 again at the start of each request-building
    ''' method, and the encoded form is concatenated into every request address.
    ''' </summary>
    Dim m서비스키 As String
    Dim m항목19 As String
    ''' <summary>
    ''' Each item is indexed with (0) to get its region string; the collect method uses one item
    ''' chosen by the key, while the loops walk every item.
    ''' </summary>
    Dim m지역목록 As ArrayList
    Dim m인코딩키 As String
    ''' <summary>
    ''' Overwritten with the current time on every collect call, before any connection is opened.
    ''' </summary>
    Dim m수집시각 As String
    ''' <summary>
    ''' Used as the prefix of the error text when a collection step throws, so it identifies the
    ''' step that was running.
    ''' </summary>
    Dim m진행단계 As String
    Dim m보조01 As String
    Dim m보조02 As String
    Dim m보조03 As String
    Dim m보조04 As String
    Dim m보조05 As String
    Dim m보조06 As String
    Dim m보조07 As String
    Dim m보조08 As String
    Dim m보조09 As String
    Dim m보조10 As String
    Dim m항목17 As String

    ''' <summary>
    ''' Splits the key, checks its type part, picks a region, opens the host connection, runs every
    ''' collection step in a fixed order and returns either a 25-slot result array or a short error
    ''' array.
    ''' </summary>
    Function F공공서비스_직원용XML수집(ByVal key As String) As String()

        ' The first split part is the request type and the second is the region index.
        Dim 직원번호() As String = util.drSPLIT(key, enOkNhWuVuCNOPbMVj.eaFkVdCf4(323024), 20, 1000)
        Dim Types As String = 직원번호(0)
        Dim 순번 As Integer = util.drVAL(직원번호(1), True)

        ' A wrong type returns a one-element error array before any connection is opened.
        If Types <> enOkNhWuVuCNOPbMVj.eaFkVdCf4(323030) Then
            Dim xError(0) As String
            xError(0) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(323052)
            Return xError
        End If

        Dim 지역 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(323066)
        ' Only indexes from 0 to Count-1 select a region; with 5 regions, an index of 7 or -1
        ' keeps the default region string.
        If 순번 >= 0 AndAlso 순번 <= m지역목록.Count - 1 Then
            지역 = m지역목록.Item(순번)(0)
        End If

        m수집시각 = Format(Now, enOkNhWuVuCNOPbMVj.eaFkVdCf4(323074))

        Dim HostConn As System.Data.OleDb.OleDbConnection

        ' A failed open returns an empty array of length 0, which a caller can tell apart from the
        ' one-element error array.
        Try
            HostConn = New System.Data.OleDb.OleDbConnection(config.HostEtax날씨Str)
            HostConn.Open()
        Catch xErr As Exception
            If HostConn IsNot Nothing Then HostConn.Close()
            Dim xError(-1) As String
            Return xError
        End Try

        Dim c지역 As String = ""

        ' The major-city pass runs first because it clears m전국날씨. Any exception stops the
        ' remaining steps and returns m진행단계, a separator and the message in one element. The
        ' Finally block closes the connection on both the success and the error path.
        Try

            F현재전국주요도시날씨_직원업로드용(HostConn)

            F현재날씨XML_직원업로드용_초단기실황(HostConn, 지역)
            F현재날씨XML_직원업로드용_초단기예보(HostConn, 지역)
            F오늘예보_직원업로드용(HostConn, 지역)
            For n As Integer = 0 To m지역목록.Count - 1
                c지역 = m지역목록.Item(n)(0)
                F월간날씨_직원업로드용(HostConn, c지역)
            Next
            F현재예보_직원업로드용(HostConn)
            F환율정보_직원업로드용(HostConn)
            cxx(HostConn)

            F자료정리(HostConn)
        Catch xErr As Exception
            Dim xError(0) As String
            xError(0) = m진행단계 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323104) & xErr.Message
            Return xError
        Finally
            HostConn.Close()
        End Try

        ' The array has slots 0 to 24. Slot 18 holds the formatted current time, slot 20 joins the
        ' index, the region and the region count, and slot 24 holds the national weather text.
        Dim xresult(24) As String
        xresult(0) = m항목00
        xresult(1) = m항목01
        xresult(2) = m항목02
        xresult(3) = m항목03
        xresult(4) = m항목04
        xresult(5) = m항목05
        xresult(6) = m항목06
        xresult(7) = m항목07
        xresult(8) = m항목08
        xresult(9) = m항목09
        xresult(10) = m항목10
        xresult(11) = m항목11
        xresult(12) = m항목12
        xresult(13) = m항목13
        xresult(14) = m항목14
        xresult(15) = m항목15
        xresult(16) = m항목16
        xresult(17) = m항목17
        xresult(18) = Format(Now, enOkNhWuVuCNOPbMVj.eaFkVdCf4(323110))
        xresult(19) = m항목19
        xresult(20) = 순번 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323152) & 지역 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323158) & m지역목록.Count
        xresult(21) = m항목21
        xresult(22) = m항목22
        xresult(23) = m항목23
        xresult(24) = m전국날씨
        Return xresult
    End Function

    Sub F자료정리(ByVal HostConn As System.Data.OleDb.OleDbConnection)


    End Sub


    ''' <summary>
    ''' Builds two addresses for the region, c주소 with the current date and hour and c주소1 with the
    ''' previous hour. The minute of the hour decides which one is sent.
    ''' </summary>
    Function F현재날씨XML_직원업로드용_초단기실황(ByVal HostConn As System.Data.OleDb.OleDbConnection, _
                                        ByVal c지역 As String) As Boolean

        Dim i时 As Integer = Now.Hour
        Dim d날짜 As Date = Now
        ' The first two elements returned by F지역행인덱스 for the region are placed into the query of both
        ' addresses.
        m인코딩키 = System.Web.HttpUtility.UrlEncode(m서비스키, System.Text.Encoding.GetEncoding(enOkNhWuVuCNOPbMVj.eaFkVdCf4(323164)))
        Dim c주소 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(323178) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323352) & util.DTOC4(d날짜, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323378) & util.STRZERO(i时, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323404) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323420) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323432)

        ' At 00:xx the hour becomes -1, so it is set to 23 and the date moves back one day
        ' before c주소1 is built.
        i时 = Now.Hour - 1
        If i时 < 0 Then
            i时 = 23
            d날짜 = d날짜.AddDays(-1)
        End If

        Dim c주소1 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(323480) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323654) & util.DTOC4(d날짜, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323680) & util.STRZERO(i时, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323706) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323722) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323734)

        Dim xURL As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(323782) & c지역

        ' From minute 38 onward the current hour is requested, and before that the previous hour;
        ' at 14:45 the hour is 14, and at 14:20 it is 13.
        If Now.Minute >= 38 Then
            If F현재날씨XML_SUB_초단기실황_직원업로드(HostConn, c지역, xURL, c주소) Then Return True
        Else
            If F현재날씨XML_SUB_초단기실황_직원업로드(HostConn, c지역, xURL, c주소1) Then Return True
        End If


        Return False


    End Function

    ''' <summary>
    ''' Builds both addresses the same way as the observation method, but only c주소, with the current
    ''' hour, is ever sent.
    ''' </summary>
    Function F현재날씨XML_직원업로드용_초단기예보(ByVal HostConn As System.Data.OleDb.OleDbConnection, _
                                        ByVal c지역 As String) As Boolean

        Dim i时 As Integer = Now.Hour
        Dim d날짜 As Date = Now
        m인코딩키 = System.Web.HttpUtility.UrlEncode(m서비스키, System.Text.Encoding.GetEncoding(enOkNhWuVuCNOPbMVj.eaFkVdCf4(323796)))

        Dim c주소 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(323810) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(323992) & util.DTOC4(d날짜, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324018) & util.STRZERO(i时, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324044) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324060) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324072)
        i时 = Now.Hour - 1
        If i时 < 0 Then
            i时 = 0
            d날짜 = d날짜.AddDays(-1)
        End If

        Dim c주소1 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(324120) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324302) & util.DTOC4(d날짜, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324328) & util.STRZERO(i时, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324354) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324370) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324382)

        Dim xURL As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(324430) & c지역

        ' Returns True only when the sub-call reports success; otherwise it falls through to
        ' False.
        If F현재날씨XML_SUB_초단기예보_직원업로드(HostConn, c지역, xURL, c주소) Then Return True

        Return False


    End Function

    ''' <summary>
    ''' Sends both the observation and the forecast request for every region in the list, choosing
    ''' the hour with the same minute-38 rule. The sub-calls' results are not checked, so a failed
    ''' region does not stop the loop.
    ''' </summary>
    Function F현재전국주요도시날씨_직원업로드용(ByVal HostConn As System.Data.OleDb.OleDbConnection)

        Dim i时 As Integer = Now.Hour
        Dim d날짜 As Date = Now

        Dim c지역 As String = ""
        m인코딩키 = System.Web.HttpUtility.UrlEncode(m서비스키, System.Text.Encoding.GetEncoding(enOkNhWuVuCNOPbMVj.eaFkVdCf4(324444)))
        ' The previous hour and its date are worked out once before the loop, while the minute
        ' test and the current-hour address read Now again for each region.
        Dim i전시时 As Integer = Now.Hour
        Dim d전시날짜 As Date = Now
        i전시时 = Now.Hour - 1

        If i전시时 < 0 Then
            i전시时 = 23
            d전시날짜 = d날짜.AddDays(-1)
        End If

        ' Cleared so that each collect call builds the national text from scratch.
        m전국날씨 = ""

        For n As Integer = 0 To m지역목록.Count - 1
            c지역 = m지역목록.Item(n)(0)
            Dim xURL As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(324458) & c지역
            Dim xURL1 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(324472) & c지역

            Dim c주소 As String, c주소1 As String
            ' As in the single-region methods, minute 38 or later uses today's date and the
            ' current hour; an earlier minute uses the precomputed previous hour and its date.
            If Now.Minute >= 38 Then

                c주소 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(324486) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324660) & util.DTOC4(Now, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324686) & util.STRZERO(Now.Hour, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324712) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324728) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324740)

                c주소1 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(324788) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324970) & util.DTOC4(Now, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(324996) & util.STRZERO(Now.Hour, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325022) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325038) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325050)

                F현재날씨XML_SUB_초단기실황_직원업로드(HostConn, c지역, xURL, c주소)
                F현재날씨XML_SUB_초단기예보_직원업로드(HostConn, c지역, xURL1, c주소1)

            Else

                c주소 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(325098) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325272) & util.DTOC4(d전시날짜, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325298) & util.STRZERO(i전시时, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325324) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325340) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325352)

                c주소1 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(325400) & m인코딩키 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325582) & util.DTOC4(d전시날짜, True) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325608) & util.STRZERO(i전시时, 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325634) & F지역행인덱스(c지역)(0) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325650) & F지역행인덱스(c지역)(1) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(325662)

                F현재날씨XML_SUB_초단기실황_직원업로드(HostConn, c지역, xURL, c주소)
                F현재날씨XML_SUB_초단기예보_직원업로드(HostConn, c지역, xURL1, c주소1)
            End If

        Next

        Return m전국날씨
    End Function

    ''' <summary>
    ''' Grid position of a region: items 1 and 2 of the first m지역목록 entry whose code matches, or
    ''' 62 and 125 when none does (as CWeatherWeb고객용다운로드.F행인덱스).
    ''' </summary>
    Private Function F지역행인덱스(ByVal 지역코드 As String) As Integer()
        For i As Integer = 0 To m지역목록.Count - 1
            If 지역코드 = m지역목록(i)(0) Then
                Return New Integer() {m지역목록(i)(1), m지역목록(i)(2)}
            End If
        Next
        Return New Integer() {62, 125}
    End Function

    ''' <summary>
    ''' First and last day of the month that contains the given date, each as a yyyyMMdd number.
    ''' </summary>
    Private Function Y년M월_첫마지막_구하기(ByVal 기준일자 As String) As Integer()
        Dim d As Date = util.CTOD(기준일자)
        Dim 첫날 As New Date(d.Year, d.Month, 1)
        Dim 마지막날 As Date = 첫날.AddMonths(1).AddDays(-1)
        Return New Integer() {CInt(첫날.ToString("yyyyMMdd")), CInt(마지막날.ToString("yyyyMMdd"))}
    End Function
End Class
