Imports System.IO
Imports System.Data.OleDb
Imports Privelia.util
Imports VelnoLia.MODELL
Imports System.Runtime.InteropServices
Imports System.ServiceProcess 'service 업뎃 MODIFY 2011.01.05 자동
Imports System.Net.NetworkInformation 'Mac Adress

Partial Public Class SetupASP
    Inherits System.Windows.Forms.Form

#Region " Application "

    ''' <summary>
    ''' Supports a setup form step: it tests a database login, reads and writes install settings,
    ''' checks and widens table columns, builds a machine identifier and places desktop shortcuts.
    ''' F서버테스트, BeTable and Table알트DB all open connections from ConnStr, and the login test calls
    ''' DB연결 before building its connection. cfg creates one shared ini object from the
    ''' install-folder text box and reuses it. CPU tries MacAddress2008 first and falls back to
    ''' IPAddress when that throws. While allz has locked the inputs, tmBar copies n프로그래스값
    ''' into pbarSUB.
    ''' </summary>
    Dim c접속정보 As String
    ''' <summary>
    ''' Progress value that tmBar_Tick copies into pbarSUB. It is only read in this code.
    ''' </summary>
    Dim n프로그래스값 As Integer
    Dim frm설치도움말 As HelpInstall

#End Region

#Region " Functions "

    ''' <summary>
    ''' Returns True only when a connection built from ConnStr opens. Passing is메시지 = False runs the
    ''' test silently, so a caller can check the login without any success or error dialogs.
    ''' </summary>
    Public Function F서버테스트(Optional ByVal is메시지 As Boolean = True) As Boolean
        Dim objConn As OleDbConnection
        Dim ex As Exception

        ' All four login fields must be non-blank after trimming. Uses Or, so every field is
        ' evaluated, and the empty case shows its message only when is메시지 is True.
        If tb데이타소스.Text.Trim = "" Or tb데이타베이스.Text.Trim = "" Or tb아이디.Text.Trim = "" Or tb패스워드.Text.Trim = "" Then
            If is메시지 = True Then
                MsgBox(ObfuscatedStrings.Decode(3111026), MsgBoxStyle.Critical, "확인요망")
            End If
            Return False
        End If

        ' The wait cursor is reset to Arrow on both the failure path and the success path, so
        ' every return after this point restores it.
        Me.Cursor = Cursors.WaitCursor
        '
        Call DB연결()
        '
        objConn = New OleDbConnection(ConnStr)
        '
        Try
            ' Opening the connection is the whole test. No query is run, and the connection is
            ' closed straight away on success.
            objConn.Open()
        Catch ex
            Me.Cursor = Cursors.Arrow
            If is메시지 = True Then
                MsgBox(ex.Message, MsgBoxStyle.Critical, "서버접속테스트 오류")
            End If
            Return False
        End Try
        objConn.Close()
        '
        Me.Cursor = Cursors.Arrow
        If is메시지 = True Then
            MsgBox(ObfuscatedStrings.Decode(3111090), MsgBoxStyle.Information, "테스트성공")
        End If
        Return True
    End Function

#End Region

