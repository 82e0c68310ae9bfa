' Keeps two kinds of settings: a per-user ini file loaded into ds_DRW_INI, with one DataTable per
' section holding a single row whose columns are the keys, and a common-settings table filled from
' the database into dt and dv. Setting FileName parses the file, and Read and Read표준 look values
' up and add missing keys with their defaults. WriteDS changes only memory, and SaveIni rewrites
' the whole file from the dataset. is공통처리항목 searches the ID-sorted dv of config.ini, so F공통처리초기화읽기
' must have run on that instance first.
Imports System.Text
Imports System.IO
Public Class Dr_ini
    ''' <summary>
    ''' The adapter, its table and the ID-sorted view of the database common settings, all filled by
    ''' F공통처리초기화읽기.
    ''' </summary>
    Public ap As OleDb.OleDbDataAdapter
    Public dt As New DataTable
    Public dv As DataView
    ''' <summary>
    ''' frm패치에서 uds_DRW_INI()에 사용되지만 web과 winform 사용환경 설정은 분리 운영한다.
    ''' </summary>
    ''' <remarks></remarks>
    Public ds_DRW_INI As DataSet

    ''' <summary>
    ''' Builds the adapter's update commands from its select, so changes to dt can be sent back
    ''' through ap.
    ''' </summary>
    Dim cmd As OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' Set by WriteDS and cleared by SaveIni.
    ''' </summary>
    Private isChanged As Boolean = False
    ''' <summary>
    ''' Column names of the section last read by CONFIG배열읽기; Read refreshes it only when a key is
    ''' not found in it.
    ''' </summary>
    Private KEYS() As String = New String() {}
    Private cols As Integer      '(신규추가)섹션과 키를 추가시 1증가시킨다.

    Private _FileName As String = "" '프로퍼티
    Private _ConnStr As String = ""

    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal Value As String)
            ' Only a name whose trimmed form differs reloads the file, so assigning the same name
            ' again keeps unsaved WriteDS changes; the untrimmed value is what gets stored.
            If Value.Trim <> _FileName Then
                _FileName = Value
                MK_DSrow()
            End If
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal iniFileName As String)

        ' Goes through the property so the file is parsed at once.
        FileName = iniFileName
    End Sub

    '환경마법사에서 사용함 공통처리 환경을 Read 한다.
    Public Function F공통처리초기화읽기(Optional m커넥션 As String = "", Optional is오류메시지표시 As Boolean = True) As Boolean
        ' An empty argument falls back to config.ConnStr.
        If m커넥션 = "" Then _ConnStr = config.ConnStr Else _ConnStr = m커넥션
        Dim Conn As New OleDb.OleDbConnection(_ConnStr)

        Try
            ap = New OleDb.OleDbDataAdapter(TMR.환경파일, Conn)
            cmd = New OleDb.OleDbCommandBuilder(ap)
            dt = New DataTable
            ' Fill opens and closes the connection itself.
            ap.Fill(dt)
            dv = New DataView(dt)
            dv.RowStateFilter = DataViewRowState.CurrentRows
            ' Sorting on ID makes dv.Find look up by ID, which is공통처리항목 relies on.
            dv.Sort = "ID"

        Catch e As Exception
            ' Any failure, such as a bad query or connection, is reported and gives False.
            util.F에러리포트(TMR.설정파일오류 & e.Message, "에러", False)
            Return False
        End Try
        Return True
    End Function
    Public Function is사용환경항목(ByVal cField As String) As Boolean
        ' BinarySearch needs the list sorted; a non-negative index means the field is listed.
        If config.x개별환경리스트.BinarySearch(cField) > -1 Then Return True
        Return False
    End Function
    Public Function is공통처리항목(ByVal cField As String, Optional ByVal is아이디제외 As Boolean = False) As Boolean
        ' Per-user form of the key: field "A" with xID "u1" becomes "A.u1".
        Dim str As String = cField & "." & config.xID
        If is아이디제외 Then
            ' Searches config.ini's view, not this instance's; an empty table answers False
            ' without searching.
            If config.ini.dt.Rows.Count > 0 Then If config.ini.dv.Find(cField) > -1 Then Return True
            Return False
        End If
        ' Matches either the plain key or its per-user form.
        If config.ini.dt.Rows.Count > 0 Then If config.ini.dv.Find(cField) > -1 OrElse config.ini.dv.Find(str) > -1 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' 사용환경 폴더에서 읽어온다.
    ''' </summary>
    Public Function Read(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        ' A missing section returns the default without creating anything.
        If ds_DRW_INI.Tables(section) Is Nothing Then Return defaultValue
        Dim dr As DataRow = ds_DRW_INI.Tables(section).Rows(0)
        Dim str As String
        ' KEYS may belong to another section, so it is rebuilt from this section's columns when
        ' the key is absent.
        If Array.IndexOf(KEYS, key) = -1 Then CONFIG배열읽기(section)
        If Array.IndexOf(KEYS, key) > -1 AndAlso dr.Table.Columns.Contains(key) Then
            str = dr(key).ToString
        Else
            str = defaultValue
            ' The default is stored in memory only and reaches the file at the next SaveIni.
            WriteDS(section, key, defaultValue)
        End If
        dr = Nothing
        Return str
    End Function

    '화면 개번 처리용 표준환경
    Public Function Read표준(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        Dim str As String = ""
        Try
            ' Any failure, whether a missing section, row or key, falls back to the default, which
            ' Write saves to the file at once.
            str = ds_DRW_INI.Tables(section).Rows(0)(key).ToString
        Catch e As Exception
            str = defaultValue
            Write(section, key, defaultValue)
        End Try
        Return str
    End Function
    Public Sub Write(ByVal section As String, ByVal key As String, ByVal value As String)
        ' Every Write rewrites the whole file.
        WriteDS(section, key, value)
        SaveIni()
    End Sub

    ''' <summary>
    ''' 사용환경 dataset 값을 변경한다. 
    ''' 테이블 section이 있으면 열과행을 판단 추가 또는 기존것 변경한다. 
    ''' </summary>
    ''' <param name="section"></param>
    ''' <param name="key"></param>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub WriteDS(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim dr, dr_X As DataRow
        With ds_DRW_INI.Tables
            ' A new section becomes a one-column table with a single row.
            If .Item(section) Is Nothing Then
                .Add(section)
                .Item(section).Columns.Add(key)
                cols = cols + 1
                dr = .Item(section).NewRow()
                dr(key) = value
                .Item(section).Rows.Add(dr)
            Else
                If .Item(section).Columns(key) Is Nothing Then
                    .Item(section).Columns.Add(key)
                    cols = cols + 1
                End If
                ' Values always live in row 0, so an empty table gets that row first.
                If .Item(section).Rows.Count = 0 Then
                    dr_X = .Item(section).NewRow()
                    .Item(section).Rows.Add(dr_X)
                End If

                .Item(section).Rows(0)(key) = value
            End If
            isChanged = True
        End With
    End Sub

    Private Sub MK_DSrow()
        ds_DRW_INI = New DataSet
        Dim fi As New FileInfo(_FileName)
        ' Strips the extension for the dataset name: "user.ini" has extension ".ini" at index 4,
        ' leaving "user".
        ds_DRW_INI.DataSetName = fi.Name.Remove(fi.Name.IndexOf(fi.Extension), fi.Extension.Length)

        ' A missing file leaves an empty dataset, so Read returns defaults.
        If fi.Exists = False Then Exit Sub
        Dim isAddRow As Boolean = False
        Dim skip_add As Boolean = False
        Dim dr As DataRow
        Dim dt As DataTable
        Dim sr As StreamReader = New StreamReader(_FileName, Encoding.UTF8)
        Try
        Dim strline As String = sr.ReadLine()
        Do While Not strline Is Nothing
            ' Blank lines and lines starting with ; are treated as comments.
            If Not (strline = "") And Not strline.StartsWith(";") Then
                If strline.StartsWith("[") AndAlso strline.EndsWith("]") Then
                    ' The row collected for the previous section is committed before switching.
                    If isAddRow Then dt.Rows.Add(dr)
                    strline = strline.TrimStart("[").TrimEnd("]")
                    ' A repeated section header keeps skip_add True, so only the first occurrence
                    ' of a section contributes keys.
                    skip_add = True

                    dt = ds_DRW_INI.Tables(strline)
                    If dt Is Nothing Then
                        dt = New DataTable(strline)
                        ds_DRW_INI.Tables.Add(dt)
                        dr = dt.NewRow
                        skip_add = False
                    End If
                    isAddRow = False
                Else
                    If Not skip_add Then
                        ' Splits at the first = only, so "a=b=c" gives key "a" and value "b=c"; a
                        ' line without = gets an empty value.
                        Dim strs() As String = strline.Split(New Char() {"="c}, 2)
                        ' Keys longer than 10 characters and repeated keys are dropped, so the
                        ' first value of a key wins; SaveIni applies the same 10-character limit.
                        If strs(0).Length <= 10 AndAlso dt.Columns(strs(0)) Is Nothing Then
                            dt.Columns.Add(strs(0))
                            If strs.Length = 2 Then dr(strs(0)) = strs(1) Else dr(strs(0)) = ""
                            isAddRow = True
                        End If
                    End If
                End If
            End If
            strline = sr.ReadLine()
        Loop
        ' Commits the last section's row; a section with no keys ends up as a table without rows.
        If isAddRow Then dt.Rows.Add(dr)
        Finally
            sr.Close()
        End Try
    End Sub

    Public Sub CONFIG배열읽기(ByVal section As String)
        ' Read only calls this after checking that the section exists.
        Dim col As DataColumnCollection = ds_DRW_INI.Tables(section).Columns
        ' A section with no columns gives ReDim KEYS(-1), an empty array.
        ReDim KEYS(col.Count - 1)
        For i As Integer = 0 To col.Count - 1
            KEYS(i) = col(i).ColumnName
        Next
        col = Nothing
    End Sub
    ''' <summary>
    ''' 개별 환경설정에 사용하는 설정을 수정 한다.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub F설치환경()
        ' Without a status bar message nothing is updated.
        If config.StatusBarMessage Is Nothing Then Exit Sub
        WriteDS("설치환경", "마지막설정일자", _
                util.STRT(config.StatusBarMessage, "설정일자:", ""))
        ' Stores the three cfgRead values joined with |.
        WriteDS("파일위치", "사용환경", util.cfgRead("[사용환경]", "", "") & "|" & util.cfgRead("[섹션그룹]", "", "") & "|" & util.cfgRead("[신제품]", "", ""))
    End Sub

    ''' <summary>
    ''' 사용환경 ini 폴더에 변경 내용을 저장 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveIni()
        ' Runs first so the two installation entries are refreshed in every saved file.
        F설치환경()
        If File.Exists(_FileName) Then
            ' The file is removed and written anew from the dataset, so anything in it that was
            ' not loaded, such as comments, long keys or repeated sections, is lost.
            File.Delete(_FileName)
        End If
        Dim sw As StreamWriter = File.CreateText(_FileName)
        For Each dt As DataTable In ds_DRW_INI.Tables
            sw.WriteLine("[" & dt.TableName & "]")
            Dim strs As New ArrayList
            For Each col As DataColumn In dt.Columns
                ' Only row 0 is written, and keys over 10 characters are left out as in MK_DSrow.
                If col.ColumnName.Length <= 10 Then strs.Add(col.ColumnName & "=" & dt.Rows(0)(col).ToString)
            Next
            ' Keys are written sorted rather than in their original order, with a blank line after
            ' each section.
            strs.Sort()
            For i As Integer = 0 To strs.Count - 1
                sw.WriteLine(strs.Item(i))
            Next
            sw.WriteLine("")
        Next
        sw.Close()
        isChanged = False
    End Sub
End Class
