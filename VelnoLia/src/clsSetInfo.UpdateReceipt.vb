Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.File
Imports System.ServiceProcess
Imports System.ComponentModel
Partial Public Class clsSetInfo
    ''' <summary>
    ''' Every INI-backed property below reads and writes through this object. Each call passes a
    ''' section and a key, both built by EncodedStrings.Decode, and the getter then turns the
    ''' returned text into the property's type.
    ''' </summary>
    Dim Base As clsModIni
    ''' <summary>
    ''' Backs the read-only FirstRun property; nothing in this class writes it.
    ''' </summary>
    Private foFirstRun As Boolean
    ''' <summary>
    ''' Backs the read-only UpdateFile property; nothing in this class writes it.
    ''' </summary>
    Private fsUpdateFile As String

    ''' <summary>
    ''' Returns the stored text as is, or a fixed default when the key reads back empty. The setter
    ''' writes the value unchanged, so saving an empty string makes the next read return the default
    ''' again.
    ''' </summary>
    Public Property Version() As String
        Get
            Dim sVersion As String
            sVersion = CType(Base.ReadString(EncodedStrings.Decode(954194), EncodedStrings.Decode(954210)), String)
            If sVersion = "" Then
                Version = EncodedStrings.Decode(954228)
            Else
                Version = sVersion
            End If
        End Get
        Set(ByVal Value As String)
            Base.WriteString(EncodedStrings.Decode(954242), EncodedStrings.Decode(954258), Value)
        End Set
    End Property
    ''' <summary>
    ''' Stored with CType(Value, String) and parsed back with IsDate and CType, which all use the
    ''' current culture. A value written under one culture's date format may fail IsDate under
    ''' another and fall back to config.x가상시계.
    ''' </summary>
    Public Property LastTryUp() As System.DateTime
        Get
            Dim sLast As String
            sLast = CType(Base.ReadString(EncodedStrings.Decode(954276), EncodedStrings.Decode(954292)), String)
            If IsDate(sLast) Then
                LastTryUp = CType(sLast, System.DateTime)
            Else
                LastTryUp = config.x가상시계
            End If
        End Get
        Set(ByVal Value As System.DateTime)
            Base.WriteString(EncodedStrings.Decode(954310), EncodedStrings.Decode(954326), CType(Value, String))
        End Set
    End Property
    ''' <summary>
    ''' Same text round trip as LastTryUp under its own key. Any stored text that IsDate rejects,
    ''' including an empty key, yields config.x가상시계 instead of raising.
    ''' </summary>
    Public Property LastUpdate() As System.DateTime
        Get
            Dim sTemp As String
            sTemp = CType(Base.ReadString(EncodedStrings.Decode(954344), EncodedStrings.Decode(954360)), String)
            If IsDate(sTemp) Then
                LastUpdate = CType(sTemp, System.DateTime)
            Else
                LastUpdate = config.x가상시계
            End If

        End Get
        Set(ByVal Value As System.DateTime)
            Base.WriteString(EncodedStrings.Decode(954384), EncodedStrings.Decode(954400), CType(Value, String))
        End Set
    End Property
    ''' <summary>
    ''' The getter returns True for any stored text except one exact marker, compared
    ''' case-sensitively, so a key holding anything else reads as enabled. The setter writes one of
    ''' two decoded strings chosen with IIf, which evaluates both Decode calls before picking one.
    ''' </summary>
    Public Property Update() As Boolean
        Get
            Dim sText As String
            sText = CType(Base.ReadString(EncodedStrings.Decode(954424), EncodedStrings.Decode(954440)), String)
            If sText = EncodedStrings.Decode(954456) Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(954464), EncodedStrings.Decode(954480), CType(IIf(Value, EncodedStrings.Decode(954496), EncodedStrings.Decode(954506)), String))
        End Set
    End Property
    Public ReadOnly Property UpdateFile() As String
        Get
            Return fsUpdateFile
        End Get
    End Property

    ''' <summary>
    ''' The value is uppercased both on write and on read, so the path IsRunning compares against is
    ''' always uppercase whatever casing was saved.
    ''' </summary>
    Public Property DrNetPath() As String
        Get
            '장기 미사용으로 인한 함수화(stacktrace 압박)
            Return Base.ReadString(EncodedStrings.Decode(954514), EncodedStrings.Decode(954530)).ToString.ToUpper
        End Get
        Set(ByVal Value As String)
            '장기 미사용으로 인한 함수화(stacktrace 압박)
            Base.WriteString(EncodedStrings.Decode(954552), EncodedStrings.Decode(954568), Value.ToUpper)
        End Set
    End Property

    ''' <summary>
    ''' Passed through with no default and no case change, unlike DrNetPath.
    ''' </summary>
    Public Property DrNetParam() As String
        Get
            DrNetParam = CType(Base.ReadString(EncodedStrings.Decode(954590), EncodedStrings.Decode(954606)), String)
            '장기 미사용으로 인한 함수화(stacktrace 압박)
        End Get
        Set(ByVal Value As String)
            '장기 미사용으로 인한 함수화(stacktrace 압박)
            Base.WriteString(EncodedStrings.Decode(954630), EncodedStrings.Decode(954646), Value)
        End Set
    End Property

    ''' <summary>
    ''' Walks every process on the machine and returns True on the first one whose main module file
    ''' name equals DrNetPath. That path is read through modCommon.SetInfo rather than this
    ''' instance.
    ''' </summary>
    Private Function IsRunning() As Boolean
        ' DrNet 프로세스가 실행되고 있는지 검사합니다.
        Dim DrNet As Process
        Dim DrNetProcess() As Process = Process.GetProcesses 'System.Diagnostics.Process

        ' DrNetPath is read from the INI again on every iteration. String equality here is ordinal
        ' and ignores case, so the module path matches the uppercased setting whatever its
        ' casing.
        For Each DrNet In DrNetProcess
            'Process름 DrNetProcess를 이용해서 받아온 프로세스 전부를 검사하여 DrNet 절대경로와 같으면 True
            Try
                If String.Equals(DrNet.MainModule.FileName, modCommon.SetInfo.DrNetPath, StringComparison.OrdinalIgnoreCase) Then
                    Return True
                End If
            Catch ex As Win32Exception
            End Try
        Next

        Return False
    End Function

    Public ReadOnly Property FirstRun() As Boolean
        Get
            Return foFirstRun
        End Get
    End Property

    ''' <summary>
    ''' Falls back to a fixed default key when nothing is stored. Only the setter uppercases, so
    ''' text written to the INI by other means comes back in its own casing.
    ''' </summary>
    Public Property ShortCutKey() As String
        Get
            Dim sValue As String
            sValue = CType(Base.ReadString(EncodedStrings.Decode(954670), EncodedStrings.Decode(954686)), String)
            If sValue = "" Then
                Return EncodedStrings.Decode(954706)
            Else
                Return sValue
            End If
        End Get
        Set(ByVal Value As String)
            '장기 미사용으로 인한 함수화(stacktrace 압박)
            Base.WriteString(EncodedStrings.Decode(954728), EncodedStrings.Decode(954744), Value.ToUpper)
        End Set
    End Property
    ''' <summary>
    ''' Uses the same exact-match rule as Update: only the one marker string turns it off, and every
    ''' other value, whatever its casing, reads as True.
    ''' </summary>
    Public Property isSelectedMiniPrt() As Boolean
        Get
            Dim sVal As String = ""
            sVal = CType(Base.ReadString(EncodedStrings.Decode(954764), EncodedStrings.Decode(954774)), String)
            '2022.07.12 미니 프린터 이슈 관련하여 ignorecase를 사용 하지 않는다.
            If sVal = EncodedStrings.Decode(954790) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(954798), EncodedStrings.Decode(954808), CType(IIf(Value, EncodedStrings.Decode(954824), EncodedStrings.Decode(954834)), String))
        End Set
    End Property
    ''' <summary>
    ''' Written with the same two-value IIf pattern, and read as True unless the stored text equals
    ''' the single off marker.
    ''' </summary>
    Public Property PrtIpgumList() As Boolean
        Get
            If Base.ReadString(EncodedStrings.Decode(954842), EncodedStrings.Decode(954852)) <> EncodedStrings.Decode(954872) Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(954880), EncodedStrings.Decode(954890), CType(IIf(Value, EncodedStrings.Decode(954910), EncodedStrings.Decode(954920)), String))
        End Set
    End Property
    ''' <summary>
    ''' Same default-on rule as PrtIpgumList under its own key.
    ''' </summary>
    Public Property PrtJan() As Boolean
        Get
            If Base.ReadString(EncodedStrings.Decode(954928), EncodedStrings.Decode(954938)) <> EncodedStrings.Decode(954954) Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(954962), EncodedStrings.Decode(954972), CType(IIf(Value, EncodedStrings.Decode(954988), EncodedStrings.Decode(954998)), String))
        End Set
    End Property
    ''' <summary>
    ''' An empty stored title is replaced by a fixed default on read; the setter stores the value
    ''' verbatim.
    ''' </summary>
    Public Property RecieptTitle() As String
        Get
            Dim sVal As String
            sVal = CType(Base.ReadString(EncodedStrings.Decode(955006), EncodedStrings.Decode(955016)), String)
            If sVal = "" Then
                Return EncodedStrings.Decode(955032)
            Else
                Return sVal
            End If
        End Get
        Set(ByVal Value As String)
            Base.WriteString(EncodedStrings.Decode(955046), EncodedStrings.Decode(955056), Value)
        End Set
    End Property
    ''' <summary>
    ''' IsNumeric guards CInt, so blank or non-numeric text gives 0. CInt rounds to even, so "2.5"
    ''' reads as 2 and "3.5" as 4. Numeric text beyond Integer range, such as "3000000000", passes
    ''' IsNumeric but makes CInt throw OverflowException.
    ''' </summary>
    Public Property FreeCode() As Integer
        Get
            Dim sVal As String
            sVal = CType(Base.ReadString(EncodedStrings.Decode(955072), EncodedStrings.Decode(955082)), String)
            If IsNumeric(sVal) Then
                Return CInt(sVal)
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Integer)
            Base.WriteString(EncodedStrings.Decode(955096), EncodedStrings.Decode(955106), CType(Value, String))
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored printer name with no default, so an unset key comes back as whatever
    ''' ReadString returns.
    ''' </summary>
    Public Property PrtName() As String
        Get
            '장기 미사용으로 인한 함수화(stacktrace 압박)
            Return Base.ReadString(EncodedStrings.Decode(955120), EncodedStrings.Decode(955130)).ToString
        End Get
        Set(ByVal Value As String)
            '장기 미사용으로 인한 함수화(stacktrace 압박)
            Base.WriteString(EncodedStrings.Decode(955148), EncodedStrings.Decode(955158), Value)
        End Set
    End Property
    ''' <summary>
    ''' Parsed with the same IsNumeric and CInt rule as FreeCode, so a missing or malformed margin
    ''' reads as 0.
    ''' </summary>
    Public Property PrtTopMargin() As Integer
        Get
            Dim sVal As String
            sVal = CType(Base.ReadString(EncodedStrings.Decode(955176), EncodedStrings.Decode(955186)), String)
            If IsNumeric(sVal) Then
                Return CInt(sVal)
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Integer)
            Base.WriteString(EncodedStrings.Decode(955216), EncodedStrings.Decode(955226), CType(Value, String))
        End Set
    End Property
    ''' <summary>
    ''' Same parsing as PrtTopMargin under its own key, giving 0 on non-numeric text.
    ''' </summary>
    Public Property PrtLeftMargin() As Integer
        Get
            Dim sVal As String
            sVal = CType(Base.ReadString(EncodedStrings.Decode(955256), EncodedStrings.Decode(955266)), String)
            If IsNumeric(sVal) Then
                Return CInt(sVal)
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Integer)
            Base.WriteString(EncodedStrings.Decode(955298), EncodedStrings.Decode(955308), CType(Value, String))
        End Set
    End Property
    ''' <summary>
    ''' Default-on like PrtJan: only the exact off marker reads as False.
    ''' </summary>
    Public Property PrtDirect() As Boolean
        Get
            If Base.ReadString(EncodedStrings.Decode(955340), EncodedStrings.Decode(955350)) = EncodedStrings.Decode(955372) Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(955380), EncodedStrings.Decode(955390), CType(IIf(Value, EncodedStrings.Decode(955412), EncodedStrings.Decode(955422)), String))
        End Set
    End Property
    ''' <summary>
    ''' Reversed from the printer flags above: this is True only when the stored text equals one
    ''' exact marker, so any other value reads as False.
    ''' </summary>
    Public Property PrtMemo() As Boolean
        Get
            If Base.ReadString(EncodedStrings.Decode(955430), EncodedStrings.Decode(955440)) = EncodedStrings.Decode(955458) Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(955468), EncodedStrings.Decode(955478), CType(IIf(Value, EncodedStrings.Decode(955496), EncodedStrings.Decode(955506)), String))
        End Set
    End Property
    ''' <summary>
    ''' Same default-off rule as PrtMemo under its own key.
    ''' </summary>
    Public Property PrtMemo2() As Boolean
        Get
            If Base.ReadString(EncodedStrings.Decode(955514), EncodedStrings.Decode(955524)) = EncodedStrings.Decode(955544) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(955554), EncodedStrings.Decode(955564), CType(IIf(Value, EncodedStrings.Decode(955584), EncodedStrings.Decode(955594)), String))
        End Set
    End Property


    ''' <summary>
    ''' Default-on: only the exact off marker makes this False.
    ''' </summary>
    Public Property PrtKjMemo() As Boolean
        ' 처방 기존 내용 [Rx] 을 출력할 것인가?
        Get
            If Base.ReadString(EncodedStrings.Decode(955602), EncodedStrings.Decode(955618)) = EncodedStrings.Decode(955640) Then
                Return False
            Else
                Return True
            End If

        End Get
        Set(ByVal Value As Boolean)
            Base.WriteString(EncodedStrings.Decode(955648), EncodedStrings.Decode(955664), CType(IIf(Value, EncodedStrings.Decode(955686), EncodedStrings.Decode(955696)), String))
        End Set
    End Property
    ''' <summary>
    ''' Kept in a file beside the program rather than in the INI. Each access opens the file again,
    ''' so a read reflects the last write.
    ''' </summary>
    Public Property KJMemo() As String
        Get
            KJMemo = CType(ReadMemoFile(EncodedStrings.Decode(955704)), String)
        End Get
        Set(ByVal Value As String)
            WriteMemoFile(EncodedStrings.Decode(955720), Value)
        End Set
    End Property
    ''' <summary>
    ''' File-backed like KJMemo. The getter returns the text with a separator appended after every
    ''' line, as built by ReadMemoFile.
    ''' </summary>
    Public Property MiniMemo() As String
        Get
            Dim sMemo As String = ReadMemoFile(EncodedStrings.Decode(955736))
            Return sMemo
        End Get
        Set(ByVal Value As String)
            WriteMemoFile(EncodedStrings.Decode(955750), Value)
        End Set
    End Property
    ''' <summary>
    ''' Same file round trip as MiniMemo under a different name.
    ''' </summary>
    Public Property MiniMemo2() As String
        Get
            Dim sMemo As String = ReadMemoFile(EncodedStrings.Decode(955764))
            Return sMemo
        End Get
        Set(ByVal Value As String)
            WriteMemoFile(EncodedStrings.Decode(955778), Value)
        End Set
    End Property

    ''' <summary>
    ''' Maps the memo name to a file name, falling back to a default file for unknown names, then
    ''' writes the value to that file under Application.StartupPath. The mapping must stay in step
    ''' with ReadMemoFile, or a memo will not read back from the file it was written to.
    ''' </summary>
    Private Sub WriteMemoFile(ByVal gfsFileName As String, ByVal mfsValue As String)
        'MiniMemo, KJMemo 저장관련 함수
        Dim sTmpFileName As String = ""
        Select Case gfsFileName
            Case EncodedStrings.Decode(955792)
                sTmpFileName = EncodedStrings.Decode(955806)
            Case EncodedStrings.Decode(955832)
                sTmpFileName = EncodedStrings.Decode(955846)
            Case Else
                sTmpFileName = EncodedStrings.Decode(955874)
        End Select
        ' FileMode.Create empties an existing file first, so the write replaces the old memo.
        ' FileShare.None keeps other opens out until Close.
        Dim WriteFS As FileStream = New FileStream(Application.StartupPath & EncodedStrings.Decode(955900) & sTmpFileName, FileMode.Create, FileAccess.Write, FileShare.None)
        ' Encoding.Default is the system's ANSI code page, the same encoding ReadMemoFile reads
        ' with, so non-ASCII memo text round-trips under the same machine settings.
        Dim WriteSW As StreamWriter = New StreamWriter(WriteFS, System.Text.Encoding.Default)
        WriteSW.Write(mfsValue)
        ' Closing the writer flushes it and also closes the FileStream beneath it.
        WriteSW.Close()
    End Sub

    ''' <summary>
    ''' Picks the file with the same kind of name mapping as WriteMemoFile and returns its whole
    ''' content, rebuilt line by line.
    ''' </summary>
    Private Function ReadMemoFile(ByVal puFileName As String) As String
        Dim gfsFileName As String
        Select Case puFileName
            Case EncodedStrings.Decode(955906)
                gfsFileName = EncodedStrings.Decode(955920)
            Case EncodedStrings.Decode(955946)
                gfsFileName = EncodedStrings.Decode(955960)
            Case Else
                gfsFileName = EncodedStrings.Decode(955988)
        End Select


        ' OpenOrCreate makes an empty file when none exists, so a memo that was never saved reads
        ' back as an empty string instead of throwing FileNotFoundException.
        Dim ReadFS As New FileStream(Application.StartupPath & EncodedStrings.Decode(956014) & gfsFileName, FileMode.OpenOrCreate, FileAccess.Read)
        Dim ReadSW As New StreamReader(ReadFS, System.Text.Encoding.Default)
        Dim tmp As String = ""
        ReadSW.BaseStream.Seek(0, SeekOrigin.Begin)
        ' Peek returns -1 at the end of the stream, so the loop stops after the last line.
        ' ReadLine drops each line ending, and the decoded separator is added after every line,
        ' including the last. For content "a", CRLF, "b", the result is a, separator, b,
        ' separator.
        While ReadSW.Peek() > -1
            tmp &= ReadSW.ReadLine() & EncodedStrings.Decode(956020)
        End While
        ' Closing the reader also closes ReadFS.
        ReadSW.Close()
        Return tmp

    End Function
End Class