#Region " 1.INI Function "

    ''' <summary>
    ''' Reads a setting when cWrite is empty and writes it otherwise. Because of this, an empty
    ''' string can never be written: passing "" turns the call into a read. The key is passed
    ''' through drLEFT with 10 and then upper-cased before use.
    ''' </summary>
    Public Function cfg(ByVal cField As String, _
            Optional ByVal cWrite As String = "") As String
        cField = drLEFT(cField, 10)
        ' The ini object is built once, from lb설치폴더.Text at the first call. Later edits to the
        ' install folder do not change which file is used.
        If ini Is Nothing Then
            ini = New Dr_ini(lb설치폴더.Text & ObfuscatedStrings.Decode(3111148))
        End If
        ' In the read branch cWrite is "", so it is also the default value handed to ini.Read.
        If cWrite = "" Then
            Return ini.Read(ObfuscatedStrings.Decode(3111166), cField.ToUpper, cWrite)
        Else
            ini.WriteDS(ObfuscatedStrings.Decode(3111182), cField.ToUpper, cWrite)
            Return ""
        End If
    End Function

#End Region

#Region " 2.프로그래스 Logic "

    ''' <summary>
    ''' a = False disables every input group and button, shows the page-progress panel and hides the
    ''' start-button panel. a = True reverses all of this, so callers must pair the two calls around
    ''' long work.
    ''' </summary>
    Private Sub allz(ByVal a As Boolean)
        ck개인용.Enabled = a
        gb제품선택.Enabled = a
        gb제품번호.Enabled = a
        gb데이타베이스.Enabled = a
        gb설치폴더.Enabled = a
        gbMDB설치폴더.Enabled = a
        bt첫페이지로.Enabled = a
        bt다음버튼.Enabled = a
        bt설치시작.Enabled = a
        pn페이지진행.Visible = Not a
        pn설치시작버튼.Visible = a
    End Sub
    '
    Private Sub tmBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmBar.Tick
        ' ProgressBar.Value throws when set above Maximum. Values past Maximum are skipped, which
        ' leaves the bar at its last in-range value.
        If pbarSUB.Maximum >= n프로그래스값 Then
            pbarSUB.Value = n프로그래스값
        End If
    End Sub

#End Region

