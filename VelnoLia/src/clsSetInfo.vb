Option Strict Off
Option Explicit On

Partial Public Class clsSetInfo

    ''' <summary>
    ''' The INI reader and writer that every property below uses. Apart from PrtVat, VatRatio and
    ''' the UseDrawer setter, the properties keep nothing in fields, so each getter reads the file
    ''' again and sees changes made to it elsewhere.
    ''' </summary>
    Private mSetIni As clsModIni
    Private mToday As Date
    Private kft As Integer
    Private kfu As Integer
    Private kfv As Integer

    Private kfw As Integer

    Private mSetCrypto As ClsCrypto
    Private kfy As String
    Private kfz As String
    Private kga As String
    Private kgb As String
    Private kgc As String
    Private kgd As String
    Private kge As String
    Private kgf As String
    Private kgg As Boolean

    Private kgh As Single
    Private kgi As Single
    Private kgj As Single

    Private mPrtVat As Boolean

    Private kgl As Boolean
    Private kgm As String
    Private kgn As Boolean
    Private kgo As Boolean
    Private kgp As Decimal
    Private kgq As String
    Private mUseDrawer As Boolean
    Private kgs As String
    Private kgt As String
    Private kgu As String
    Private kgv As String
    Private kgw As String
    Private kgx As String
    Private kgy As String

    Private kgz As String
    Private kha As String
    Private khb As String
    Private khc As String
    Private khd As DataTable
    Private khe As String

#Region "전표관련"
    Public Property ck전표저장실시간체크() As Boolean
        Get
            ' Values are stored as the text "True" or "False" in section 전표창관련. Only the exact
            ' text "True" reads as True, so a missing key (default "False") or a value such as "1"
            ' or "yes" reads as False.
            If mSetIni.ReadString("전표창관련", "저장실시간체크", "False") = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' IIf returns an Object; with Option Strict Off it is converted implicitly to the
            ' string written to the file.
            mSetIni.WriteString("전표창관련", "저장실시간체크", IIf(value, "True", "False"))
        End Set
    End Property

    Public Property ck마이너스기호반품인식() As Boolean
        Get
            ' This test runs the other way from its neighbours: only the exact text "False" gives
            ' False. A missing key still reads False through the default, but a blank value or "1"
            ' reads as True.
            If mSetIni.ReadString("전표창관련", "마이너스기호반품인식", "False") = "False" Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표창관련", "마이너스기호반품인식", IIf(value, "True", "False"))
        End Set
    End Property
    Public Property ck최근거래내역창띄우기() As Boolean
        Get
            ' Same rule as the live-save check: only the exact text "True" turns the recent-deals
            ' window on.
            If mSetIni.ReadString("전표창관련", "최근거래내역창띄우기", "False") = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표창관련", "최근거래내역창띄우기", IIf(value, "True", "False"))
        End Set
    End Property

    '수불건에서 바코드검색시 Bigo의 내용과 일치하는것을 찾아준다..
    Public Property FindBigoCode() As Boolean
        Get
            ' Kept in section 전표창관련 like the options above, under a key name that differs from the
            ' property name. Only "True" enables the remark match.
            If mSetIni.ReadString("전표창관련", "코드검색시_Bigo일치검색", "False") = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표창관련", "코드검색시_Bigo일치검색", IIf(value, "True", "False"))
        End Set
    End Property


    '주문출고 시에 견적으로 대체
    Public Property 수주를견적으로대체() As Boolean
        Get
            If mSetIni.ReadString("전표관련", "수주를견적으로대체", "False") = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "수주를견적으로대체", IIf(value, "True", "False"))
        End Set
    End Property

    Public Property ShowDanwi() As Boolean
        Get
            If mSetIni.ReadString("전표관련", "ShowDanwi", "False") = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "ShowDanwi", IIf(value, "True", "False"))
        End Set
    End Property

    '계산서출력에서 단위 대신 박스입수를 출력한다...
    Public Property 단위대신박스입수() As Boolean
        Get
            If mSetIni.ReadString("전표관련", "계산서박스입수출력", "False") = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "계산서박스입수출력", IIf(value, "True", "False"))
        End Set
    End Property

    '터치입력창에서는 수량 0번에 품목을 터치할경우에는 1개가 입력되게 되어있다.
    Public Property EaHap() As Boolean
        Get
            ' Any stored value other than "False" counts as on, so "True", "1" or an empty value
            ' all read True. A missing key falls back to "False" and reads off.
            If mSetIni.ReadString("전표관련", "선택시1개추가", "False") <> "False" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "선택시1개추가", IIf(value, "True", "False"))
        End Set
    End Property

    '출고해도 서랍 나가게 설정..
    Public Property UseDrawer() As Boolean
        Get
            If mSetIni.ReadString("전표관련", "출고해도서랍나가게", "False") = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mUseDrawer = value
            mSetIni.WriteString("전표관련", "출고해도서랍나가게", IIf(value, "True", "False"))
        End Set
    End Property

    'Port
    Public Property PrtPort() As String
        Get
            Dim srt As String
            ' An empty result means either the key is missing or it is blank; both cases are
            ' handled by the check below.
            srt = mSetIni.ReadString("전표관련", "PrtPort", "")
            ' Falls back to "PRN". The setter writes whatever it is given, so writing "" brings
            ' back this default on the next read.
            If srt = "" Then Return "PRN"
            Return srt
        End Get
        Set(ByVal value As String)
            mSetIni.WriteString("전표관련", "PrtPort", value)
        End Set
    End Property

    '맨처음 출력시에는 계산서를 출력하지 않는다... 재출력할때만 출력한다...
    Public Property PrtKeep() As Boolean
        Get
            Dim srt As String
            srt = mSetIni.ReadString("전표관련", "PrtKeep", "")
            ' A missing or blank key reads False, and below that only the exact text "True" gives
            ' True.
            If srt = "" Then Return False
            Return IIf(srt = "True", True, False)
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "PrtKeep", IIf(value, "True", "False"))
        End Set
    End Property


    '계산서 출력 관련

    Public Property ShowKj() As Boolean
        Get
            ' This option is stored as the codes "3" (on) and "2" (off) rather than True/False.
            ' The value is trimmed, so " 3 " counts as on. The default "2" and any other value,
            ' including "True", read as off.
            Dim srt As String = mSetIni.ReadString("전표관련", "ShowKj", "2")
            If srt.Trim = "3" Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "ShowKj", IIf(value, "3", "2"))
        End Set
    End Property

    Public Property PrtGuraeTo() As Boolean
        Get
            Dim srt As String
            '전표창의 왼쪽상단, 하단에 출력된다.
            srt = mSetIni.ReadString("전표관련", "PrtGuraeTo", "True")
            ' The default is "True", so the sender/receiver block prints unless the key says
            ' otherwise. The value is trimmed before it is compared.
            If srt.Trim = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "PrtGuraeTo", IIf(value, "True", "False"))
        End Set
    End Property


    Public Property PrtGuraeFrom() As Boolean
        Get
            Dim srt As String
            '전표창의 왼쪽상단, 하단에 출력된다.
            srt = mSetIni.ReadString("전표관련", "PrtGuraeFrom", "True")
            ' Same default-on rule as PrtGuraeTo, kept under its own key.
            If srt.Trim = "True" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "PrtGuraeFrom", IIf(value, "True", "False"))
        End Set
    End Property

    Public Property Round() As Boolean
        Get
            ' The default "1" is not "False", so a missing key means rounding is on. Only the
            ' exact text "False" turns it off.
            If mSetIni.ReadString("전표관련", "ROUND", "1") <> "False" Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "ROUND", IIf(value, "True", "False"))
        End Set
    End Property

    Public Property PrtVatCalc() As Boolean
        Get
            ' The stored text is the inverse of the property. Setting True writes "False", and the
            ' getter returns True only when "False" is stored, so a round trip keeps the value. A
            ' missing key uses the default "1" and reads False.
            If mSetIni.ReadString("전표관련", "PrtVatCalc", "1") <> "False" Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' The inversion here must match the getter above; changing one without the other would
            ' flip the option on every save.
            mSetIni.WriteString("전표관련", "PrtVatCalc", IIf(value, "False", "True"))
        End Set
    End Property

    Public Property PrtVatNoCalc() As Boolean
        Get
            ' Uses the same inverted storage as PrtVatCalc, under a separate key. Set True, the
            ' file holds "False" and the option reads back True. A missing key reads False.
            If mSetIni.ReadString("전표관련", "PrtVatNoCalc", "1") <> "False" Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "PrtVatNoCalc", IIf(value, "False", "True"))
        End Set
    End Property


    Public Property PrtVat() As Boolean
        Get
            Return mPrtVat
        End Get
        Set(ByVal value As Boolean)
            mPrtVat = value
            mSetIni.WriteString("전표관련", "PrtVat", IIf(value, "True", "False"))
        End Set
    End Property

    Public Property DoVat() As Boolean
        Get
            ' Also stored inverted. The default "0" is not "False", so a missing key reads False.
            ' Setting True writes "False", which reads back as True.
            If mSetIni.ReadString("전표관련", "DoVat", "0") <> "False" Then Return False
            Return True
        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "DoVat", IIf(value, "False", "True"))
        End Set
    End Property

    Public Property VatRatio() As Decimal
        Get
            Return config.svFBUGA
        End Get
        Set(ByVal value As Decimal)
            mSetIni.WriteString("전표관련", "VatRatio", value)
        End Set
    End Property


    Public Property RunDrNet() As Boolean
        Get
            If mSetIni.ReadString("전표관련", "RunDrNet", "true") = "True" Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            mSetIni.WriteString("전표관련", "RunDrNet", IIf(value, "True", "False"))
        End Set
    End Property

#End Region


End Class
