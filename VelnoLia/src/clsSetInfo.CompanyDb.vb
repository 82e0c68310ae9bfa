Imports System
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Data.SqlClient
Imports dzutil
Imports dzconfig
Imports VB = Microsoft.VisualBasic

Partial Public Class clsSetInfo
    ''' <summary>
    ''' Backing INI store for the print flags, the branch switch, the encrypted key and the mail
    ''' sender; the properties read or write it on every access instead of caching values.
    ''' </summary>
    Dim mIniFile As clsModIni
    ''' <summary>
    ''' Cipher used only by EncodeStr and DecodeStr.
    ''' </summary>
    Dim mCrypt As ClsCrypto

    ''' <summary>
    ''' Written only by the matching Xdb setters below; the Xdb getters read the config directly and
    ''' never consult these fields.
    ''' </summary>
    Dim mXdbDataBas As String
    Dim mXdbPass As String
    Dim mXdbId As String
    Dim mXdbSource As String
    Dim mXdbDir As String
    Dim mXdb As String

    ''' <summary>
    ''' Company defaults loaded by GetCompanyInfo경영박사; the Comp properties return these unless
    ''' branch info is in use.
    ''' </summary>
    Dim mCompName As String
    Dim mCompTel As String
    Dim mCompFax As String
    Dim mCompUp As String
    Dim mCompJong As String
    Dim mCompJuso As String
    Dim mCompMan As String
    Dim mCompNo As String
    Dim mCompBankNo As String
    Dim mCompNotice As String
    ''' <summary>
    ''' Branch table keyed by nJijomCode and filled by GetJijomInfo; the branch lookups filter it
    ''' with DataTable.Select, so it must be loaded before any of them run in branch mode.
    ''' </summary>
    Dim mJijomInfoTbl As DataTable

    ''' <summary>
    ''' Stored as "Y" or "N" under DivisionPrint; any other stored text, including an empty one,
    ''' reads back as False.
    ''' </summary>
    Public Property DVPrintKEEP As Boolean
        Get
            '문서번호로 보관
            If mIniFile.ReadString("DivisionPrint", "PrintKeep") = "Y" Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal pValue As Boolean)
            ' Writing False stores "N" rather than removing the key.
            mIniFile.WriteString("DivisionPrint", "PrintKeep", IIf(pValue, "Y", "N"))
        End Set
    End Property
    Public Property DVPrintGUM As Boolean
        Get
            '문서번호로 보관
            If mIniFile.ReadString("DivisionPrint", "PrintGum") = "Y" Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal pValue As Boolean)
            mIniFile.WriteString("DivisionPrint", "PrintGum", IIf(pValue, "Y", "N"))
        End Set
    End Property
    ''' <summary>
    ''' Same Y/N convention as DVPrintKEEP, under key PrintDetail.
    ''' </summary>
    Public Property DVPrintDetail As Boolean
        Get
            '문서번호로 보관
            If mIniFile.ReadString("DivisionPrint", "PrintDetail") = "Y" Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal pValue As Boolean)
            mIniFile.WriteString("DivisionPrint", "PrintDetail", IIf(pValue, "Y", "N"))
        End Set
    End Property

    ''' <summary>
    ''' In branch mode with branch info enabled, the name comes from the mJijomInfoTbl row whose
    ''' nJijomCode equals JijomCode; otherwise the default loaded by GetCompanyInfo경영박사 is returned.
    ''' </summary>
    Public ReadOnly Property Company As String
        Get
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
                ' The filter is built by concatenation, e.g. JijomCode 3 gives "nJijomCode = 3", a
                ' numeric comparison.
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
                    Return mX(0).Item("company")
                End If
                ' A code with no matching row yields an empty string, not the company default.
                Return ""
            End If

            Return mCompName
        End Get
    End Property
    Public ReadOnly Property CompTel As String
        Get
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
                    Return mX(0).Item("compTel")
                End If
                Return ""
            End If
            Return mCompTel
        End Get
    End Property
    Public ReadOnly Property CompFax As String
        Get
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
                    Return mX(0).Item("compFax")
                End If
                Return ""
            End If
            Return mCompFax
        End Get
    End Property
    Public ReadOnly Property CompUp As String
        Get
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
                    ' Appending "" turns a DBNull column value into an empty string.
                    Return mX(0).Item("compUp") & ""
                End If
                Return ""
            End If
            Return mCompUp
        End Get
    End Property
    Public ReadOnly Property CompJong As String
        Get
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
                    Return mX(0).Item("compJong") & ""
                End If
                Return ""
            End If
            Return mCompJong
        End Get
    End Property
    Public ReadOnly Property CompJuso As String
        Get
