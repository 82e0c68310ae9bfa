Option Strict Off
Option Explicit On
Imports DzNet
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Management

Partial Module util
    ''' <summary>
    ''' Calls strt once for each of "(", ")" and "]", each time with an empty replacement, and
    ''' returns what is left. No other characters are passed, so hyphens, spaces and "[" are not
    ''' touched here.
    ''' </summary>
    Public Function F전화숫자만(ByVal p전화 As String) As String
        p전화 = strt(p전화, "(", "")
        p전화 = strt(p전화, ")", "")
        p전화 = strt(p전화, "]", "")
        Return p전화
    End Function
    Public Function F인쇄시각(ByVal p전체페이지 As Integer) As String
        Dim 시간 As String
        Dim hh, mm As String

        시간 = drLEFT(TIME(False, True), 5)
        hh = SUBS(시간, 1, 2)
        mm = SUBS(시간, 4, 2)

        시간 = IIf(Val(hh) < 12, hh & mm & "AM", IIf(Val(hh) = 12, hh & mm & "PM", STRZERO(Val(hh) - 12, 2) & mm & "PM"))

        ' Stores the setting in the shared cfgDATETIME as well as using it here. Only the value 0
        ' produces text; any other value falls through to the empty return at the end.
        cfgDATETIME = cfg숫자("인쇄시각표시정보")
        Select Case cfgDATETIME
            Case 0
                ' A total of -1 means the total is unknown, so "of n" is left out. For example,
                ' page 3 of 10 ends in "Page:3 of 10".
                If p전체페이지 = -1 Then
                    Return STRT(DTOC(x가상시계, False, 0), "-", "") & " " & 시간 & "  Page:" & PSTR(Page)
                Else
                    Return STRT(DTOC(x가상시계, False, 0), "-", "") & " " & 시간 & "  Page:" & PSTR(Page) & " of " & PSTR(p전체페이지)
                End If
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Maps old account codes 20 through 31 to their current codes; any other code comes back
    ''' unchanged. The mapping must be applied only once per code: 22 becomes 24, but a second pass
    ''' would turn 24 into 44.
    ''' </summary>
    Public Function F옛날계정(ByVal oldkind As Integer) As Integer
        Select Case oldkind
            Case 20
                Return 22
            Case 21
                Return 23
            Case 22
                Return 24
            Case 23
                Return 26
            Case 24
                Return 44
            Case 25
                Return 45
            Case 26
                Return 30
            Case 27
                Return 37
            Case 28
                Return 32
            Case 29
                Return 34
            Case 30
                Return 35
            Case 31
                Return 36
            Case Else
                Return oldkind
        End Select

    End Function
    ''' <summary>
    ''' Searches sheet 0 row by row from p시작라인, checking every column of each row. It returns the
    ''' first row where any cell matches, or -1. With is중간문자검색 set, a positive drAT result counts as
    ''' a match; otherwise the cell text must equal the search string exactly.
    ''' </summary>
    Public Function FSCAN(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal c검색문자열 As String, ByVal is중간문자검색 As Boolean, ByVal p시작라인 As Integer) As Integer
        Dim i, j As Integer

        Dim V As SheetView = fp.Sheets(0)
        For i = p시작라인 To V.RowCount - 1
            For j = 0 To V.ColumnCount - 1
                If is중간문자검색 Then
                    If drAT(c검색문자열, V.Cells(i, j).Text, False) > 0 Then
                        V = Nothing
                        Return i
                    End If
                Else
                    If V.Cells(i, j).Text = c검색문자열 Then
                        V = Nothing
                        Return i
                    End If
                End If
            Next
        Next
        V = Nothing
        Return -1
    End Function
    ''' <summary>
    ''' Same row search as the overload above, but it looks at only one column, n검색컬럼. With every
    ''' optional argument omitted, it looks for an exact match in column 0 from row 0.
    ''' </summary>
    Public Function FSCAN(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal c검색문자열 As String, Optional ByVal n검색컬럼 As Integer = 0, Optional ByVal is중간문자검색 As Boolean = False, Optional ByVal p시작라인 As Integer = 0) As Integer
        Dim i As Integer

        With fp.Sheets(0)
            For i = p시작라인 To .RowCount - 1
                If is중간문자검색 Then
                    If drAT(c검색문자열, .Cells(i, n검색컬럼).Text, False) > 0 Then
                        Return i
                    End If
                Else
                    If .Cells(i, n검색컬럼).Text = c검색문자열 Then
                        Return i
                    End If
                End If
            Next
        End With
        Return -1
    End Function
    ''' <summary>
    ''' Always starts at row 0 and compares the late-bound cell Value with the integer. Under VB
    ''' rules, an empty cell's Nothing compares equal to 0, so searching for 0 can return the first
    ''' empty row.
    ''' </summary>
    Public Function FnumSCAN(ByVal fp As FarPoint.Win.Spread.FpSpread, ByVal n검색정수 As Integer, Optional ByVal n검색컬럼 As Integer = 0) As Integer
        Dim i As Integer
        With fp.Sheets(0)
            For i = 0 To .RowCount - 1
                If .Cells(i, n검색컬럼).Value = n검색정수 Then
                    Return i
                End If
            Next
        End With
        Return -1
    End Function
    ''' <summary>
    ''' Compares only as many leading characters as the search string has, using the header's first
    ''' row. A header "금액합계" therefore matches the key "금액", and the leftmost matching column wins.
    ''' </summary>
    Public Function HSCAN(ByVal fpS As SheetView, ByVal c검색문자열 As String) As Integer
        Dim i As Integer
        Dim n검색길이 As Integer = c검색문자열.Length
        For i = 0 To fpS.ColumnCount - 1
            If drLEFT(fpS.ColumnHeader.Cells(0, i).Text, n검색길이) = drLEFT(c검색문자열, n검색길이) Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Same prefix match as the sheet overload. Here it runs down the first dimension of the array
    ''' and compares element (i, 0) of each row.
    ''' </summary>
    Public Function HSCAN(ByVal spFIELD(,) As String, ByVal c검색문자열 As String) As Integer
        Dim i As Integer
        Dim n검색길이 As Integer = c검색문자열.Length
        For i = 0 To spFIELD.GetUpperBound(0)
            If drLEFT(spFIELD(i, 0), n검색길이) = drLEFT(c검색문자열, n검색길이) Then
                Return i
            End If
        Next
        Return -1
    End Function
    Public Function LSCAN(ByVal al As ArrayList, ByVal c검색문자열 As String, Optional ByVal n검색컬럼 As Integer = 0) As Integer
        Dim i As Integer
        For i = 0 To al.Count - 1
            ' Each list item must be indexable by n검색컬럼. The access is late-bound, so a
            ' non-indexable item fails at run time, not at compile time.
            If al(i)(n검색컬럼) = c검색문자열 Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Builds the notice form, sets its auto-close timer and shows it. The caller always gets the
    ''' form back, so a non-modal notice can be closed later.
    ''' </summary>
    Public Function SIGN(ByVal cMsg As String, Optional ByVal nSec As Decimal = 2, Optional ByVal cTit As String = "[안내]", Optional ByVal cModal As Boolean = True, Optional ByVal is숨기기 As Boolean = False, Optional ByVal is엔터이벤트등 As Boolean = True) As frmSIGN
        Dim f As New frmSIGN()
        f.is엔터이벤트등 = is엔터이벤트등
        f.lb안내.Text = cMsg
        f.Text = cTit
        If nSec <= 0 Then
            f.Timer1.Stop()
        Else
            ' Converts seconds to timer milliseconds, so the default 2 gives 2000 and 1.5 gives
            ' 1500. A value of zero or less stops the timer, and the form then stays until it is
            ' closed some other way.
            f.Timer1.Interval = nSec * 1000
            f.Timer1.Start()
        End If
        f.TopMost = True
        If is숨기기 Then
            f.Visible = False
        End If
        If cModal Then
            ' A modal call returns only after the form closes. The non-modal branch instead shows
            ' the form and runs DoEvents so it is painted before the caller carries on.
            f.ShowDialog()
        Else
            f.Show()
            System.Windows.Forms.Application.DoEvents()
        End If

        Return f
    End Function
    Public Function F서비스모드() As Boolean
        Dim PassInput1 As PassInput

        PassInput1 = New PassInput
        PassInput1.ShowDialog()
        ' The result is whatever the password form left in cReturn after its modal dialog closed.
        F서비스모드 = PassInput1.cReturn
    End Function
    Public Function cfg_vbCrLf(ByVal cField As String, ByVal cWrite As String) As String
        ' CRLF pairs are replaced before lone LFs. If the order were reversed, each pair would
        ' leave a bare CR behind its LF marker.
        If drAT(vbCrLf, cWrite, False) > 0 Then
            cWrite = strt(cWrite, vbCrLf, "!@#")
        End If
        If drAT(vbLf, cWrite, False) > 0 Then
            cWrite = strt(cWrite, vbLf, "!@$")
        End If
        Return cfg(cField, cWrite)
    End Function
    Public Function cfg(ByVal cField As String, ByVal cWrite As String) As String
        ' Keys are cut to 10 characters before writing; cfgRead and cfg숫자 cut them the same way,
        ' so long names still meet.
        cField = drLEFT(cField, 10)
        ' An empty key names no setting (as in cfgRead): nothing is written.
        If cField.Trim = "" Then Return ""

        ' Creates the shared INI object on first use. cfgRead opens the same file under a
        ' lower-case name, which Windows treats as the same file, so whichever runs first creates
        ' it.
        If config.ini Is Nothing Then
            config.ini = New Dr_ini(System.Windows.Forms.Application.StartupPath & "\Dr200.INI") '여기서 쓸때
        End If
        ' A Nothing value writes nothing and returns "", but the INI object has already been
        ' created by then.
        If cWrite Is Nothing Then
            Return ""
        End If
        ' Strips the section name out of the value, then writes it under the upper-cased key in
        ' the "사용환경설정" section. The value returned is the text actually written.
        If drAT("사용환경설정", cWrite, False) > 0 Then cWrite = strt(cWrite, "사용환경설정", "")
        config.ini.WriteDS("사용환경설정", cField.ToUpper, cWrite)
        Return cWrite
    End Function
    Public Function cfgRead_vbCrLf(ByVal cField As String, Optional ByVal cWriteDefault As String = "", Optional ByVal cID As String = "", Optional ByVal isLF제거 As Boolean = False) As String
        Dim cReturn As String

        cReturn = cfgRead(cField, cWriteDefault, cID)
        ' Only CRLF pairs are changed: they are removed when isLF제거 is set and turned into bare
        ' LFs otherwise. Values without CRLF come back as read.
        If drAT(vbCrLf, cReturn, False) > 0 Then
            If isLF제거 Then
                cReturn = strt(cReturn, vbCrLf, "")
            Else
                cReturn = strt(cReturn, vbCrLf, vbLf)
            End If
        End If
        Return cReturn
    End Function
    Public Function cfgRead(ByVal cField As String, Optional ByVal cWriteDefault As String = "", Optional ByVal cID As String = "") As String
        Dim rowId As Integer

        If cField.Trim = "" Then Return ""
        If config.ini Is Nothing Then
            config.ini = New Dr_ini(System.Windows.Forms.Application.StartupPath & "\dr200.ini") '여기서 읽을때
        End If
        cField = drLEFT(cField, 10)
        ' Chooses the per-user key. "종합", or a field that is not a per-user item, clears the ID;
        ' otherwise an empty ID becomes config.xID.
        If cID = "종합" OrElse config.ini.is사용환경항목(cField) = False Then
            cID = ""
        Else
            If cID = "" Then
                cID = config.xID
            End If
        End If

        If config.ini.dt.Rows.Count > 0 Then
            rowId = -1
            Try
                ' DataView.Find throws when no sort key is set, so an empty Sort is checked first.
                ' In that case a log line is written and rowId stays -1.
                If config.ini.dv.Sort = "" Then
                    DebugToFile("정렬설정안됨 ." & cField, False)
                Else
                    ' Tries the composite key "field|ID" first, then the plain field, so a
                    ' per-user row overrides the shared one.
                    If cID <> "" Then
                        rowId = config.ini.dv.Find(cField & "|" & cID)
                    End If
                    If rowId = -1 Then
                        rowId = config.ini.dv.Find(cField)
                    End If
                End If
            Catch ex As Exception
                ' Any failure during the lookup is logged, and rowId stays -1. That sends the read
                ' to the INI file below.
                DebugToFile("정렬설정안됨_CATCH ." & cField, False)
            End Try

            If rowId > -1 Then
                ' A table hit returns pCONTENT, turned into a string by NullToStr. A miss, or an
                ' empty table, reads the INI section with cWriteDefault as its default.
                Return NullToStr(config.ini.dv(rowId)("pCONTENT"))
            Else
                Return config.ini.Read("사용환경설정", cField.ToUpper, cWriteDefault)
            End If
        Else
            Return config.ini.Read("사용환경설정", cField.ToUpper, cWriteDefault)
        End If
    End Function
    Public Function cfg숫자(ByVal cField As String, Optional ByVal cWriteDefault As String = "0", Optional ByVal cID As String = "") As Decimal
        If cField.Trim = "" Then Return 0
        ' Fills in config.xID before calling cfgRead. cfgRead still clears it for fields that are
        ' not per-user items.
        If cID = "" Then
            cID = config.xID
        End If
        cField = drLEFT(cField, 10)
        Dim Value = cfgRead(cField, cWriteDefault, cID).Trim
        ' The trimmed text, whose default is "0", is converted by drVAL, so an unset field reads
        ' as 0.
        Return drVAL(Value, True)
    End Function
    Public Function F이지팩스실행폴더() As String
        Dim ret As String

        ret = cfgRead("이지팩스폴더명").Trim
        ' An empty setting falls back to XDIR. A set path without a trailing backslash gets one,
        ' and the fixed value is saved, so "C:\Fax" is stored back as "C:\Fax\".
        If ret = "" Then
            ret = XDIR
        Else
            If drRIGHT(ret, 1) <> "\" Then
                ret = ret & "\"
                cfg("이지팩스폴더명", ret)
            End If
        End If
        Return ret
    End Function
    Public Function cfg팩스(ByVal ini파일 As String, ByVal section As String, ByVal cField As String, Optional ByVal cWrite As String = "$Nothing$") As String
        Dim 팩스실행폴더 As String
        Dim ini As Dr_ini

        cField = drLEFT(cField, 10)

        팩스실행폴더 = F이지팩스실행폴더()
        ini파일 = 팩스실행폴더 & ini파일
        ' Opens a fresh Dr_ini on the fax folder plus ini파일 on every call, so nothing is cached
        ' between calls.
        ini = New Dr_ini(ini파일)

        ' The "$Nothing$" default marks a read. Any other value, including "", is written, and the
        ' call then returns "".
        If cWrite = "$Nothing$" Then
            cfg팩스 = ini.Read표준(section, cField.ToUpper, "")
        Else
            ini.Write(section, cField.ToUpper, cWrite)
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Does the same per-user lookup as cfgRead, but against the ini passed in. It has no check for
    ''' an unsorted view, so that ini's dv must already have its sort key before Find is called.
    ''' </summary>
    Public Function cfg자유(ini As Dr_ini, ByVal cField As String, Optional ByVal cWriteDefault As String = "", Optional ByVal cID As String = "") As String
        Dim rowId As Integer

        If cField.Trim = "" Then Return ""
        cField = drLEFT(cField, 10)
        If cID = "종합" OrElse ini.is사용환경항목(cField) = False Then
            cID = ""
        Else
            If cID = "" Then
                cID = config.xID
            End If
        End If

        If ini.dt.Rows.Count > 0 Then
            rowId = -1
            If cID <> "" Then
                rowId = ini.dv.Find(cField & "|" & cID)
            End If
            If rowId = -1 Then
                rowId = ini.dv.Find(cField)
            End If

            If rowId > -1 Then
                Return NullToStr(ini.dv(rowId)("pCONTENT"))
            Else
                Return ini.Read("사용환경설정", cField.ToUpper, cWriteDefault)
            End If
        Else
            Return ini.Read("사용환경설정", cField.ToUpper, cWriteDefault)
        End If
    End Function
    Public Function 하드디스크번호() As String
        Dim Vsn As Long = 0
        Dim MaxLen As Long

        Dim VBuf As String = SPACE(1024)
        Dim FSBuf As String = SPACE(1024)
        Dim FSFlags As Long
        Dim s As String

        s = "C:\"
        ' A zero return from GetVolumeInformation means the volume could not be read. In that case
        ' the user sees a message and the result is "". Otherwise the C: drive serial number is
        ' returned as text.
        If GetVolumeInformation(s, VBuf, LEN(VBuf), Vsn, MaxLen, FSFlags, FSBuf, LEN(FSBuf)) = 0 Then
            MsgBox("하드디스크를 읽을 수 없습니다 관리자에게 문의하세요", MsgBoxStyle.OkOnly)
            하드디스크번호 = ""
        Else
            하드디스크번호 = Vsn
        End If
    End Function
    Public Function DATAREAD2(ByVal c메시지 As String, ByRef cGet1 As Object, ByRef cGet2 As Decimal, ByVal cPic As String) As Boolean
        Dim f As New frmDATAREAD
        f.c메시지 = c메시지
        ' Both values are copied into the form and read back after it closes. They are read back
        ' whether or not the user confirmed, and the return value is True only for OK.
        f.cGet1 = cGet1
        f.cGet2 = cGet2
        f.ShowDialog()
        cGet1 = f.cGet1
        cGet2 = f.cGet2
        If f.DialogResult = DialogResult.OK Then
            f.Dispose()
            Return True
        Else
            f.Dispose()
            Return False
        End If
    End Function
    Public Function DATAREAD숫자(ByVal c메시지 As String, ByRef cGet As Decimal, ByVal cPic As String) As Boolean
        Dim f As New DATAREAD1

        f.c메시지 = c메시지
        ' Only whether cPic is empty matters here. A non-empty cPic formats the start value
        ' through TRG with xxPICGUM.
        If cPic = "" Then
            f.cGet = cGet
        Else
            f.cGet = TRG(cGet, xxPICGUM)
        End If
        f.ShowDialog()
        ' The form's text is converted by drVAL and written to cGet even when the dialog was
        ' cancelled.
        cGet = drVAL(f.cGet, True)
        If f.DialogResult = DialogResult.OK Then
            f.Dispose()
            Return True
        Else
            f.Dispose()
            Return False
        End If
    End Function

    Public Function DATAREAD휴폐업(ByRef cGet As String) As Boolean
        Dim f As New 휴폐업조회

        ' Same copy-in, modal show and copy-back pattern as the other input dialogs. The result is
        ' True only when the form closed with OK.
        f.cGet = cGet
        f.ShowDialog()
        cGet = f.cGet
        If f.DialogResult = DialogResult.OK Then
            f.Dispose()
            Return True
        Else
            f.Dispose()
            Return False
        End If
    End Function


    Public Function DATAREAD문자(ByVal c메시지 As String, ByRef cGet As String) As Boolean
        Dim f As New DATAREAD1

        f.c메시지 = c메시지
        ' The edited text replaces cGet whatever button closed the form. Callers should check the
        ' return value before using it.
        f.cGet = cGet
        f.ShowDialog()
        cGet = f.cGet
        If f.DialogResult = DialogResult.OK Then
            f.Dispose()
            Return True
        Else
            f.Dispose()
            Return False
        End If
    End Function
    Public Sub MSGSTOP(ByVal cText As String, Optional ByVal cCaption As String = "[주의]")
        MessageBox.Show(cText, cCaption, MessageBoxButtons.OK, MessageBoxIcon.Stop)
    End Sub
    Public Function MSGNOYES(ByVal cText As String, Optional ByVal cCaption As String = "[선택하세요]") As Boolean
        Dim result As DialogResult
        ' Button2 makes No the default, so pressing Enter answers No. MSGYESNO below differs only
        ' in defaulting to Yes.
        result = MessageBox.Show(cText, cCaption, MessageBoxButtons.YesNo,
              MessageBoxIcon.Question, _
              MessageBoxDefaultButton.Button2)
        Return result = DialogResult.Yes
    End Function
    Public Function MSGYESNO(ByVal cText As String, Optional ByVal cCaption As String = "[선택하세요]") As Boolean
        Dim result As DialogResult

        result = MessageBox.Show(cText, cCaption, _
              MessageBoxButtons.YesNo, _
              MessageBoxIcon.Question, _
              MessageBoxDefaultButton.Button1)

        Return result = DialogResult.Yes
    End Function
    Public Function is한글포함(ByVal pTEM As String) As Boolean
        Dim i As Integer

        For i = 0 To LEN(pTEM) - 1
            ' Asc gives negative values for double-byte characters in the system code page. Any
            ' such character makes the result True, and a string without one leaves the default
            ' False.
            If (Asc(pTEM.Substring(i, 1)) < 0) Then
                is한글포함 = True
                Exit Function
            End If
        Next
    End Function
    Public Function prtLEN(ByVal pTEM As String) As Integer
        Dim pRETURN As Integer
        Dim i As Integer

        pRETURN = 0
        For i = 0 To LEN(pTEM) - 1

            ' Counts print width: one column for a non-negative Asc value and two for a negative
            ' one. For example, "AB가" measures 4.
            If (Asc(pTEM.Substring(i, 1)) >= 0) Then
                pRETURN = pRETURN + 1
            Else
                pRETURN = pRETURN + 2
            End If

        Next
        prtLEN = pRETURN

    End Function
    Public Function al한글쪼개기(ByVal p문자열 As String, ByVal p쪼갤글자수 As Integer) As ArrayList
        Dim 리턴 As New ArrayList
        Dim 한줄 As String = ""
        Dim ch As Char
        Dim chSize As Integer

        Dim 줄n As Integer = 0

        For j1 As Integer = 0 To p문자열.Length - 1
            ch = p문자열.Substring(j1, 1)
            If Asc(ch) >= 0 Then
                chSize = 1  '영문
            Else
                chSize = 2  '한글
            End If
            ' Fills lines up to p쪼갤글자수 width units. A character that would overflow starts the
            ' next line, and one that fills the line exactly closes it. With a limit of 5, "AB가나"
            ' gives "AB가" (width 4) and then "나".
            If 줄n + chSize > p쪼갤글자수 Then
                리턴.Add(한줄)
                한줄 = ch
                줄n = chSize
            ElseIf 줄n + chSize = p쪼갤글자수 Then
                리턴.Add(한줄 & ch)
                한줄 = ""
                줄n = 0
            Else
                한줄 &= ch
                줄n = 줄n + chSize
            End If
        Next
        ' Adds the last partly filled line. An empty input returns an empty list.
        If 한줄 <> "" Then
            리턴.Add(한줄)
        End If
        Return 리턴
    End Function
End Module
