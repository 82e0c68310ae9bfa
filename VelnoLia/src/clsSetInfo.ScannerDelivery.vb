Partial Public Class clsSetInfo

    ''' <summary>
    ''' Defaults to on, unlike the other flags in this class. Only the exact value "거부" turns it
    ''' off, so an empty or unrecognised entry reads as True.
    ''' </summary>
    Public Property 포인트_거래처별() As Boolean
        Get
            If mSetIni.ReadString("그룹", "포인트_거래처별사용") = "거부" Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Stores the words "수락" or "거부" rather than a Boolean. The getter only tests for "거부".
            mSetIni.WriteString("그룹", "포인트_거래처별사용", IIf(Value, "수락", "거부"))
        End Set
    End Property

    ''' <summary>
    ''' Opposite default to 포인트_거래처별: only the exact value "설정" reads as True. Anything else,
    ''' including an empty entry or "해제", reads as False.
    ''' </summary>
    Public Property SaveId As Boolean
        Get
            If mSetIni.ReadString("보안", "아이디저장") = "설정" Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString("보안", "아이디저장", IIf(Value, "설정", "해제"))
        End Set
    End Property

    ''' <summary>
    ''' Stored as plain text with no validation, so any string round-trips unchanged.
    ''' </summary>
    Public Property ID As String
        Get
            Dim tmp As String = mSetIni.ReadString("보안", "접속ID")
            Return tmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("보안", "접속ID", Value)
        End Set
    End Property

    ''' <summary>
    ''' Returns a port only if a serial port of that name is present on this machine when read. If
    ''' the scanner is unplugged, the getter returns "" even though the INI still holds the old
    ''' name.
    ''' </summary>
    Public Property Scanner1Port() As String
        Get
            Dim ret As String = ""
            ' Trimming lets hand-edited entries with stray spaces still match a system port name.
            ret = mSetIni.ReadString("바코드스캐너", "스캐너1포트").Trim.ToString
            If port_Check(ret) Then
                Return ret.ToLower()
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            ' Names are normalised to lower case before storing. For example, setting "COM3" while
            ' COM3 exists writes "com3". Reading back checks "COM3" and "com3" against the system
            ' list and returns "com3".
            Dim port = Value.ToLower
            If port_Check(port) Then
                mSetIni.WriteString("바코드스캐너", "스캐너1포트", port)
            Else
                ' A name that is not a present serial port clears the setting instead of keeping
                ' an unusable value.
                mSetIni.WriteString("바코드스캐너", "스캐너1포트", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Scanner1Port, under its own key.
    ''' </summary>
    Public Property Scanner2Port() As String
        Get
            Dim ret As String = ""
            ret = mSetIni.ReadString("바코드스캐너", "스캐너2포트").Trim.ToString
            If port_Check(ret) Then
                Return ret.ToLower()
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)
            Dim port = Value.ToLower
            If port_Check(port) Then
                mSetIni.WriteString("바코드스캐너", "스캐너2포트", port)
            Else
                mSetIni.WriteString("바코드스캐너", "스캐너2포트", "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' SerialPortNames matching is case-sensitive, so the upper- and lower-case forms are both
    ''' tried. A mixed-case name such as "Com3" matches only if the system lists it exactly that
    ''' way.
    ''' </summary>
    Private Function port_Check(ByVal portName As String) As Boolean
        If My.Computer.Ports.SerialPortNames.Contains(portName.ToUpper) OrElse My.Computer.Ports.SerialPortNames.Contains(portName.ToLower) Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' True only when the trimmed value equals "설정". The key has no scanner number, unlike the key
    ''' Scanner2Cut uses.
    ''' </summary>
    Public Property Scanner1Cut() As Boolean
        Get
            Return IIf(mSetIni.ReadString("바코드스캐너", "확인문자제거").Trim.ToUpper = "설정", True, False)
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString("바코드스캐너", "확인문자제거", IIf(Value, "설정", "해제"))
        End Set
    End Property

    ''' <summary>
    ''' Independent of Scanner1Cut: it reads and writes a separate key, so the two scanners can
    ''' differ.
    ''' </summary>
    Public Property Scanner2Cut() As Boolean
        Get

            Return IIf(mSetIni.ReadString("바코드스캐너", "스캐너2확인문자제거").Trim.ToUpper = "설정", True, False)
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString("바코드스캐너", "스캐너2확인문자제거", IIf(Value, "설정", "해제"))
        End Set
    End Property

    ''' <summary>
    ''' The 출력정보 properties are direct pass-throughs with no fallback, unlike the 전표인쇄 ones below.
    ''' </summary>
    Public Property ToCompanyD() As String
        Get
            Dim tmp As String = mSetIni.ReadString("출력정보", "업체명")
            Return tmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("출력정보", "업체명", Value)
        End Set
    End Property

    Public Property ToJusoD() As String
        Get
            Dim tmp As String = mSetIni.ReadString("출력정보", "주소")
            Return tmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("출력정보", "주소", Value)
        End Set
    End Property

    Public Property ToJuso2D() As String
        Get
            Dim tmp As String = mSetIni.ReadString("출력정보", "주소2")
            Return tmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("출력정보", "주소2", Value)
        End Set
    End Property

    Public Property ToTelD() As String
        Get
            Dim tmp As String = mSetIni.ReadString("출력정보", "전화번호")
            Return tmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("출력정보", "전화번호", Value)
        End Set
    End Property

    ''' <summary>
    ''' When 업체명 is empty, the getter copies Company into the INI and returns it. The first read
    ''' therefore seeds the file, and later reads return the stored copy even if Company changes.
    ''' </summary>
    Public Property companyD() As String
        Get
            ' The test is on length only, so a value of just spaces counts as set and is returned
            ' as is.
            If mSetIni.ReadString("전표인쇄", "업체명").Length > 0 Then
                Return mSetIni.ReadString("전표인쇄", "업체명")
            Else
                mSetIni.WriteString("전표인쇄", "업체명", Company)
                Return Company
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "업체명", Value)
        End Set
    End Property

    ''' <summary>
    ''' Same seeding pattern as companyD, using CompJuso when 주소 is empty.
    ''' </summary>
    Public Property JusoD() As String
        Get
            If Not mSetIni.ReadString("전표인쇄", "주소").ToString.Length > 0 Then
                mSetIni.WriteString("전표인쇄", "주소", CompJuso)
                Return CompJuso
            Else
                Return mSetIni.ReadString("전표인쇄", "주소")
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "주소", Value)
        End Set
    End Property

    ''' <summary>
    ''' Same seeding pattern, using CompTel when 전화번호 is empty.
    ''' </summary>
    Public Property telD() As String
        Get
            If Not mSetIni.ReadString("전표인쇄", "전화번호").ToString.Length > 0 Then
                mSetIni.WriteString("전표인쇄", "전화번호", CompTel)
                Return CompTel
            Else
                Return mSetIni.ReadString("전표인쇄", "전화번호")
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "전화번호", Value)
        End Set
    End Property

    ''' <summary>
    ''' The 대표/DV properties have no fallback value. An empty read writes "" back under the key and
    ''' returns "", so callers never get anything but a string.
    ''' </summary>
    Public Property DVCompany() As String
        Get
            If Not mSetIni.ReadString("전표인쇄", "대표업체명").ToString.Length > 0 Then
                mSetIni.WriteString("전표인쇄", "대표업체명", "")
                Return ""
            Else
                Return mSetIni.ReadString("전표인쇄", "대표업체명")
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "대표업체명", Value)
        End Set
    End Property

    Public Property DVTel() As String
        Get
            If Not mSetIni.ReadString("전표인쇄", "대표전화번호").ToString.Length > 0 Then
                mSetIni.WriteString("전표인쇄", "대표전화번호", "")
                Return ""
            Else
                Return mSetIni.ReadString("전표인쇄", "대표전화번호")
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "대표전화번호", Value)
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, not a number; any conversion is the caller's job.
    ''' </summary>
    Public Property DVCost() As String
        Get
            If Not mSetIni.ReadString("전표인쇄", "원가").ToString.Length > 0 Then
                mSetIni.WriteString("전표인쇄", "원가", "")
                Return ""
            Else
                Return mSetIni.ReadString("전표인쇄", "원가")
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "원가", Value)
        End Set
    End Property

    ''' <summary>
    ''' Stored under the key "전화번호2", not under a key matching the property name; edit that key to
    ''' change this value.
    ''' </summary>
    Public Property DVMemo() As String
        Get
            If Not mSetIni.ReadString("전표인쇄", "전화번호2").ToString.Length > 0 Then
                mSetIni.WriteString("전표인쇄", "전화번호2", "")
                Return ""
            Else
                Return mSetIni.ReadString("전표인쇄", "전화번호2")
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "전화번호2", Value)
        End Set
    End Property

    ''' <summary>
    ''' Read and written under the key "응대문구", with the same empty-to-"" handling as the other DV
    ''' properties.
    ''' </summary>
    Public Property DVKind() As String
        Get
            If Not mSetIni.ReadString("전표인쇄", "응대문구").ToString.Length > 0 Then
                mSetIni.WriteString("전표인쇄", "응대문구", "")
                Return ""
            Else
                Return mSetIni.ReadString("전표인쇄", "응대문구")
            End If
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString("전표인쇄", "응대문구", Value)
        End Set
    End Property

    ''' <summary>
    ''' Off by default: only an exact "설정" reads as True. The setter writes "설정" or "해제".
    ''' </summary>
    Public Property DVPrintList() As Boolean
        Get
            If mSetIni.ReadString("전표인쇄", "지역별도매인쇄") = "설정" Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString("전표인쇄", "지역별도매인쇄", IIf(Value, "설정", "해제"))
        End Set
    End Property
End Class