Ini20:
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
Cre20:
                ' The branch path calls F에러리포트 with tag CasesetInfo_8 and the default path with
                ' CasesetInfo_9, so every read of the address passes through exactly one of them.
                F에러리포트("CasesetInfo_8", "UseJijomInfo 확인", False)
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
Cre21:
                    Return (mX(0).Item("compJuso") & "")
                End If
            Else
                ' Outside branch mode, control jumps past the empty-string return straight to the
                ' default address.
                GoTo NextX1
            End If
            ' Reached only in branch mode when no row matches the current code.
            Return ""
NextX1:
            F에러리포트("CasesetInfo_9", "UseJijomInfo 확인", False)
Cre22:
            Return mCompJuso
        End Get
    End Property
    Public ReadOnly Property CompMan As String
        Get
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
                    Return mX(0).Item("compMan") & ""
                End If
                Return ""
            End If
            Return mCompMan
        End Get
    End Property
    Public ReadOnly Property CompNo As String
        Get
            If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
                Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & Me.JijomCode.ToString)
                If mX.Length > 0 Then
                    Return mX(0).Item("compNo") & ""
                End If
                Return ""
            End If
            Return mCompNo
        End Get
    End Property
    ''' <summary>
    ''' Not overridden per branch: the bank number and notice always come from the company defaults.
    ''' </summary>
    Public ReadOnly Property CompBankNo As String
        Get
            Return mCompBankNo
        End Get
    End Property
    Public ReadOnly Property CompNotice As String
        Get
            Return mCompNotice
        End Get
    End Property

    ''' <summary>
    ''' True only in branch mode with a non-empty Basic/JijomType entry; only emptiness is tested,
    ''' so any non-empty text counts as enabled.
    ''' </summary>
    Public Property UseJijomInfo As Boolean
        Get
            '다분야지점형 매장 조회
562:        If PanmeType = ePanmeType.지점형 Then
561:            Dim vJijomType As String = mIniFile.ReadString("Basic", "JijomType")
556:            If vJijomType = "" Then
                    '지점정보 변수 설정 안됨
                    Return False
                Else
555:                Return True
                End If
572:        Else
571:            Return False
            End If
        End Get
        Set(ByVal pValue As Boolean)
            ' Setting False writes an empty string, which the getter reads as disabled; outside
            ' branch mode the getter returns False whatever is stored.
            mIniFile.WriteString("Basic", "JijomType", IIf(pValue, "Y", ""))
        End Set
    End Property

    ''' <summary>
    ''' mJijomInfoTbl is replaced with a fresh empty table before the query, so after a failed query
    ''' the branch lookups find no rows and return "".
    ''' </summary>
    Public Function GetJijomInfo() As Boolean
        Dim mSql As String
563:    Select Case modCommon.SetInfo.Xdb
            ' For AMYSQL a different command text is sent; every other value, MSSQL included, runs
            ' the plain SELECT.
            Case "AMYSQL" : mSql = "spA대리점DB정보"
            Case Else : mSql = "Select * From tbl매장DB정보"
        End Select

564:    Dim db As New clsDb
565:    mJijomInfoTbl = New DataTable
        mJijomInfoTbl.Columns.Add("nJijomCode", GetType(Integer))
566:    If db.SelectDataTable(mSql) = True Then
567:        mJijomInfoTbl = db.DTselect
568:        Return True
        End If

        ' Reached when SelectDataTable reports failure.
        Return False
    End Function
    ''' <summary>
    ''' Reads the compName column, not the company column used by Company; a code with no row
    ''' returns "".
    ''' </summary>
    Public Function JijomName(ByVal JCode As Integer) As String
500:    Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & JCode.ToString)
501:    If mX.Length > 0 Then
502:        Return (mX(0).Item("compName"))
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Overload that uses the current JijomCode.
    ''' </summary>
    Public Function JijomName() As String
