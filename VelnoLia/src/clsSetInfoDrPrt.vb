Public Class clsSetInfoDrPrt
    ''' <summary>
    ''' INI accessor behind every persisted property. ReadString and WriteString always take the
    ''' section first and the key second. Flags are stored as "++" for true and "--" for false.
    ''' </summary>
    Private mIni As clsModIni
    ''' <summary>
    ''' Cipher object used only by encode and DecodeStr, for the database values kept in the Xdb
    ''' section.
    ''' </summary>
    Private mCrypt As ClsCrypto
    '-----------------------------------------------------
    Private mXdb As String   'XDB 종류
    Private mXdbDir As String   'DB가 있는 디렉토리
    Private mXdbSource As String   'DB Srouce
    Private mXdbId As String   'DB ID
    Private mXdbPass As String   'DB PASSWORD
    Private mXdbDataBas As String   'DB 이름
    Private mzi As String   'PCS_ID
    Private mzj As String   'PCS_KEY
    ''' <summary>
    ''' Exposed read-only through FirstRun.
    ''' </summary>
    Private mFirstRun As Boolean  '첫번째 시작인가?
#Region "변수"
    Dim mzl As Single   '여백
    Dim mzm As Single   '용지시작위치
    Dim mzn As Single   '여백
    Dim mPrtToPrint As Boolean  '목록에서 인쇄
    Dim mPrtFromPrint As Boolean  '수정에서 인쇄
    ''' <summary>
    ''' Backing value for PrtVat. The getter returns this field and does not re-read the INI.
    ''' </summary>
    Dim mPrtVat As Boolean
    Dim mzr As Decimal  'vat율_수정화면 최초시
    ''' <summary>
    ''' Backing value for PrtPort. It keeps the caller's casing, while the INI copy is lowercased.
    ''' </summary>
    Dim mPrtPort As String   '사용중인포트
    Dim mUseDrawer As Boolean
    ''' <summary>
    ''' Backing value for DoVat. As with PrtVat, the getter returns this field and the setter
    ''' updates both the field and the INI.
    ''' </summary>
    Dim mDoVat As Boolean  '부가세 계산
    '----------------------
    Dim mCompName As String   '상호
    Dim mCompTel As String   '대표전화
    Dim mCompFax As String   'FAX
    Dim mCompUp As String   '업태
    Dim mCompJong As String   '종목 
    Dim mCompJuso As String   '주소
    Dim mCompMan As String   '담당자
    Dim mCompNo As String   '사업자번호
    Dim mCompBankNo As String   '은행계좌
    Dim mCompNotice As String   '공지사항
#End Region
#Region "영수증프린타"
    ''' <summary>
    ''' The key is stored uppercased. An empty or missing entry falls back to "ALT_P" without
    ''' writing that default to the INI.
    ''' </summary>
    Public Property ShortCutKey() As String
        Get
            Dim temp As String = mIni.ReadString("PRTVIEWCapture", "ShortCutKey")
            If temp = "" Then Return "ALT_P"
            Return temp
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("PRTVIEWCapture", "ShortCutKey", Value.ToUpper)
        End Set
    End Property
    ''' <summary>
    ''' Any stored value other than exactly "--" counts as selected, so a missing key reads as True.
    ''' IIf returns Object, which is passed to WriteString as the flag text.
    ''' </summary>
    Public Property IsSelectedMiniPrt() As Boolean
        Get
            If mIni.ReadString("PRTEx", "MiniPrt") = "--" Then Return False
            Return True
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PRTEx", "MiniPrt", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' Reads True only when the stored value is exactly "++"; a missing key or "--" reads as False.
    ''' The setter also caches the value in mUseDrawer.
    ''' </summary>
    Public Property UseDrawer() As Boolean
        Get
            If mIni.ReadString("PRTEx", "Change") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mUseDrawer = Value
            mIni.WriteString("PRTEx", "Change", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the cached mPrtPort rather than the INI entry. Setting "COM1" caches "COM1"
    ''' but stores "com1".
    ''' </summary>
    Public Property PrtPort() As String
        Get
            Return mPrtPort
        End Get
        Set(ByVal Value As String)
            mPrtPort = Value
            mIni.WriteString("PRTEx", "PrintPort", Value.ToLower)
        End Set
    End Property
    ''' <summary>
    ''' True only when the stored value is exactly "++"; a missing key reads as False.
    ''' </summary>
    Public Property PrtKeep() As Boolean
        Get
            If mIni.ReadString("PRTEx", "Keep") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                mIni.WriteString("PRTEx", "Keep", "++")
            Else
                mIni.WriteString("PRTEx", "Keep", "--")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The stored value is trimmed and must equal "++". A missing key, "--" or any other text reads
    ''' as False. PrtGuraeTo and PrtGuraeFrom follow the same rule.
    ''' </summary>
    Public Property ShowKj() As Boolean
        Get
            Dim ikj As String = mIni.ReadString("PRTEx", "ShowKj")
            If ikj.Trim = "++" Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PRTEx", "ShowKj", IIf(Value, "++", "--"))
        End Set
    End Property
    Public Property PrtGuraeTo() As Boolean
        Get
            Dim ikj As String = mIni.ReadString("PRTEx", "PrtGuraeTo")
            If ikj.Trim = "++" Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PRTEx", "PrtGuraeTo", IIf(Value, "++", "--"))
        End Set
    End Property
    Public Property PrtGuraeFrom() As Boolean
        Get
            Dim ikj As String = mIni.ReadString("PRTEx", "PrtGuraeFrom")
            If ikj.Trim = "++" Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PRTEx", "PrtGuraeFrom", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' One-shot flag. Any value other than "--", including a missing key, returns True once and
    ''' immediately writes "--". The next read therefore returns False until the setter stores "++"
    ''' again.
    ''' </summary>
    Public Property Round() As Boolean
        Get
            If mIni.ReadString("PRTEx", "Round") <> "--" Then
                mIni.WriteString("PRTEx", "Round", "--")
                Return True
            End If
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PRTEx", "Round", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the cached mPrtVat, not the INI entry. The setter updates both.
    ''' </summary>
    Public Property PrtVat() As Boolean
        Get
            Return mPrtVat
        End Get
        Set(ByVal Value As Boolean)
            mPrtVat = Value
            mIni.WriteString("PRTEx", "PrtVat", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the cached mDoVat. The setter writes the flag from the field it has just
    ''' assigned.
    ''' </summary>
    Public Property DoVat() As Boolean
        Get
            Return mDoVat
        End Get
        Set(ByVal Value As Boolean)
            mDoVat = Value
            mIni.WriteString("PRTEx", "DoVat", IIf(mDoVat, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' A missing or non-numeric entry yields 0, e.g. "10" reads as 10D and "abc" reads as 0. CStr
    ''' and CDec follow the current culture, so the decimal separator depends on regional settings.
    ''' </summary>
    Public Property VatRatio() As Decimal
        Get
            Dim tmp As String = mIni.ReadString("PRTEx", "VatRatio")
            If IsNumeric(tmp) Then Return CDec(tmp) Else Return 0
        End Get
        Set(ByVal Value As Decimal)
            mIni.WriteString("PRTEx", "VatRatio", CStr(Value))
        End Set
    End Property
    ''' <summary>
    ''' True only when the stored value is exactly "++"; a missing key reads as False.
    ''' </summary>
    Public Property RunDrNet() As Boolean
        Get
            If mIni.ReadString("VelnoLia", "RunDrNet") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                mIni.WriteString("VelnoLia", "RunDrNet", "++")
            Else
                mIni.WriteString("VelnoLia", "RunDrNet", "--")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The path is uppercased both when written and when read, so anything compared with it must
    ''' also be uppercase.
    ''' </summary>
    Public Property DrNetPath() As String
        Get
            Return mIni.ReadString("VelnoLia", "Path").ToString.ToUpper
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("VelnoLia", "Path", Value.ToUpper)
        End Set
    End Property
    Public Property DrNetParam() As String
        Get
            Return mIni.ReadString("VelnoLia", "Param")
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("VelnoLia", "Param", Value)
        End Set
    End Property
    ''' <summary>
    ''' Walks every running process and compares its main module path with DrNetPath from the shared
    ''' modCommon.SetInfo instance. The comparison ignores case, since DrNetPath is always uppercase.
    ''' A process whose MainModule the current user cannot open is skipped.
    ''' </summary>
    Private Function IsRunDrNet() As Boolean
        Dim ProcessList As System.Diagnostics.Process()
        Dim procs As System.Diagnostics.Process
        Dim iCount As Integer
        ProcessList = System.Diagnostics.Process.GetProcesses()
        For iCount = 0 To ProcessList.Length - 1
            procs = ProcessList(iCount)
            Try
                If String.Equals(procs.MainModule.FileName, modCommon.SetInfo.DrNetPath, StringComparison.OrdinalIgnoreCase) Then Return True
            Catch ex As System.ComponentModel.Win32Exception
            End Try
        Next
        Return False
    End Function
    Public ReadOnly Property FirstRun() As Boolean
        Get
            Return mFirstRun
        End Get
    End Property
    ''' <summary>
    ''' Backed by mPrtFromPrint and stored under key "PrtqMain". The getter returns the cached field.
    ''' </summary>
    Public Property PrtFromPrint() As Boolean
        Get
            Return mPrtFromPrint
        End Get
        Set(ByVal Value As Boolean)
            mPrtFromPrint = Value
            mIni.WriteString("PRTEx", "PrtqMain", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' Backed by mPrtToPrint and stored under key "PrtList". The getter returns the cached field.
    ''' </summary>
    Public Property PrtToPrint() As Boolean
        Get
            Return mPrtToPrint
        End Get
        Set(ByVal Value As Boolean)
            mPrtToPrint = Value
            mIni.WriteString("PRTEx", "PrtList", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' One-shot flag like Round: a non-"--" value returns True once and is reset to "--" on the
    ''' same read.
    ''' </summary>
    Public Property PrtIpgumList() As Boolean
        Get
            If mIni.ReadString("PRTEx", "IPGUMLIST") <> "--" Then
                mIni.WriteString("PRTEx", "IPGUMLIST", "--")
                Return True
            End If
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PRTEx", "IPGUMLIST", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' One-shot flag like Round. Reading consumes the setting.
    ''' </summary>
    Public Property PrtJan() As Boolean
        Get
            If mIni.ReadString("PRTEx", "Jan") <> "--" Then
                mIni.WriteString("PRTEx", "Jan", "--")
                Return True
            End If
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PRTEx", "Jan", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' An empty entry returns the built-in title without storing it. The INI key is spelled
    ''' "REciepTitle" in both directions.
    ''' </summary>
    Public Property RecieptTitle() As String
        Get
            Dim temp As String = mIni.ReadString("PRTEx", "REciepTitle")
            If temp = "" Then Return "영 수 증"
            Return temp
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("PRTEx", "REciepTitle", Value)
        End Set
    End Property
    ''' <summary>
    ''' A missing or non-numeric value yields 0. CInt rounds half to even, so "2.5" gives 2 and
    ''' "3.5" gives 4. SomaeCode follows the same rule.
    ''' </summary>
    Public Property FreeCode() As Integer  '일반코드
        Get
            Dim Str As String = mIni.ReadString("Code", "FreeCode")
            If IsNumeric(Str) Then Return CInt(Str)
            Return 0
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Code", "FreeCode", CStr(Value))
        End Set
    End Property
    Public Property SomaeCode() As Integer  '소매코드
        Get
            Dim Str As String = mIni.ReadString("Code", "SomaeCode")
            If IsNumeric(Str) Then Return CInt(Str)
            Return 0
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("Code", "SomaeCode", CStr(Value))
        End Set
    End Property
    ''' <summary>
    ''' Stored in section "PrtName", key "PrtPort". This entry is separate from the PrtPort
    ''' property, which uses PRTEx/PrintPort.
    ''' </summary>
    Public Property PrtName() As String
        Get
            Dim Str As String = mIni.ReadString("PrtName", "PrtPort").ToString
            Return Str
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("PrtName", "PrtPort", Value)
        End Set
    End Property
    ''' <summary>
    ''' Margins default to 0 when the entry is missing or not numeric. PrtLeftMargin behaves the
    ''' same.
    ''' </summary>
    Public Property PrtTopMargin() As Integer
        Get
            Dim str As String = mIni.ReadString("PrtMargin", "top")
            If IsNumeric(str) Then Return CInt(str)
            Return 0
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("PrtMargin", "top", CStr(Value))
        End Set
    End Property
    Public Property PrtLeftMargin() As Integer
        Get
            Dim str As String = mIni.ReadString("PrtMargin", "left")
            If IsNumeric(str) Then Return CInt(str)
            Return 0
        End Get
        Set(ByVal Value As Integer)
            mIni.WriteString("PrtMargin", "left", CStr(Value))
        End Set
    End Property
    ''' <summary>
    ''' Any value other than "--" turns direct printing on, so a missing key reads as True.
    ''' </summary>
    Public Property PrtDirect() As Boolean
        Get
            If mIni.ReadString("PrtDirect", "NoTempFile") = "--" Then Return False
            Return True
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                mIni.WriteString("PrtDirect", "NoTempFile", "++")
            Else
                mIni.WriteString("PrtDirect", "NoTempFile", "--")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The memo flags default to True: only an exact "--" turns them off.
    ''' </summary>
    Public Property PrtMemo() As Boolean
        Get
            If mIni.ReadString("PrtMemo", "Memo") = "--" Then Return False
            Return True
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PrtMemo", "Memo", IIf(Value, "++", "--"))
        End Set
    End Property
    Public Property PrtMemo2() As Boolean
        Get
            If mIni.ReadString("PrtMemo", "Memo2") = "--" Then Return False
            Return True
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PrtMemo", "Memo2", IIf(Value, "++", "--"))
        End Set
    End Property
    Public Property PrtKjMemo() As Boolean
        Get
            If mIni.ReadString("PrtMemo", "KjMemo") = "--" Then Return False
            Return True
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("PrtMemo", "KjMemo", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' The memo texts are kept in separate text files in the program folder, not in the INI. The
    ''' read path appends line breaks, as described at txtRead.
    ''' </summary>
    Public Property KJMemo() As String
        Get
            Return txtRead("KJMemo.txt")
        End Get
        Set(ByVal Value As String)
            txtWrite("KJMemo.txt", Value)
        End Set
    End Property
    Public Property MiniMemo() As String
        Get
            Dim str As String = txtRead("MiniPos1.txt")
            Return str
        End Get
        Set(ByVal Value As String)
            txtWrite("MiniPos1.txt", Value)
        End Set
    End Property
    Public Property MiniMemo2() As String
        Get
            Dim str As String = txtRead("MiniPos2.txt")
            Return str
        End Get
        Set(ByVal Value As String)
            txtWrite("MiniPos2.txt", Value)
        End Set
    End Property
    ''' <summary>
    ''' Maps the three known file names to themselves and any other name to "ERRORINFILE". It then
    ''' overwrites that file in Application.StartupPath using the system ANSI code page.
    ''' FileMode.Create truncates an existing file, and FileShare.None blocks other opens while
    ''' writing.
    ''' </summary>
    Private Sub txtWrite(ByVal which As String, ByVal val As String)
        Dim sFileName As String = ""
        Select Case which
            Case "KJMemo.txt"
                sFileName = "KJMemo.txt"
            Case "MiniPos1.txt"
                sFileName = "MiniPos1.txt"
            Case "MiniPos2.txt"
                sFileName = "MiniPos2.txt"
            Case Else
                sFileName = "ERRORINFILE"
        End Select
        Dim fS As New System.IO.FileStream(Application.StartupPath & "\" & sFileName, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None)
        Dim stw As New System.IO.StreamWriter(fS, System.Text.Encoding.Default)
        stw.Write(val)
        stw.Close()
    End Sub
    ''' <summary>
    ''' Reads the mapped file line by line and appends CRLF after every line, so the result always
    ''' ends with a line break. Writing "a" reads back as "a" &amp; CRLF, and saving that text again
    ''' reads back unchanged. An unknown name maps to "ERRORINFILE", as in txtWrite.
    ''' </summary>
    Private Function txtRead(ByVal which As String) As String
        Dim sFileName As String
        Select Case which
            Case "KJMemo.txt"
                sFileName = "KJMemo.txt"
            Case "MiniPos1.txt"
                sFileName = "MiniPos1.txt"
            Case "MiniPos2.txt"
                sFileName = "MiniPos2.txt"
            Case Else
                sFileName = "ERRORINFILE"
        End Select
        Dim tempstr As String = ""
        ' OpenOrCreate creates an empty file when none exists, so the first read of a memo returns
        ' "".
        Dim fS As New System.IO.FileStream(Application.StartupPath & "\" & sFileName, _
                        System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
        Dim sr As New System.IO.StreamReader(fS, System.Text.Encoding.Default)
        sr.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
        Do While sr.Peek() > -1
            tempstr = tempstr & sr.ReadLine & Chr(13) & Chr(10)
        Loop
        sr.Close()
        Return tempstr
    End Function
#End Region
#Region "사입 수불집계 인쇄시 전표 저장"
    ''' <summary>
    ''' True only when the stored value is exactly "++"; a missing key reads as False.
    ''' </summary>
    Public Property SaveId() As Boolean
        Get
            If mIni.ReadString("SaveId", "Save") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                mIni.WriteString("SaveId", "Save", "++")
            Else
                mIni.WriteString("SaveId", "Save", "--")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Plain text from the SaveId section. Unlike companyD, these To* values have no fallback.
    ''' </summary>
    Public Property ID() As String
        Get
            Dim str As String = CStr(mIni.ReadString("SaveId", "Id"))
            Return str
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "Id", Value)
        End Set
    End Property
    Public Property ToCompanyD() As String
        Get
            Dim str As String = CStr(mIni.ReadString("SaveId", "ToCompanyD"))
            Return str
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "ToCompanyD", Value)
        End Set
    End Property
    Public Property ToJusoD() As String
        Get
            Dim str As String = CStr(mIni.ReadString("SaveId", "ToJusoD"))
            Return str
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "ToJusoD", Value)
        End Set
    End Property
    Public Property ToJuso2D() As String
        Get
            Dim str As String = CStr(mIni.ReadString("SaveId", "ToJuso2D"))
            Return str
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "ToJuso2D", Value)
        End Set
    End Property
    Public Property ToTelD() As String
        Get
            Dim str As String = CStr(mIni.ReadString("SaveId", "ToTelD"))
            Return str
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "ToTelD", Value)
        End Set
    End Property
    ''' <summary>
    ''' Lazy default. When the INI entry is empty, it is seeded from Company and that value is
    ''' written back. From then on, later changes to the company in the database no longer reach
    ''' this property. Company is filled by GetCompanyInfo, so calling this first would seed it from
    ''' Nothing.
    ''' </summary>
    Public Property companyD() As String
        Get
            If mIni.ReadString("SaveId", "CompanyD").Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "CompanyD"))
            End If
            mIni.WriteString("SaveId", "CompanyD", Company)
            Return Company
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "CompanyD", Value)
        End Set
    End Property
    ''' <summary>
    ''' Same seeding as companyD, taken from CompJuso.
    ''' </summary>
    Public Property JusoD() As String
        Get
            If mIni.ReadString("SaveId", "JusoD").ToString.Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "JusoD"))
            End If
            mIni.WriteString("SaveId", "JusoD", CompJuso)
            Return CompJuso
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "JusoD", Value)
        End Set
    End Property
    ''' <summary>
    ''' Same seeding as companyD, taken from CompTel. The emptiness test uses key "telD", while the
    ''' value is read and written under "TelD".
    ''' </summary>
    Public Property telD() As String
        Get
            If mIni.ReadString("SaveId", "telD").ToString.Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "TelD"))
            End If
            mIni.WriteString("SaveId", "TelD", CompTel)
            Return CompTel
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "TelD", Value)
        End Set
    End Property
    ''' <summary>
    ''' An empty entry is rewritten as "", so the key exists in the INI afterwards, and "" is
    ''' returned. DVTel, DVCost, DVMemo and DVKind work the same way.
    ''' </summary>
    Public Property DVCompany() As String
        Get
            If mIni.ReadString("SaveId", "DVCompany").ToString.Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "DVCompany"))
            End If
            mIni.WriteString("SaveId", "DVCompany", "")
            Return ""
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "DVCompany", Value)
        End Set
    End Property
    Public Property DVTel() As String
        Get
            If mIni.ReadString("SaveId", "DVTel").ToString.Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "DVTel"))
            End If
            mIni.WriteString("SaveId", "DVTel", "")
            Return ""
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "DVTel", Value)
        End Set
    End Property
    Public Property DVCost() As String
        Get
            If mIni.ReadString("SaveId", "DVCost").ToString.Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "DVCost"))
            End If
            mIni.WriteString("SaveId", "DVCost", "")
            Return ""
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "DVCost", Value)
        End Set
    End Property
    Public Property DVMemo() As String
        Get
            If mIni.ReadString("SaveId", "DVMemo").ToString.Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "DVMemo"))
            End If
            mIni.WriteString("SaveId", "DVMemo", "")
            Return ""
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "DVMemo", Value)
        End Set
    End Property
    Public Property DVKind() As String
        Get
            If mIni.ReadString("SaveId", "DVKind").ToString.Length > 0 Then
                Return CStr(mIni.ReadString("SaveId", "DVKind"))
            End If
            mIni.WriteString("SaveId", "DVKind", "")
            Return ""
        End Get
        Set(ByVal Value As String)
            mIni.WriteString("SaveId", "DVKind", Value)
        End Set
    End Property
#Region "운송장 인쇄설정"
    ''' <summary>
    ''' The delivery-slip print flags read True only for an exact "++". A missing key reads as
    ''' False.
    ''' </summary>
    Public Property DVPrintList() As Boolean
        Get
            If mIni.ReadString("SaveId", "DVPrtList") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("SaveId", "DVPrtList", IIf(Value, "++", "--"))
        End Set
    End Property
    ''' <summary>
    ''' The INI key is spelled "DVPrinKeep" in both directions.
    ''' </summary>
    Public Property DVPrintKEEP() As Boolean
        Get
            If mIni.ReadString("SaveId", "DVPrinKeep") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("SaveId", "DVPrinKeep", IIf(Value, "++", "--"))
        End Set
    End Property
    Public Property DVPrintGUM() As Boolean
        Get
            If mIni.ReadString("SaveId", "DVPrintGUM") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("SaveId", "DVPrintGUM", IIf(Value, "++", "--"))
        End Set
    End Property
    Public Property DVPrintDetail() As Boolean
        Get
            If mIni.ReadString("SaveId", "DVPrintDetail") = "++" Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)
            mIni.WriteString("SaveId", "DVPrintDetail", IIf(Value, "++", "--"))
        End Set
    End Property