#Region " etc Function "

    ''' <summary>
    ''' In MDB mode the answer depends only on whether a file exists in lbMDB폴더, and cTable is
    ''' ignored. Otherwise it asks the provider's Tables schema for a name matching cTable.ToUpper.
    ''' </summary>
    Public Function BeTable(ByVal cTable As String) As Boolean
        '
        c접속정보 = ObfuscatedStrings.Decode(3111198) & lbMDB폴더.Text & ObfuscatedStrings.Decode(3111292)
        '
        If rdMDB.Checked = True Then
            ' lbMDB폴더 is joined directly with the file name, which is why btMDB폴더_Click normalises
            ' the folder ending.
            If System.IO.File.Exists(lbMDB폴더.Text & ObfuscatedStrings.Decode(3111308)) Then
                Return True
            End If
            Return False
        End If
        '
        Dim objConn As System.Data.OleDb.OleDbConnection
        Dim dtschma As DataTable
        Dim i As Integer
        Dim e As Exception
        objConn = New OleDbConnection(ConnStr)
        Try
            objConn.Open()
            ' The restriction array follows the OleDb Tables schema order (catalog, schema, name,
            ' type), so only the fourth position, the table type, is filtered.
            dtschma = objConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, ObfuscatedStrings.Decode(3111324)})

            For i = 0 To dtschma.Rows.Count - 1
                ' Item 2 of each row is TABLE_NAME. The schema value is compared as it is and only
                ' cTable is upper-cased, so a match needs the stored name to equal that upper-case
                ' form.
                If CallByName(dtschma.Rows(i).ItemArray(2), ObfuscatedStrings.Decode(3111338), CallType.Get) = cTable.ToUpper Then
                    Return True
                End If
            Next
        Catch e
            ' Any failure, such as the open failing, is shown in a message box, and the function
            ' falls through to return False.
            MsgBox(e.Message)
        Finally
            objConn.Close()
        End Try
        Return False
    End Function
    '
    Private Sub Table알트DB(ByVal a테이블 As String, _
            ByVal a필드명 As String, _
            ByVal an길이 As Integer, _
            ByVal n타입 As Integer)
        ' Makes sure a column exists and is long enough. A missing table is ignored. An existing
        ' column is only widened, never shrunk or retyped. A missing column is added in one of
        ' three forms chosen by n타입.
        Dim objCmd As OleDbCommand
        Dim objConn As OleDbConnection
        Dim objTable As DataTable
        Dim objApda As OleDbDataAdapter
        Dim i As Integer
        Dim is테이블 As Boolean = False
        Dim is필드 As Boolean = False
        Dim c데이타타입 As String
        Dim n길이 As Integer
        c데이타타입 = ""
        '
        objConn = New OleDbConnection(ConnStr)
        objCmd = objConn.CreateCommand
        objTable = New DataTable
        objConn.Open()
        '
        Dim objSchema As DataTable = objConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, ObfuscatedStrings.Decode(3111356)})

        For i = 0 To objSchema.Rows.Count - 1
            If CallByName(objSchema.Rows(i).ItemArray(2), ObfuscatedStrings.Decode(3111370), CallType.Get) = a테이블.ToUpper Then
                is테이블 = True
                Exit For
            End If
        Next
        ' Leaves quietly when the table is absent, so callers can run this against databases that
        ' do not have the table yet.
        If is테이블 = False Then objConn.Close() : Exit Sub
        '
        objApda = New OleDbDataAdapter(ObfuscatedStrings.Decode(3111388) & a테이블, objConn)
        ' FillSchema with SchemaType.Source loads only column metadata, which provides each
        ' column's MaxLength and .NET DataType without reading rows.
        objApda.FillSchema(objTable, SchemaType.Source)
        '
        For i = 0 To objTable.Columns.Count - 1
            If objTable.Columns.Item(i).ColumnName.ToUpper = a필드명.ToUpper Then
                is필드 = True
                n길이 = objTable.Columns.Item(i).MaxLength
                c데이타타입 = objTable.Columns.Item(i).DataType.ToString.ToUpper
                Exit For
            End If
        Next
        'If 있으면 넓혀라 
        If is필드 = True Then
            Dim c타입 As String
            c타입 = ObfuscatedStrings.Decode(3111420)
            ' Only a column whose upper-cased .NET type name equals c타입 is considered for
            ' widening. Columns of any other type are left as they are.
            If c데이타타입 = c타입 Then
                ' Example: current length 50 with an길이 100 runs the alter command, while current
                ' 100 with an길이 50 does nothing.
                If n길이 < an길이 Then
                    objCmd.CommandText = ObfuscatedStrings.Decode(3111450) & a테이블 & ObfuscatedStrings.Decode(3111478) & a필드명 & ObfuscatedStrings.Decode(3111510) & an길이 & ObfuscatedStrings.Decode(3111534)
                    objCmd.ExecuteNonQuery()
                End If
            End If
            objConn.Close()
            Exit Sub
        End If

        '없으면 만들어라 
        Select Case n타입
            ' Chooses the add-column command by n타입. -1 includes an길이, 0 uses neither an길이 nor
            ' n타입, and any other value includes both an길이 and n타입.
            Case -1
                objCmd.CommandText = ObfuscatedStrings.Decode(3111540) & a테이블 & ObfuscatedStrings.Decode(3111568) & a필드명 & ObfuscatedStrings.Decode(3111582) & an길이 & ObfuscatedStrings.Decode(3111606)
            Case 0
                objCmd.CommandText = ObfuscatedStrings.Decode(3111612) & a테이블 & ObfuscatedStrings.Decode(3111640) & a필드명 & ObfuscatedStrings.Decode(3111654)
            Case Else
                objCmd.CommandText = ObfuscatedStrings.Decode(3111666) & a테이블 & ObfuscatedStrings.Decode(3111694) & a필드명 & ObfuscatedStrings.Decode(3111708) & an길이 & ObfuscatedStrings.Decode(3111730) & n타입 & ObfuscatedStrings.Decode(3111736)
        End Select
        objCmd.ExecuteNonQuery()
        objConn.Close()
    End Sub

    ''' <summary>
    ''' MacAddress2008 throws when no adapter passes its filters, because al.Item(0) on an empty
    ''' list raises ArgumentOutOfRangeException. That exception sends the call to IPAddress.
    ''' </summary>
    Public Function CPU() As String
        Try
            Return MacAddress2008()
        Catch ex As Exception
            Return IPAddress()
        End Try
    End Function

    ''' <summary>
    ''' Gives a 1-based position, with 0 meaning not found. Example: "b" in "abc" gives IndexOf 1,
    ''' so 2; a missing text gives -1 + 1 = 0.
    ''' </summary>
    Public Function drAT(ByVal cSEAR As String, ByVal cTEXT As String) As Integer
        '문자열찾기 변환
        '설명: 원하는 문자열의 자리를 찾아준다. 
        '입력:     cSEAR  찾는문자열
        '          cTEXT  찾아지는문자열
        '출력: Integer 문자열의 자리
        Return cTEXT.IndexOf(cSEAR) + 1
    End Function
    '
    Public Function MacAddress2008() As String
        ' Returns the first adapter address, in enumeration order, that is 12 characters long,
        ' differs from both REPL(...,12) and SPACE(12), and has none of twelve listed texts in its
        ' description.
        Dim cTEXT As String
        Dim mac As NetworkInterface
        Dim mac_addr As String
        Dim al As ArrayList


        mac_addr = ""
        cTEXT = ""
        al = New ArrayList
        '
        For Each mac In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            ' GetPhysicalAddress.ToString gives the hex digits with no separators, so a normal
            ' Ethernet address is exactly 12 characters.
            mac_addr = mac.GetPhysicalAddress.ToString
            cTEXT &= String.Format(ObfuscatedStrings.Decode(3111742), mac.Description, mac.GetPhysicalAddress, mac.NetworkInterfaceType, mac.OperationalStatus) & ObfuscatedStrings.Decode(3111784)
            'Microsoft Virtual Machine Network Service 제외 로직 추가
            If mac_addr.Length = 12 Then
                If drLEFT(mac_addr, 12) <> REPL(ObfuscatedStrings.Decode(3111792), 12) Then
                    If drLEFT(mac_addr, 12) <> SPACE(12) Then
                        ' Every drAT test must return 0, meaning the text is absent from the
                        ' description, for the adapter to be kept.
                        If drAT(ObfuscatedStrings.Decode(3111798), mac.Description) = 0 Then
                            If drAT(ObfuscatedStrings.Decode(3111818), mac.Description) = 0 Then
                                If drAT(ObfuscatedStrings.Decode(3111854), mac.Description) = 0 Then
                                    If drAT(ObfuscatedStrings.Decode(3111892), mac.Description) = 0 Then
                                        If drAT(ObfuscatedStrings.Decode(3111908), mac.Description) = 0 Then
                                            If drAT(ObfuscatedStrings.Decode(3111926), mac.Description) = 0 Then
                                                If drAT(ObfuscatedStrings.Decode(3111960), mac.Description) = 0 Then
                                                    If drAT(ObfuscatedStrings.Decode(3112008), mac.Description) = 0 Then
                                                        If drAT(ObfuscatedStrings.Decode(3112034), mac.Description) = 0 Then
                                                            If drAT(ObfuscatedStrings.Decode(3112052), mac.Description) = 0 Then
                                                                If drAT(ObfuscatedStrings.Decode(3112062), mac.Description) = 0 Then
                                                                    If drAT(ObfuscatedStrings.Decode(3112078), mac.Description) = 0 Then

                                                                        al.Add(mac_addr)

                                                                    End If

                                                                End If

                                                            End If

                                                        End If

                                                    End If

                                                End If

                                            End If

                                        End If

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' No sort is done, so the result can depend on adapter order. With an empty list this line
        ' throws, which CPU relies on.
        Return al.Item(0)

    End Function
    '
    Public Function IPAddress() As String
        ' Builds an identifier from the last entry in the host's AddressList (the UBound index).
        ' Each dotted part goes through Val and STRZERO with width 3, and the pieces are joined
        ' with no separator.
        Dim oIPHE As System.Net.IPHostEntry
        Dim c As String
        Dim cIPALL As String
        '
        oIPHE = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName)
        '
        c = oIPHE.AddressList.GetValue(UBound(oIPHE.AddressList)).ToString
        cIPALL = ""
        For Each cIP As String In c.Split("."c)
            cIPALL &= STRZERO(Val(cIP), 3)
        Next
        Return cIPALL
    End Function
    '
    Public Function Mac소트주소() As String
        ' Uses the same adapter filter as MacAddress2008, but returns the lowest address after
        ' ArrayList.Sort, so the result does not depend on enumeration order.
        Dim cTEXT As String
        Dim mac As NetworkInterface
        Dim mac_addr As String
        Dim al As ArrayList


        mac_addr = ""
        cTEXT = ""
        al = New ArrayList
        '
        For Each mac In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            mac_addr = mac.GetPhysicalAddress.ToString
            cTEXT &= String.Format(ObfuscatedStrings.Decode(3112100), mac.Description, mac.GetPhysicalAddress, mac.NetworkInterfaceType, mac.OperationalStatus) & ObfuscatedStrings.Decode(3112142)
            'Microsoft Virtual Machine Network Service 제외 로직 추가
            If mac_addr.Length = 12 Then
                If drLEFT(mac_addr, 12) <> REPL(ObfuscatedStrings.Decode(3112150), 12) Then
                    If drLEFT(mac_addr, 12) <> SPACE(12) Then
                        If drAT(ObfuscatedStrings.Decode(3112156), mac.Description) = 0 Then
                            If drAT(ObfuscatedStrings.Decode(3112176), mac.Description) = 0 Then
                                If drAT(ObfuscatedStrings.Decode(3112212), mac.Description) = 0 Then
                                    If drAT(ObfuscatedStrings.Decode(3112250), mac.Description) = 0 Then
                                        If drAT(ObfuscatedStrings.Decode(3112266), mac.Description) = 0 Then
                                            If drAT(ObfuscatedStrings.Decode(3112284), mac.Description) = 0 Then
                                                If drAT(ObfuscatedStrings.Decode(3112318), mac.Description) = 0 Then
                                                    If drAT(ObfuscatedStrings.Decode(3112366), mac.Description) = 0 Then
                                                        If drAT(ObfuscatedStrings.Decode(3112392), mac.Description) = 0 Then
                                                            If drAT(ObfuscatedStrings.Decode(3112410), mac.Description) = 0 Then
                                                                If drAT(ObfuscatedStrings.Decode(3112420), mac.Description) = 0 Then
                                                                    If drAT(ObfuscatedStrings.Decode(3112436), mac.Description) = 0 Then

                                                                        al.Add(mac_addr)

                                                                    End If

                                                                End If

                                                            End If

                                                        End If

                                                    End If

                                                End If

                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' Unlike MacAddress2008, an empty list returns a fixed text instead of throwing.
        If al.Count = 0 Then
            Return ObfuscatedStrings.Decode(3112458)
        End If

        ' ArrayList.Sort uses the default comparer on the address strings, and al(0) is then the
        ' smallest.
        al.Sort()

        Return al(0)

    End Function
    '
    Public Function OS2() As String
        ' Starts from Environment.OSVersion.VersionString and passes it through two STRT
        ' replacements, trimming after each one.
        Dim aa As String
        aa = ""
        Try
            Dim tt_os As String
            tt_os = ""
            Dim o_os As System.OperatingSystem
            o_os = System.Environment.OSVersion
            tt_os = o_os.VersionString
            tt_os = STRT(tt_os, ObfuscatedStrings.Decode(3112476), "").Trim
            tt_os = STRT(tt_os, ObfuscatedStrings.Decode(3112514), ObfuscatedStrings.Decode(3112542)).Trim
            aa &= tt_os
        Catch e As Exception
            ' If reading or rewriting the version fails, a fixed text is returned in its place.
            aa &= ObfuscatedStrings.Decode(3112550)
        End Try
        ' aa can only be empty when the rewritten version string trims to nothing, and then a
        ' second fixed text is returned.
        If aa <> "" Then
            Return aa.Trim
        Else
            Return ObfuscatedStrings.Decode(3112568)
        End If
    End Function
    '
    Public Function ASCAN값(ByVal al As ArrayList, ByVal cSEAR As String, _
            ByVal n컬럼 As Integer, _
            ByVal n값컬럼 As Integer) As String
        '설명: 쪼갠어레이리스트 배열에서 찾아준다.
        '입력: collection     al  찾아볼어레이리스트
        '      String         cSEAR       찾을문자열
        '      Integer        n컬럼       찾아진 값이 들어있는 어레이 위치
        '      Integer        n값컬럼     찾을 문자열이 있는 위치
        '출력: String         찾아진문자열
        Dim i As Integer
        ' Each item is indexed late-bound as a row. Column n컬럼 is compared with cSEAR, and column
        ' n값컬럼 of the first match is returned, or "" when nothing matches.
        For i = 0 To al.Count - 1
            If al(i)(n컬럼) = cSEAR Then
                Return al(i)(n값컬럼)
            End If
        Next
        Return ""
    End Function
    '
    Private Sub btMDB폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMDB폴더.Click
        '택스트박스 텍스트 폴더
        If dlgMDB폴더.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Keeps the chosen path when its last character already equals the tested text.
            ' Otherwise a suffix is appended, so later code can join lbMDB폴더 directly with file
            ' names.
            If drRIGHT(dlgMDB폴더.SelectedPath, 1) = ObfuscatedStrings.Decode(3111136) Then
                lbMDB폴더.Text = dlgMDB폴더.SelectedPath
            Else
                lbMDB폴더.Text = dlgMDB폴더.SelectedPath & ObfuscatedStrings.Decode(3111142)
            End If
        End If
    End Sub
    '
    Private Sub allr()
    End Sub
    '
    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '설치방법도움말 보여주기
        '      클릭시 설치방법도움말창 보여줘야 한다. 
        Me.Cursor = Cursors.WaitCursor
        ' Reuses the open help window when is설치도움말창 is True. Otherwise a new HelpInstall is
        ' created and stored in frm설치도움말.
        If is설치도움말창 = True Then
            frm설치도움말.Focus()
        Else
            frm설치도움말 = New HelpInstall
            frm설치도움말.Show()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region