506:    Return JijomName(Me.JijomCode)
    End Function
    ''' <summary>
    ''' True when ASCAN over OUTARR returns a value above zero.
    ''' </summary>
    Public Function IsJijomCode(ByVal JCode As Integer) As Boolean
516:     If ASCAN(OUTARR, JCode) > 0 Then
517:         Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Only codes accepted by IsJijomCode are looked up, and dashes are removed, e.g.
    ''' "123-45-67890" becomes "1234567890".
    ''' </summary>
    Public Function JijomNo(ByVal JCode As Integer) As String
518:    If Me.IsJijomCode(JCode) = True Then
519:        Dim mX As DataRow() = mJijomInfoTbl.Select("nJijomCode = " & JCode.ToString)
526:        Return mX(0).Item("compNo").ToString.Replace("-", "")
        End If
        ' Codes rejected by IsJijomCode give an empty string.
        Return ""
    End Function
    Public Function GetCompanyInfo() As Boolean
        Return GetCompanyInfo경영박사()
    End Function
    ''' <summary>
    ''' Loads each default through VatUtil.sv공급자대체 keyed by the field name, then reloads the branch
    ''' table when branch info is in use, so it must run before the Comp properties or branch
    ''' lookups are read; it returns True once all of this completes.
    ''' </summary>
    Public Function GetCompanyInfo경영박사() As Boolean
KEY0015_00_1:
535:    mCompName = VatUtil.sv공급자대체("CompName", "", "", False, 0)
536:    mCompTel = VatUtil.sv공급자대체("CompTel", "", "", False, 0)
537:    mCompFax = VatUtil.sv공급자대체("CompFax", "", "", False, 0)
540:    mCompJong = VatUtil.sv공급자대체("CompJong", "", "", False, 0)
539:    mCompUp = VatUtil.sv공급자대체("CompUp", "", "", False, 0)
538:    mCompJuso = VatUtil.sv공급자대체("CompJuso", "", "", False, 0)
541:    mCompMan = VatUtil.sv공급자대체("CompMan", "", "", False, 0)
KEY0015_00_2:
542:    mCompNo = VatUtil.sv공급자대체("CompNo", "", "", False, 0)

543:    mCompBankNo = VatUtil.sv공급자대체("CompBankNo", "", "", False, 0)
544:    mCompNotice = VatUtil.sv공급자대체("CompNotice", "", "", False, 0)

        '다분야지점형 매장 조회
562:    If PanmeType = ePanmeType.지점형 And UseJijomInfo Then
560:        GetJijomInfo()
        End If