#End Region
#End Region
#Region "선사업소/본사업소"
    ''' <summary>
    ''' Read-only views of the fields filled by GetCompanyInfo.
    ''' </summary>
    Public ReadOnly Property Company() As String
        Get
            Return mCompName
        End Get
    End Property
    Public ReadOnly Property CompTel() As String
        Get
            Return mCompTel
        End Get
    End Property
    Public ReadOnly Property CompFax() As String
        Get
            Return mCompFax
        End Get
    End Property
    Public ReadOnly Property CompUp() As String
        Get
            Return mCompUp
        End Get
    End Property
    Public ReadOnly Property CompJong() As String
        Get
            Return mCompJong
        End Get
    End Property
    Public ReadOnly Property CompJuso() As String
        Get
            Return mCompJuso
        End Get
    End Property
    Public ReadOnly Property CompMan() As String
        Get
            Return mCompMan
        End Get
    End Property
    Public ReadOnly Property CompNo() As String
        Get
            Return mCompNo
        End Get
    End Property
    Public ReadOnly Property CompBankNo() As String
        Get
            Return mCompBankNo
        End Get
    End Property
    Public ReadOnly Property CompNotice() As String
        Get
            Return mCompNotice
        End Get
    End Property
    ''' <summary>
    ''' Runs one query for the GUBUN 000001 and 000003 rows. It copies the columns of the first
    ''' 000001 row into the company fields, turning DBNull into "". Bankname goes to CompBankNo and
    ''' Bankno goes to CompNotice. If the query succeeds but has no 000001 row, indexing (0) on the
    ''' empty Select result throws.
    ''' </summary>
    Public Function GetCompanyInfo() As Boolean
        Dim mcon As New clsDb
        Dim DT As New DataTable
        Dim sql As String
        Dim DR As DataRow
        sql = "SELECT Company,Tel,Fax,UpTae,JongMok,Juso,Man,"
        sql &= "Saupja_no,Bankname,Bankno,GUBUN FROM Company where GUBUN='000001' or GUBUN='000003'"
        ' A failed query leaves via Exit Function, which returns the default False and leaves all
        ' company fields unchanged.
        If mcon.SelectDataTable(sql) = False Then Exit Function
        DT = mcon.DTselect
        ' DataTable.Select filters the table already in memory. Each repeat applies the same
        ' filter and yields the same row.
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Company") Is System.DBNull.Value Then mCompName = "" Else mCompName = DR("Company")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Tel") Is System.DBNull.Value Then mCompTel = "" Else mCompTel = DR("Tel")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Fax") Is System.DBNull.Value Then mCompFax = "" Else mCompFax = DR("Fax")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("JongMok") Is System.DBNull.Value Then mCompJong = "" Else mCompJong = DR("JongMok")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("UpTae") Is System.DBNull.Value Then mCompUp = "" Else mCompUp = DR("UpTae")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Juso") Is System.DBNull.Value Then mCompJuso = "" Else mCompJuso = DR("Juso")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Man") Is System.DBNull.Value Then mCompMan = "" Else mCompMan = DR("Man")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Saupja_no") Is System.DBNull.Value Then mCompNo = "" Else mCompNo = DR("Saupja_no")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Bankname") Is System.DBNull.Value Then mCompBankNo = "" Else mCompBankNo = DR("Bankname")
        DR = DT.Select("GUBUN='000001'")(0)
        If DR("Bankno") Is System.DBNull.Value Then mCompNotice = "" Else mCompNotice = DR("Bankno")
        Return True
    End Function
#End Region
#Region "맥어드레스"
    ''' <summary>
    ''' Recomputed on every read; nothing is cached.
    ''' </summary>
    Public ReadOnly Property MacAddress() As String
        Get
            Return getmac()
        End Get
    End Property
    ''' <summary>
    ''' Returns the physical address of the first adapter in enumeration order, as uppercase hex
    ''' digits with no separators. Which adapter comes first depends on the machine, and an empty
    ''' adapter list makes nics(0) throw.
    ''' </summary>
    Private Function getmac() As String
        Dim st As Net.NetworkInformation.IPGlobalProperties = Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()
        Dim nics As Net.NetworkInformation.NetworkInterface() = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Return nics(0).GetPhysicalAddress.ToString
    End Function
#End Region
#Region "DB관련"
    ''' <summary>
    ''' Fixed file name; it is not read from the INI.
    ''' </summary>
    Public ReadOnly Property XdbFileName() As String
        Get
            Return "DrGoodsNet.xdb"
        End Get
    End Property
    ''' <summary>
    ''' The Xdb setters store their value encrypted through encode, under the Xdb section, while the
    ''' getters return the cached plain field. The database name goes under key "DarBas".
    ''' </summary>
    Public Property XdbDataBas() As String
        Get
            Return mXdbDataBas
        End Get
        Set(ByVal Value As String)
            mXdbDataBas = Value
            mIni.WriteString("Xdb", "DarBas", encode(Value))
        End Set
    End Property
    Public Property Xdbpass() As String
        Get
            Return mXdbPass
        End Get
        Set(ByVal Value As String)
            mXdbPass = Value
            mIni.WriteString("Xdb", "Xdbpass", encode(Value))
        End Set
    End Property
    Public Property XdbId() As String
        Get
            Return mXdbId
        End Get
        Set(ByVal Value As String)
            mXdbId = Value
            mIni.WriteString("Xdb", "XdbId", encode(Value))
        End Set
    End Property
    Public Property XdbSource() As String
        Get
            Return mXdbSource
        End Get
        Set(ByVal Value As String)
            mXdbSource = Value
            mIni.WriteString("Xdb", "XdbSource", encode(Value))
        End Set
    End Property
    ''' <summary>
    ''' The directory is stored as plain text and is not passed through encode.
    ''' </summary>
    Public Property XdbDir() As String
        Get
            Return mXdbDir
        End Get
        Set(ByVal Value As String)
            mXdbDir = Value
            mIni.WriteString("Xdb", "XdbDir", Value)
        End Set
    End Property
    ''' <summary>
    ''' Only exactly "SQL" or "ORACLE" is accepted, and the match is case-sensitive. Any other value
    ''' is ignored, leaving both the field and the INI unchanged.
    ''' </summary>
    Public Property Xdb() As String
        Get
            Return mXdb
        End Get
        Set(ByVal Value As String)
            If Value = "SQL" Or Value = "ORACLE" Then
                mXdb = Value
                mIni.WriteString("Xdb", "Xdb", Value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Trims, then encrypts. Every character with code 219 in the cipher text is replaced by
    ''' CStr(Asc("0")), which is the text "48". Empty input returns "" without calling Encrypt.
    ''' </summary>
    Private Function encode(ByVal str As String) As String
        If str <> "" Then
            Dim temp As String = Me.mCrypt.Encrypt(str.Trim)
            Return temp.Replace(Chr(219), CStr(Asc(CStr(0))))
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Reverses encode: each "48" becomes Chr(219) again before Decrypt runs. Empty input returns
    ''' "" without decrypting.
    ''' </summary>
    Public Function DecodeStr(ByVal Str As String) As String
        If Str <> "" Then
            Return Me.mCrypt.Decrypt(Str.Replace(CStr(Asc(CStr(0))), Chr(219)))
        Else
            Return ""
        End If
    End Function
#End Region
End Class
