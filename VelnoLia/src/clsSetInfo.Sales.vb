Partial Public Class clsSetInfo

    ''' <summary>
    ''' Every property except PosName calls this accessor on each get and set and keeps no copy of
    ''' its own, so it must be set before any property is used.
    ''' </summary>
    Private mIni As clsModIni
    ''' <summary>
    ''' These three fields are the fallbacks that SawonCode, DcCode and JijomCode return when their
    ''' Sawon entries are missing from the INI.
    ''' </summary>
    Private mSawonCode As Integer
    Private mDcCode As Integer
    Private mJijomCode As Integer
    ''' <summary>
    ''' Cache for PosName. An empty string or Nothing both compare equal to "" in VB, so either
    ''' counts as not loaded yet.
    ''' </summary>
    Private mPosName As String

    Public Property LeftMarginVAT() As Single
        Get
            Dim sTmp As String = IIf(mIni.ReadString("PrinterOption", "LeftMarginVAT") = "", "55", mIni.ReadString("PrinterOption", "LeftMarginVAT"))
            Return IIf(IsNumeric(sTmp), CSng(sTmp), 41)
        End Get
        Set(ByVal Value As Single)
            ' Single.ToString follows the current culture, so a comma-decimal locale stores 55.5
            ' as "55,5".
            mIni.WriteString("PrinterOption", "LeftMarginVAT", Value.ToString)
        End Set
    End Property

    Public Property CenterMarginVAT() As Single
        Get
            Dim sTmp As String = IIf(mIni.ReadString("PrinterOption", "CenterMarginVAT") = "", "0", mIni.ReadString("PrinterOption", "CenterMarginVAT"))
            Return IIf(IsNumeric(sTmp), CSng(sTmp), 0)
        End Get
        Set(ByVal Value As Single)
            mIni.WriteString("PrinterOption", "CenterMarginVAT", Value.ToString)
        End Set
    End Property

    Public Property PanmeType() As ePanmeType
        Get
            Dim sTmp As String = mIni.ReadString("SawonKind", "PanmeType")
            ' A missing SawonKind/PanmeType entry means 직영형.
            If sTmp = "" Then Return ePanmeType.직영형
            Return IIf(IsNumeric(sTmp), CType(CType(sTmp, Byte), ePanmeType), ePanmeType.직영형)
        End Get
        Set(ByVal Value As ePanmeType)
            ' The enum is narrowed to Byte before it is written, so an underlying value above 255
            ' raises OverflowException. An enum value of 1 is stored as "1".
            mIni.WriteString("SawonKind", "PanmeType", CInt(CType(Value, Byte)).ToString)

            ' The INI is written before reloading, so it already holds the new mode when
            ' GetJijomInfo or GetCompanyInfo runs. Every value other than 지점형 takes the
            ' GetCompanyInfo branch.
            If Value = ePanmeType.지점형 Then
                GetJijomInfo()
            Else
                GetCompanyInfo()
            End If
        End Set
    End Property

    Public Property DcCode() As Integer
        Get
            ' An empty entry returns the mDcCode fallback. Numeric text is converted to Integer
            ' implicitly, by CInt rules.
            Dim sTmp As String = mIni.ReadString("Sawon", "DCCode")
            If sTmp = "" Then
                Return mDcCode
            Else
                If IsNumeric(sTmp) Then
                    Return sTmp
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Sawon", "DCCode", Value.ToString)
        End Set
    End Property

    Public Property InsertItem() As Boolean
        Get
            Dim sTmp As String = mIni.ReadString("Etc", "NeedAddItem")

            ' Only the exact text "1" enables this. "0", "True" or a missing key all read as
            ' False.
            If sTmp = "1" Then
                Return True
            Else
                '디폴트값
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("Etc", "NeedAddItem", IIf(Value, "1", "0"))
        End Set
    End Property

    Public Property PosName() As String
        Get
            ' The employee is looked up by SawonCode only on the first read. The result is kept
            ' until the setter replaces it.
            If mPosName = "" Then
                Dim dbConn As New clsDbDrSawon
                If dbConn.Find(SawonCode) Then
                    mPosName = dbConn.Info("ToDrName")
                Else
                    ' This failure text is cached as well, so later reads do not retry the lookup
                    ' until PosName is set back to "".
                    mPosName = "SYSTEM 오류"
                End If
            End If
            Return mPosName
        End Get
        Set(ByVal Value As String)
            mPosName = Value.ToString
        End Set
    End Property

    Public Property SawonCode() As Integer
        Get
            Dim sTmp As String = mIni.ReadString("Sawon", "SawonCode")
            If sTmp = "" Then
                Return mSawonCode
            Else
                If IsNumeric(sTmp) Then
                    Return sTmp
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Sawon", "SawonCode", Value.ToString)
        End Set
    End Property

    Public Property SawonTitleName() As String
        Get
            ' The title comes from config.SaName("-1"), not from the Sawon/SawonName key that the
            ' setter writes. The literal 사원 is used when that lookup is empty.
            Dim sTmp As String = config.SaName("-1")

            If sTmp <> "" Then
                Return sTmp
            End If
            Return "사원"
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("Sawon", "SawonName", Value)
        End Set
    End Property

    Public Property ShortCut_Type1() As Boolean
        Get
            If mIni.ReadString("ShortCut", "Type") <> "Type2" Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("ShortCut", "Type", IIf(Value, "Type1", "Type2"))
        End Set
    End Property

    Public Property SomaeCode() As Integer
        Get
            Dim sTmp As String = mIni.ReadString("Sawon", "SomaeCode")
            ' Unlike SawonCode, DcCode and JijomCode, a missing SomaeCode returns 0 with no field
            ' fallback.
            If sTmp = "" Then
                Return 0
            Else
                If IsNumeric(sTmp) Then
                    Return sTmp
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Sawon", "SomaeCode", Value.ToString)
        End Set
    End Property

    Public Property JijomCode() As Integer
        Get
            Dim sTmp As String = mIni.ReadString("Sawon", "JijomCode")
            If sTmp = "" Then
                Return mJijomCode
            Else
                If IsNumeric(sTmp) Then
                    Return sTmp
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Sawon", "JijomCode", Value.ToString)
        End Set
    End Property

    Public Property EnableKeySound() As Boolean
        Get
            ' Any stored value other than "0", including a missing key, turns key sound on, so the
            ' setting defaults to enabled.
            Return IIf(mIni.ReadString("Etc", "KeySound") <> "0", True, False)
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("Etc", "KeySound", IIf(Value, "1", "0"))
        End Set
    End Property

    Public Property HowDanga() As eHowDanga
        Get
            ' A missing Option/DangaType entry means 소비가.
            Dim sTmp As String = mIni.ReadString("Option", "DangaType")
            If sTmp = "" Then
                Return eHowDanga.소비가
            Else
                Return IIf(IsNumeric(sTmp), CType(CType(sTmp, Byte), eHowDanga), eHowDanga.소비가)
            End If
        End Get
        Set(ByVal Value As eHowDanga)
            mIni.WriteString("Option", "DangaType", CInt(CType(Value, Byte)).ToString)
        End Set
    End Property

    Public Property HowDanga_Sub() As eGuraeDangaLevel
        Get
            ' DangaTypeMore holds an eGuraeDangaLevel that is stored apart from DangaType. It also
            ' defaults to 소비가.
            Dim sTmp As String = mIni.ReadString("Option", "DangaTypeMore")
            If sTmp = "" Then
                Return eGuraeDangaLevel.소비가
            Else
                Return IIf(IsNumeric(sTmp), CType(CType(sTmp, Byte), eGuraeDangaLevel), eGuraeDangaLevel.소비가)
            End If
        End Get
        Set(ByVal Value As eGuraeDangaLevel)
            mIni.WriteString("Option", "DangaTypeMore", CInt(CType(Value, Byte)).ToString)
        End Set
    End Property

    Public Property HowDangaDC() As Integer
        Get
            Dim sTmp As String = mIni.ReadString("Option", "DangaTypeDC")
            If sTmp = "" Then
                Return 0
            Else
                ' Int rounds down toward negative infinity, so "2.7" gives 2 and "-2.5" gives -3.
                Return IIf(IsNumeric(sTmp), Int(sTmp), 0)
            End If
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Option", "DangaTypeDC", Value.ToString)
        End Set
    End Property

    Public Property NowFindItem() As eHowSearchItem
        Get
            ' NowFindItem and HowFindItem read and write the same AutoItem/SearchItem key, so
            ' setting either one changes both. They differ only in the default for a missing key:
            ' FindCode2 here and FindCode in HowFindItem.
            Dim sTmp As String = mIni.ReadString("AutoItem", "SearchItem")
            If sTmp = "" Then
                Return eHowSearchItem.FindCode2
            Else
                If IsNumeric(sTmp) Then
                    ' The text is converted to Integer and then to Byte. "3" becomes 3 and then
                    ' enum value 3, while "300" overflows at the Byte step.
                    Return CType(CType(CType(sTmp, Integer), Byte), eHowSearchItem)
                End If
            End If
        End Get
        Set(ByVal Value As eHowSearchItem)
            mIni.WriteString("AutoItem", "SearchItem", CInt(CType(Value, Byte)).ToString)
        End Set
    End Property

    Public Property HowFindItem() As eHowSearchItem
        Get
            Dim sTmp As String = mIni.ReadString("AutoItem", "SearchItem")
            If sTmp = "" Then
                Return eHowSearchItem.FindCode
            Else
                If IsNumeric(sTmp) Then
                    Return CType(sTmp, Byte)
                End If
            End If
        End Get
        Set(ByVal Value As eHowSearchItem)
            mIni.WriteString("AutoItem", "SearchItem", CInt(CType(Value, Byte)).ToString)
        End Set
    End Property

    Public Property NowFindGurae() As eHowSearchGurae
        Get
            ' NowFindGurae and HowFindGurae share AutoGurae/SearchItem in the same way. A missing
            ' key gives FindCompanyName here and FindCode there.
            Dim sTmp As String = mIni.ReadString("AutoGurae", "SearchItem")
            If sTmp = "" Then
                Return eHowSearchGurae.FindCompanyName
            Else
                If IsNumeric(sTmp) Then
                    Return CType(CType(sTmp, Byte), eHowSearchGurae)
                End If
            End If
        End Get
        Set(ByVal Value As eHowSearchGurae)
            mIni.WriteString("AutoGurae", "SearchItem", CInt(CType(Value, Byte)).ToString)
        End Set
    End Property

    Public Property HowFindGurae() As eHowSearchGurae
        Get
            Dim sTmp As String = mIni.ReadString("AutoGurae", "SearchItem")
            If sTmp = "" Then
                Return eHowSearchGurae.FindCode
            Else
                If IsNumeric(sTmp) Then
                    Return CType(sTmp, Byte)
                End If
            End If
        End Get
        Set(ByVal Value As eHowSearchGurae)
            mIni.WriteString("AutoGurae", "SearchItem", CInt(CType(Value, Byte)).ToString)
        End Set
    End Property

    Public Property AutoNum() As Integer
        Get
            ' A missing entry means 3. Numeric text goes through CInt, which uses banker's
            ' rounding, so "2.5" gives 2 and "3.5" gives 4.
            Dim sTmp As String = mIni.ReadString("Gurae", "AutoNumber_Suryang")
            If sTmp = "" Then
                Return 3
            Else
                If IsNumeric(sTmp) Then
                    Return sTmp
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Gurae", "AutoNumber_Suryang", Value.ToString)
        End Set
    End Property

    Public Property 매출할인버림자릿수() As Integer
        Get
            ' A missing Gurae/DcCutType entry gives 0. The value is stored as plain integer text,
            ' so 2 is written as "2".
            Dim sTmp As String = mIni.ReadString("Gurae", "DcCutType")
            If sTmp = "" Then
                Return 0
            Else
                If IsNumeric(sTmp) Then
                    Return sTmp
                End If
            End If
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Gurae", "DcCutType", Value.ToString)
        End Set
    End Property

End Class