#Region " Dr Shortcut "
    '바로가기
    Public Function F바로가기(ByVal lb설치폴더 As String, _
            ByVal c제품명 As String, _
            ByVal c구입제품 As String) As Boolean
        '바로가기
        '입력: lb설치폴더     설치할 폴더
        '      c제품명        실제제품명
        '      c구입제품      구입제품

        Dim wsh As New IWshRuntimeLibrary.WshShell

        ' The lb설치폴더 parameter is a string that hides the form's text box of the same name, so
        ' here it means the passed folder.
        Dim DesktopFolder As String = wsh.SpecialFolders.Item("Desktop").ToString
        ' CreateShortcut only builds the shortcut object in memory. Nothing is written to the
        ' desktop until Save.
        Dim mysc As IWshRuntimeLibrary.IWshShortcut = wsh.CreateShortcut(DesktopFolder & ObfuscatedStrings.Decode(3112600) & c제품명 & ObfuscatedStrings.Decode(3112606))

        With mysc
            ' The target and icon are the install folder joined directly with fixed names, and no
            ' separator is added here.
            .TargetPath = lb설치폴더 & ObfuscatedStrings.Decode(3112618)
            .IconLocation = lb설치폴더 & ObfuscatedStrings.Decode(3112640)
            ' In Windows Script Host, WindowStyle 1 opens the program in a normal, activated
            ' window.
            .WindowStyle = 1
        End With

        With mysc
            .WorkingDirectory = lb설치폴더
            .Description = ObfuscatedStrings.Decode(3112662)
            ' c구입제품 is passed as the command-line argument each time the shortcut starts the
            ' program.
            .Arguments = c구입제품
            ' Save writes the shortcut file and overwrites any existing shortcut with the same
            ' name.
            .Save()
        End With

        mysc = Nothing
        Return True

    End Function
    '
    Public Function F업데이터바로가기(ByVal lb설치폴더 As String) As Boolean
        '업데이터바로가기
        '입력: lb설치폴더     설치할 폴더

        Dim wsh As New IWshRuntimeLibrary.WshShell

        ' Works like F바로가기, but the shortcut name and target are fixed and no arguments are set.
        Dim DesktopFolder As String = wsh.SpecialFolders.Item("Desktop").ToString
        Dim mysc As IWshRuntimeLibrary.IWshShortcut = wsh.CreateShortcut(DesktopFolder & ObfuscatedStrings.Decode(3112692))

        With mysc
            ' As in F바로가기, the target and icon paths are the install folder joined directly with
            ' fixed names.
            .TargetPath = lb설치폴더 & ObfuscatedStrings.Decode(3112730)
            .IconLocation = lb설치폴더 & ObfuscatedStrings.Decode(3112748)
            .WindowStyle = 1
        End With

        With mysc
            .WorkingDirectory = lb설치폴더
            .Description = ObfuscatedStrings.Decode(3112770)
            .Save()
        End With

        mysc = Nothing
        Return True

    End Function

#End Region

End Class
