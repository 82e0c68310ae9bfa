Imports VelnoLia.config

Partial Module util

  <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="FlashWindow")>
  Public Function FlashWindow(ByVal hwnd As Integer, ByVal bInvert As Integer) As Integer
  End Function

  Private Declare Function apdo Lib "Sensapi" Alias "IsNetworkAlive" (ByRef p0 As Integer) As Integer

  Public Declare Auto Function GetVolumeInformation Lib "kernel32.dll" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, ByRef lpVolumeSerialNumber As Long, ByRef lpMaximumComponentLength As Long, ByRef lpFileSystemFlags As Long, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long

  Public Function FlashForm(ByVal hwnd As Integer) As Integer
    Call FlashWindow(hwnd, 12)
  End Function

  ''' <summary>
  ''' Checks only the last space-separated token of nStr: it fails if that token has two or more
  ''' dashes or any character outside ASCII letters, digits, underscore and dash. For example, "번호
  ''' 123-45" checks "123-45": it has one dash, so UBound is 1, and the result is True. A token of
  ''' "12-3-4" gives UBound 2 and returns False, and an empty token matches the * pattern and
  ''' returns True.
  ''' </summary>
  Public Function is영숫자밑줄대시only(ByVal nStr As String) As Boolean
    Dim saupNo As String
    Dim p() As String = Split(nStr, " ")
    Dim result2 As Integer = UBound(p)
    saupNo = p(result2)
    Dim reg As New System.Text.RegularExpressions.Regex("^[a-zA-Z0-9_-]*$")

    If UBound(Split(saupNo, "-")) > 1 Then Return False
    If reg.IsMatch(saupNo) = False Then
      Return False
    End If
    Return True
  End Function

  Public Sub Notify풍선알림Tip(ByVal NotifyIcon1 As System.Windows.Forms.NotifyIcon, 타이틀 As String, 메시지 As String)
    NotifyIcon1.BalloonTipTitle = 타이틀
    ' The balloon text is limited to 64 through drLEFT before the next ShowBalloonTip uses it.
    NotifyIcon1.BalloonTipText = drLEFT(메시지, 64)
  End Sub
  Public Sub Notify풍선알림OFF(ByVal NotifyIcon1 As System.Windows.Forms.NotifyIcon)
    NotifyIcon1.Visible = False
  End Sub
  ''' <summary>
  ''' Shows a tray balloon and records 작업명 on n메인폼.NotifyIcon작업. With 강제알림 False, the call is
  ''' skipped while the icon is already visible, so an active notice is not replaced.
  ''' </summary>
  Public Sub Notify풍선알림(ByVal NotifyIcon1 As System.Windows.Forms.NotifyIcon, 작업명 As String, 제목 As String, 내용 As String, Optional 시간 As Integer = 10000, Optional 강제알림 As Boolean = True, Optional n아이콘 As System.Windows.Forms.ToolTipIcon = ToolTipIcon.Info)
    If Not (강제알림) AndAlso NotifyIcon1.Visible Then Exit Sub
    n메인폼.NotifyIcon작업 = 작업명
    ' The tooltip is cut to 32 because NotifyIcon.Text rejects long strings.
    NotifyIcon1.Text = drLEFT(제목 + ":" + 내용, 32)
    NotifyIcon1.Visible = True
    NotifyIcon1.ShowBalloonTip(시간, 제목, 내용, n아이콘)
  End Sub

  '''' 첨부 이미지파일들을 PDF파일로 만든다.
  Public Function PDF만들기(ByVal p메일제목 As String, ByVal is이메일 As Boolean, ByVal a첨부파일() As String, Optional ByVal PDF파일명지정 As String = "") As Boolean
    ' Each non-empty path in a첨부파일 becomes one page, and the file is written only if at least one
    ' page was added. An empty or all-blank array returns False and saves nothing.
    Dim document As PdfSharp.Pdf.PdfDocument
    Dim gfx As PdfSharp.Drawing.XGraphics
    Dim is첨부파일있음 As Boolean = False
    Dim page As PdfSharp.Pdf.PdfPage
    document = New PdfSharp.Pdf.PdfDocument()
    document = New PdfSharp.Pdf.PdfDocument()
    document.Info.Title = p메일제목
    For Each item As String In a첨부파일
      If item <> "" Then
        is첨부파일있음 = True
        page = document.AddPage()
        gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
        Dim image1 As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromFile(item)
        ' Landscape images are turned 90 degrees about the point (300,300) before drawing. Both
        ' branches draw with the same size, width PixelWidth*0.695 and height PointHeight*0.94.
        If image1.Width > image1.Height Then
          gfx.RotateAtTransform(90, New PdfSharp.Drawing.XPoint(300, 300))
          gfx.DrawImage(image1, 2, 0, image1.PixelWidth * 0.695, image1.PointHeight * 0.94) '90도회전
        Else
          gfx.DrawImage(image1, 2, 0, image1.PixelWidth * 0.695, image1.PointHeight * 0.94)
        End If
        ' Each image is disposed right after drawing, so its file is released before the next
        ' page.
        image1.Dispose()
      End If
    Next

    If is첨부파일있음 Then
      Dim di As New System.IO.DirectoryInfo(System.Windows.Forms.Application.StartupPath + "\mail")
      ' The mail folder under the startup path is created before Save so that the default and
      ' named outputs have a target.
      If Not di.Exists Then di.Create() '초기화 먼저
      ' The output path has priority: the e-mail flag first, then a caller-given name (with .pdf
      ' appended), then the default attachment name.
      If is이메일 Then
        document.Save(XDIR & "\mail\mail_주민번호유심.pdf")
      ElseIf PDF파일명지정.Length > 0 Then
        document.Save(System.Windows.Forms.Application.StartupPath + "\mail" & "\" & PDF파일명지정 & ".pdf")
      Else
        document.Save(System.Windows.Forms.Application.StartupPath + "\mail\pdf_첨부.pdf")
      End If
      ' Only the last page and graphics object are still referenced here. Cleanup runs only in the
      ' branch where pages exist, because page and gfx stay unassigned otherwise.
      page.Close()
      gfx.Dispose()
      document.Close()
      document.Dispose()
    End If
    Return is첨부파일있음
  End Function

  ''' <summary>
  ''' Although the function is declared As String, its Boolean returns become the text True or
  ''' False. A False return means the lookup was skipped, either for lack of a connection or
  ''' setting, or for a missing number. The readable status is returned through x결과.
  ''' </summary>
  Public Function 휴폐업사업자번호조회(ByVal saupNum As String, ByRef x결과 As String, ByVal is메시지 As Boolean) As String
    ' The lookup is refused when is호스트OK is False, when IsNetworkConnected() is False, or when the
    ' 홈텍스휴폐업사업자조회 setting equals 1.
    If Not is호스트OK OrElse Not IsNetworkConnected() OrElse cfg숫자("홈텍스휴폐업사업자조회", "", "") = 1 Then
      x결과 = "조회서버미연결"
      Return False
    End If
    ' Dashes and underscores are removed so that a formatted number such as 123-45-67890 is sent
    ' as 1234567890.
    saupNum = STRT(saupNum, "-", "")
    saupNum = STRT(saupNum, "_", "")
    Dim str국세청납세자 As String
    If saupNum.Length > 0 Then
      Dim x휴폐업 As String() = saup휴폐업Check(saupNum)
      ' Element 0 is the taxpayer kind text and element 1 is the status text, both taken from
      ' saup휴폐업Check.
      x결과 = x휴폐업(0)
      str국세청납세자 = x휴폐업(1)
    Else
      If is메시지 Then MsgBox("사업자(개인)번호 누락", MsgBoxStyle.Critical, "오류")
      Return False
    End If

    ' An empty status means the page could not be parsed. The exact status text 국세청납세자정보 존재 is
    ' reported as 계속사업자, and any other status keeps the kind text. Every path then reaches the
    ' label.
    If str국세청납세자.Length = 0 Then x결과 = "국세청납세자정보 미조회" : GoTo EXIT_Nasaup_check
    If str국세청납세자 = "국세청납세자정보 존재" Then x결과 = "계속사업자" : GoTo EXIT_Nasaup_check
EXIT_Nasaup_check:
    ' The long certificate suffix is removed from every result before it is shown or returned.
    x결과 = x결과.Replace("/납세자완료(사업자등록증인터넷발급)", "")
    If is메시지 Then MsgBox(x결과, vbInformation, saupNum)
    Return True
  End Function
  ''' <summary>
  ''' Posts a fixed form with the number to the lookup page and returns {kind, status}. Any failure,
  ''' including network errors or missing markers, leaves both elements as empty strings instead of
  ''' throwing.
  ''' </summary>
  Public Function saup휴폐업Check(ByVal saupNum As String) As String()
    Dim PRINT납세자 As String = "", PRINT상태 As String = ""
    Try

      Dim PostString As String = "b_no=" + saupNum + "&s_gb=%b0%c4%bb%ea%c0%da&own=" + "" +
                                      "&gugse_nm=%b1%b9%bc%bc%be%cb%b8%b2%c0%cf%c4%ecTEST&email=test%40test.com" +
                                      "&c_gubunyn1=1&recptDt=20010720&num_gb=2&submit=%c1%b6%c8%b8"
      Dim req As System.Net.WebRequest = System.Net.WebRequest.Create("https://www.bizno.net/article/")
      req.Method = "POST"
      ' The form values are already percent-escaped ASCII, so the UTF-8 bytes match the declared
      ' euc-kr body.
      Dim postBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(PostString)

      req.ContentType = "application/x-www-form-urlencoded; charset=euc-kr"
      req.ContentLength = postBytes.Length
      Dim stOut As System.IO.Stream = req.GetRequestStream()
      stOut.Write(postBytes, 0, postBytes.Length)
      stOut.Close()
      Dim resp As System.Net.HttpWebResponse = req.GetResponse()
      Dim stIn As System.IO.Stream = resp.GetResponseStream()
      ' The response is decoded as UTF-8 unless a byte order mark indicates a different encoding.
      Dim objSR As New System.IO.StreamReader(stIn, System.Text.Encoding.UTF8, True)
      Dim sResult As String = objSR.ReadToEnd()
      objSR.Close()
      stIn.Close()
      resp.Close()

      Dim n납세자 As Long = InStr(sResult, "납세자 구분")
      Dim n납세자끝 As Long = InStr(sResult, "납세자 상태")
      Dim n상태 As Long = InStr(sResult, "<font color='red'>")
      Dim n상태끝 As Long = InStr(sResult, ")</font>")
      ' InStr positions are 1-based while Substring is 0-based. With "납세자 구분" at 100 and "납세자 상태"
      ' at 130, the kind is taken from index 108 for 21 characters, which ends just before the
      ' second marker. A missing marker makes InStr return 0, which gives a negative length that
      ' throws and is caught.
      PRINT납세자 = sResult.Substring(n납세자 + 8, n납세자끝 - n납세자 - 9).Trim
      PRINT상태 = sResult.Substring(n상태 + 17, n상태끝 - n상태 - 18).Trim
    Catch ex As Exception
    End Try
    ' A two-element array (indices 0 and 1) is always returned, with empty strings for the parts
    ' that were not found.
    Dim PRINT휴폐업(1) As String
    PRINT휴폐업(0) = "" : PRINT휴폐업(1) = ""
    If PRINT납세자.Length > 0 Then PRINT휴폐업(0) = PRINT납세자
    If PRINT상태.Length > 0 Then PRINT휴폐업(1) = PRINT상태
    Return PRINT휴폐업
  End Function

  '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
  '   caption: Unit 단위변환(Pixel,inch,mm) for printer
  ' 아래의 단위는 프린터로 출력 또는 라벨양식을 만들때 계산방식 구현을 쉽게 하기 위한도우미 
  ' -  value= pixel  : 1/100인치 단위로 계산한다.

  Function mm2Value(ByVal mm As Single) As Single
    ' Print values are in hundredths of an inch, so 25.4 mm gives 100 and 100 gives back 25.4 mm
    ' in value2mm.
    Return mm / 25.4 * 100
  End Function
  Function inch2value(ByVal inch As Single) As Single
    Return (inch * 100)
  End Function
  Function value2mm(ByVal value As Single) As Single
    Return value / 100 * 25.4
  End Function
  Function value2inch(ByVal value As Single) As Single
    Return value / 100
  End Function

  '** caption: 사각틀내 중앙텍스트 출력 function..
  Public Sub centerText(ByVal g As Graphics, ByVal t As String, ByVal f As Font, ByVal b As Brush, ByVal rect As RectangleF)
    Dim fmt As New StringFormat
    fmt.Alignment = StringAlignment.Center
    fmt.LineAlignment = StringAlignment.Center
    g.DrawString(t, f, b, rect, fmt)
  End Sub
  Public Sub centerText(ByVal g As Graphics, ByVal t As String, ByVal f As Font, ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal Width As Single, ByVal Height As Single)
    ' The coordinate overloads only build the RectangleF and delegate, so alignment stays in one
    ' place.
    Dim rect As New RectangleF(x, y, Width, Height)
    centerText(g, t, f, b, rect)
  End Sub

  '** caption: 사각틀내 오른쪽정렬 출력..
  Public Sub RightText(ByVal g As Graphics, ByVal t As String, ByVal f As Font, ByVal b As Brush, ByVal rect As RectangleF)
    Dim fmt As New StringFormat
    fmt.Alignment = StringAlignment.Far
    fmt.LineAlignment = StringAlignment.Center
    g.DrawString(t, f, b, rect, fmt)
  End Sub
  Public Sub RightText(ByVal g As Graphics, ByVal t As String, ByVal f As Font, ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal Width As Single, ByVal Height As Single)
    Dim rect As New RectangleF(x, y, Width, Height)
    RightText(g, t, f, b, rect)
  End Sub

  '** caption: 좌표안에 왼쪽정렬 함수.. 
  Public Sub LeftText(ByVal g As Graphics, ByVal t As String, ByVal f As Font, ByVal b As Brush, ByVal rect As RectangleF)
    Dim fmt As New StringFormat
    fmt.Alignment = StringAlignment.Near
    fmt.LineAlignment = StringAlignment.Center
    g.DrawString(t, f, b, rect, fmt)
  End Sub

  Public Sub LeftText(ByVal g As Graphics, ByVal t As String, ByVal f As Font, ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal Width As Single, ByVal Height As Single)
    Dim rect As New RectangleF(x, y, Width, Height)
    LeftText(g, t, f, b, rect)
  End Sub

  ''' <summary>
  ''' Pads or truncates str to exactly Width bytes in code page ks_c_5601-1987, where Hangul takes
  ''' two bytes. For example, "ab" at width 5 becomes "ab   ", and "가나" (4 bytes) at width 3 is cut
  ''' by StrMidB to 3 bytes.
  ''' </summary>
  Public Function GetLeftStr(ByVal str As String, ByVal Width As Integer) As String '20100321
    Dim orgLen As Integer = StrLengthB(str)
    If orgLen > Width Then
      Return StrMidB(str, 0, Width)
    Else
      Return str & Space(Width - orgLen)
    End If
  End Function
  'str의 바이트수로 자른다.
  'str   : 문자열
  'Start : 시작 위치
  'Length: 자를 바이트수, 생략하면 끝까지
  Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
    Try
      ' Start is a 0-based byte offset. Omitting length gives the total byte count - Start,
      ' and the next check limits any length larger than the byte array to the total byte count.
      ' For "가나" with Start 0 that is 4, so the whole string is returned.
      length = IIf(length = 0, StrLengthB(str) - Start, length)
      Dim binStr As Byte() = System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetBytes(str)
      If binStr.Length < length Then length = StrLengthB(str)
      Dim s As String = ""
      s = System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetString(binStr, Start, length)
      ' A cut through a two-byte character decodes to text that is not in str. In that case the
      ' broken last character is replaced with one space, which keeps the byte width: "가나" cut to
      ' 3 bytes yields "가 ".
      If str.Contains(s) = False Then
        s = s.Substring(0, s.Length - 1) & Space(1)
      End If
      Return s
    Catch ex As Exception
      Return ""
    End Try
  End Function
  'str의 바이트수를 센다.
  'str   : 문자열
  Public Function StrLengthB(ByVal str As String) As Integer
    Try
      ' Returns the byte count in code page ks_c_5601-1987 and falls back to 0 on failure.
      Return System.Text.Encoding.GetEncoding("ks_c_5601-1987").GetByteCount(str)
    Catch ex As Exception
      Return 0
    End Try
  End Function

  Private rnd난수 As New Random()

  Public Function Random난수(n As Integer) As Integer
    Dim rnd As Random = rnd난수
    ' Next(1, n) returns a value from 1 to n-1, and n below 1 throws.
    Return rnd.Next(1, n)
  End Function

  ''' <summary>
  ''' Values 0–99 are written with STRZERO(num, 2). From 100 up, the hundreds digit is followed by
  ''' the tens digit, so 120 becomes "1" plus STRZERO(2, 1). Negative values give two spaces.
  ''' </summary>
  Public Function Encode용지(ByVal num As Integer) As String
		Select Case num
		Case Is >= 300 : Return "3" + STRZERO((num - 300) / 10, 1)
		Case Is >= 200 : Return "2" + STRZERO((num - 200) / 10, 1)
		Case Is >= 100 : Return "1" + STRZERO((num - 100) / 10, 1)
		Case Is >= 0 : Return STRZERO(num, 2)
		End Select
		Return "  "
  End Function

  Public Function Decode용지(ByVal str As String) As Integer
		' Reverses Encode용지: "12" gives 100 + 2*10 = 120. Codes not starting with 1, 2 or 3 are
		' read as a plain two-character number.
		Select Case drLEFT(str, 1)
		Case "1"
			Return 100 + drVAL(SUBS(str, 2, 1), true) * 10
		Case "2"
			Return 200 + drVAL(SUBS(str, 2, 1), true) * 10
		Case "3"
			Return 300 + drVAL(SUBS(str, 2, 1), true) * 10
    End Select
    Return drVAL(drLEFT(str, 2), True)
  End Function

  Public Sub releaseObject(ByVal obj As Object)
    ' A non-COM argument makes ReleaseComObject throw, and that is caught. GC.Collect runs in
    ' Finally on both paths.
    Try
      System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
      obj = Nothing
    Catch ex As Exception
      obj = Nothing
    Finally
      GC.Collect()
    End Try
  End Sub

  Public Sub MeasureStringMin(ByVal e As System.Windows.Forms.PaintEventArgs)
    Dim s As String = "Mold Medicine"
    Dim f As New Font("Microsoft Sans Serif", 16)
    Dim ssMin As New SizeF

    ' Draws the sample text at the origin with a red box of its measured size, which shows the
    ' padding that MeasureString includes.
    ssMin = e.Graphics.MeasureString(s, f)
    Using p As New Pen(Color.Red, 1)
      e.Graphics.DrawRectangle(p, 0, 0, ssMin.Width,
                                     ssMin.Height)
    End Using
    e.Graphics.DrawString(s, f, Brushes.Black, New PointF(0, 0))
    f.Dispose()
  End Sub

  ' 주어진 문자열을 넣었을 때 영역에 꽉 차게 표시할 수 있는 font size를 반환한다.
  Public Function AutoSizeFont(ByVal g As Graphics, _
  ByVal longString As String, ByVal Room As Size, _
  ByVal PreferedFont As Font) As Font
    ' Scales PreferedFont by the smaller of the height and width ratios so the text fits both
    ' dimensions. For example, a 200x50 room and 100x40 measured text give ratios 1.25 and 2, so
    ' 10pt becomes 12.5pt. The caller owns the new Font.
    If longString = "" Then Return PreferedFont
  Dim realSize As SizeF = g.MeasureString(longString, PreferedFont)
  Dim heightScale As Single = Room.Height / realSize.Height
  Dim widthScale As Single = Room.Width / realSize.Width

  Dim scale As Single
  If heightScale < widthScale Then
    scale = heightScale
  Else
    scale = widthScale
  End If
  Dim fontSize As Single = PreferedFont.Size * scale
  Return New Font(PreferedFont.FontFamily, fontSize)
  End Function

  Private Function URL스킴제거(URL As String) As String
    If drAT("://", URL, False) > 0 Then Return drSPLIT(URL, "://", 2, 1000)(1)
    Return URL
  End Function

  Public Function URL2IP(URL As String) As String
    Dim str도메인 As String = drSPLIT(URL스킴제거(URL), ":", 2, 1000)(0)
    Dim str내부포트 As String = drSPLIT(URL스킴제거(URL), ":", 2, 1000)(1)
    ' When drAT finds a dot, the whole URL is passed to IPv4변환. Otherwise the host is resolved
    ' here, and its first address is resolved again to the first IPv4 form.
    If drAT(".", URL, False) > 0 Then
      Return IPv4변환(URL)
    End If
    Try
      Dim he As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(str도메인)
      If str내부포트.Trim.Length > 0 Then Return IPv4변환URL(he.AddressList(0).ToString) & ":" & str내부포트
      Return IPv4변환URL(he.AddressList(0).ToString)
    Catch ex As Exception
      ' On any DNS failure the input is returned unchanged, so the caller still has a usable
      ' address string.
      Return URL

    End Try
  End Function

  Public Function IPv4변환URL(URL As String) As String
    Dim siteEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(URL)
    Dim ipv4address As String = ""
    For Each siteAddress As System.Net.IPAddress In siteEntry.AddressList
      ' The first address whose text contains a dot (IPv4 dotted form) is taken, and an empty
      ' string is returned when none exists. Lookup exceptions are not caught here.
      If InStr(siteAddress.ToString, ".") <> 0 Then
        ipv4address = siteAddress.ToString
        Exit For
      End If
    Next
    Return ipv4address.ToString()
  End Function


  Public Function IPv4변환(URL로컬 As String) As String
    Dim str도메인 As String = drSPLIT(URL스킴제거(URL로컬), ":", 2, 1000)(0)
    Dim str내부포트 As String = drSPLIT(URL스킴제거(URL로컬), ":", 2, 1000)(1)

    Dim siteEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(str도메인)
    Dim ipv4address As String = ""
    For Each siteAddress As System.Net.IPAddress In siteEntry.AddressList
      If InStr(siteAddress.ToString, ".") <> 0 Then
        ipv4address = siteAddress.ToString
        Exit For
      End If
    Next
    ' The colon is always appended, so an input without a port gives an address ending in ":".
    Return ipv4address.ToString() & ":" & str내부포트
  End Function

  Public Function URL_PingTest(URL As String) As Boolean
    ' Drops a scheme prefix, or a leading "//" and anything after the next slash, before splitting
    ' off any port.
    If drAT("://", URL, False) > 0 Then
      URL = drSPLIT(URL, "://", 2, 1000)(1)
    Else
      If drLEFT(URL, 2) = "//" Then
        URL = drSPLIT(SUBS(URL, 3, 10000000), "/", 2, 1000)(0)
      End If
    End If

    Try
      Dim str도메인 As String = drSPLIT(URL, ":", 2, 1000)(0)
      Dim str포트 As String = drSPLIT(URL, ":", 2, 1000)(1)
      ' Both branches return True, so a ping that gets no reply within 1000 ms still yields True.
      ' Only an exception, such as a host that cannot be resolved, gives False.
      If My.Computer.Network.Ping(str도메인, 1000) Then
        Return True
      Else
        Return True
      End If
    Catch ex As Exception
      Return False
    End Try
  End Function

End Module