552:    Return True
    End Function
    ''' <summary>
    ''' Recomputed on every read.
    ''' </summary>
    Public ReadOnly Property MacAddress() As String
        Get
578:        Return p_MacAddress()
        End Get
    End Property
    ''' <summary>
    ''' Returns the physical address of the first interface that GetAllNetworkInterfaces lists,
    ''' formatted by PhysicalAddress.ToString as hex digits without separators.
    ''' </summary>
    Private Function p_MacAddress() As String
        Dim Computer As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties()
        Dim nics() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
579:    Return nics(0).GetPhysicalAddress.ToString
    End Function

    ''' <summary>
    ''' Stored encrypted under Encryption/Key; an empty stored value reads as "", and assigning an
    ''' empty value leaves the stored key unchanged.
    ''' </summary>
    Private Property EXTKEY() As String
        Get
519:        If mIniFile.ReadString("Encryption", "Key") <> "" Then
520:            Return DecodeStr(mIniFile.ReadString("Encryption", "Key"))
            End If
            Return ""
        End Get
        Set(ByVal value As String)
            If value <> "" Then
                mIniFile.WriteString("Encryption", "Key", EncodeStr(value))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The first three characters of the startup path form the drive root, e.g. "C:\Apps\Shop"
    ''' gives "C:\".
    ''' </summary>
    Public ReadOnly Property HddSerial() As String
        Get
            '하드디스크의 시리얼넘버를 직접조회하여 얻어온다.
            Return p_HddSerial(Application.StartupPath.Substring(0, 3))
        End Get
    End Property
    Private Function p_HddSerial(ByVal Drive As String) As String
        ' The serial is whatever DZIO reports for that drive root.
        Dim d As DZIO.clsDrive = DZIO.clsDriveInfo.GetDriveInfo(Drive)
        Return d.SerialNumber
    End Function
    Public ReadOnly Property XdbFileName As String
        Get
            ' Always empty.
            Return ""
        End Get
    End Property
    ''' <summary>
    ''' Each getter reads the config afresh, so it reflects the config's value at the moment of
    ''' reading; the setter reloads mXdbDataBas from the config.
    ''' </summary>
    Public Property XdbDataBas As String
        Get
KEY0015_01_2_1:
            Return cfgRead("DataBas", "", "")
        End Get
        Set(ByVal value As String)
            mXdbDataBas = cfgRead("DataBas", "", "")
        End Set
    End Property

    Public Property Xdbpass As String
        Get
KEY0015_01_2_2:
            ' The password is kept encoded in the config and decoded by FEncry.F디코드 on each read.
            Return FEncry.F디코드(cfgRead("pass", "", ""))
        End Get
        Set(ByVal value As String)
            mXdbPass = FEncry.F디코드(cfgRead("pass", "", ""))
        End Set
    End Property
    Public Property XdbId As String
        Get
KEY0015_01_2_3:
            Return cfgRead("Id", "", "")
        End Get
        Set(ByVal value As String)
            mXdbId = cfgRead("Id", "", "")
        End Set
    End Property
    Public Property XdbSource As String
        Get
KEY0015_01_2_4:
            Return cfgRead("Source", "", "")
        End Get
        Set(ByVal value As String)
            mXdbSource = cfgRead("Source", "", "")
        End Set
    End Property
    Public Property XdbDir As String
        Get
KEY0015_01_2_5:
            Return cfgRead("Dir", "", "")
        End Get
        Set(ByVal value As String)
            mXdbDir = cfgRead("Dir", "", "")
        End Set
    End Property


    ''' <summary>
    ''' GetJijomInfo branches on this getter, which reports config.XDB; the setter stores only
    ''' "MSSQL" or "AMYSQL" into mXdb and ignores any other value.
    ''' </summary>
    Public Property Xdb As String
        Get
            Return config.XDB
        End Get
        Set(ByVal value As String)
            If value = "MSSQL" Or value = "AMYSQL" Then
                mXdb = value
            End If
        End Set
    End Property

    Private Function EncodeStr(ByVal Str As String) As String
        If Str <> "" Then
            ' The input is trimmed before encryption, and the character substitution applied
            ' afterwards is reversed in DecodeStr before decrypting, so the two must stay in step.
            Return mCrypt.Encrypt(Str.Trim).Replace("@", Asc(0))
        Else
            ' Empty input returns "" without calling mCrypt.
            Return ""
        End If
    End Function
    Public Function DecodeStr(ByVal Str As String) As String
        If Str <> "" Then
            ' Reverses EncodeStr's substitution and then decrypts; EXTKEY reads its stored value
            ' through this.
            Return mCrypt.Decrypt(Str.Replace(Asc(0), "@"))
        Else
            Return ""
        End If
    End Function

    'E-Mail 보낸사람정보
    Public Property EmailFrom() As String
        Get
            ' The sender address is kept in the INI under Mail/MailFrom.
            Return mIniFile.ReadString("Mail", "MailFrom")
        End Get
        Set(ByVal value As String)
            mIniFile.WriteString("Mail", "MailFrom", value)
        End Set
    End Property
    Public Property EmailFromName() As String
        Get
            Dim mTmp As String = mIniFile.ReadString("Mail", "Name")
            ' A blank or whitespace-only stored name falls back to Company, so in branch mode the
            ' sender name follows the current branch.
            If mTmp.Trim.Length = 0 Then
                Return Me.Company
            Else
                Return mTmp
            End If
        End Get
        Set(ByVal value As String)
            ' Writing a blank name brings back the fallback to Company.
            mIniFile.WriteString("Mail", "Name", value)
        End Set
    End Property

End Class
