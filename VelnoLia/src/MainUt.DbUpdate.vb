Partial Module MainUt
#Region "DB 구조 업데이트 <- > 외부"
    '    모듈 안에서 직접 Call가능
    '    updateCnn을 별도로 할당할 경우가 있음. 그러한 경우 수정 : 20080416
    Public Sub DB구조업데이트(ByVal connUpdate As OleDb.OleDbConnection, Optional ByVal c갱신할DB종류 As String = "")

    ' Table names whose position doubles as the index into table_schema, so the order here fixes
    ' which schema slot each table gets; column entries in table_array find their slot through
    ' this list.
    Dim table_list As ArrayList
    ' Expected columns, each an Object array of table name, column name, length and type code; the
    ' column loop reads those four items in that order and casts them with CStr and CInt.
    Dim table_array As ArrayList
    Dim c테이블이름 As String
    Dim c필드이름 As String
    Dim n필드길이 As Integer
    Dim n필드타입 As Integer
    Dim cMsg As String
    Dim table_exist As Boolean
    Dim c_문장 As String
    Dim table_cnt As String
    Dim adapter As OleDb.OleDbDataAdapter
    Dim update_cmd As OleDb.OleDbCommand
    ' One schema DataTable per table_list entry, filled in the same index order, so
    ' table_schema(k) always describes table_list(k).
    Dim table_schema() As DataTable
    Dim cnt As Integer
    ' Length read from the live schema for the matched column; it is read only when table_fail is
    ' set in the same iteration.
    Dim Field_len As Integer
    Dim blnPass As Boolean
    ' Index of the first table whose schema read failed on the first pass, or -1 when that pass
    ' ran through every table.
    Dim fail_cnt As Integer
    ' Set True when the expected column was found among the live schema's columns, and False when
    ' it must be added.
    Dim table_fail As Boolean
    Dim table_idx As Integer
    Dim i As Integer

    table_exist = False
    table_fail = False
    cMsg = ""
    table_array = New ArrayList
    table_list = New ArrayList
    blnPass = True
    With table_list
      .Add("dfmnew")
      .Add("dfmreq")
      .Add("dfmreqlist")
      .Add("dfmoption")
      .Add("dfmvendor")
      .Add("dfmcodegen")
      .Add("dfmnseq")
      .Add("dfmtime")
      .Add("dfmtm")
      .Add("dfmmenu")
      .Add("dfmcodeadd")
      .Add("dfmholy")
      .Add("dfmversion")
      .Add("dfmnotice")
      .Add("dfmtel")
      .Add("dfmtelnum")
      .Add("dfmtelsend")
      .Add("dfmwishitem")
      .Add("dfmrcvitem")
      .Add("dfmresnum")
      .Add("dfmincom")
      '인사용
      .Add("dfmbase")
      .Add("dfmcode")
      .Add("dfmcool")
      .Add("dfmwage")
      .Add("dfmmon")
      .Add("dfmhost")
      .Add("dfmweb")
      .Add("dfmamtot")
      .Add("dfmvipdc")
      .Add("dfmuser")
      .Add("dfmuse")
      .Add("dfmduty")
      .Add("dfmbank")
      .Add("dfmtool")
      .Add("dfmmat")
      .Add("dfmbarcode")
      .Add("dfmprt")
      .Add("dfmbuyer")
      .Add("dfmmonres")
      .Add("dfmwish")
      .Add("dfmrcvit")
      .Add("dfmlog")
      .Add("dfmsms")

      '기본적으로 필드 길이가 변경되는 경우는 문제가 될수 있습니다.
      ''한글 DB여부에 따라 길이가 틀려진다.
    End With
    ' Type codes as the column loop treats them: -1 is text, 0 is plain DB_int, a positive code
    ' becomes DB_int(length, code), and -81, -151 and 999 each pick their own column type; lengths
    ' 4000 and 10000 get special handling for text.
    With table_array
      ' A positive type code, so a live Int32 column is altered to DB_int(18,4), and a missing one
      ' is added as DB_int(18,4).
      .Add(New Object() {"dfmprt", "DFMPRTDESC", 18, 4})
      .Add(New Object() {"dfmbuyer", "DFMBUYERDESC", 18, 4})
      ' Text of length 20: added as DB_varchar(20) when missing, and altered to DB_varchar(20)
      ' when the live string column's length differs from 20.
      .Add(New Object() {"dfmreq", "DFMREQCONTENT", 20, -1})
      .Add(New Object() {"dfmreq", "DFMREQTITLENM", 30, 0})
      .Add(New Object() {"dfmreqlist", "DFMREQLISTITEM", 20, -1})
      ' Length 10000 adds the column as DB_memo when it is missing; like 4000, no ALTER is run
      ' for it once the column exists.
      .Add(New Object() {"dfmreq", "DFMREQATTCH", 10000, -1})
      ' Length 4000 is never altered once the column exists; when it is missing it is added as
      ' DB_memo on "w" and as DB_varchar(4000) otherwise.
      .Add(New Object() {"dfmreqlist", "DFMREQLISTATTCH", 4000, -1})
      .Add(New Object() {"dfmcool", "DFMCODEDESC", 30, 0})
      .Add(New Object() {"dfmcool", "DFMCODESMALLNM", 30, 0})
      .Add(New Object() {"dfmbase", "DFMBASESMALLNM", 255, -1})
      .Add(New Object() {"dfmbase", "DFMBASEMIDNM", 255, -1})
      .Add(New Object() {"dfmcool", "DFMCODETAG", 30, 0})
      .Add(New Object() {"dfmcool", "DFMCODESORT", 30, 0})
      .Add(New Object() {"dfmbank", "DFMBANKNO", 255, -1})
      .Add(New Object() {"dfmbank", "DFMBANKHOLD", 255, -1})
      .Add(New Object() {"dfmmon", "DFMMONCODE", 50, -1})
      .Add(New Object() {"dfmmon", "DFMMONNM", 30, 0})
      .Add(New Object() {"dfmmonres", "DFMMONRESNM", 30, -1})
      .Add(New Object() {"dfmmonres", "DFMMONRESTAG", 2, -1})
      .Add(New Object() {"dfmuser", "DFMUSERPASS", 30, 0})
      .Add(New Object() {"dfmwish", "DFMWISHNM", 19, -1})
      .Add(New Object() {"dfmrcvit", "DFMRCVITCONTENT", 20, -1})
      .Add(New Object() {"dfmresnum", "DFMRESNUMCOMMENT", 10, -1})
      .Add(New Object() {"dfmresnum", "DFMRESNUMDATE", 10, -1})
      .Add(New Object() {"dfmresnum", "DFMRESNUMMEMO", 255, -1})
      .Add(New Object() {"dfmresnum", "DFMRESNUMCNT", 30, 0})
      .Add(New Object() {"dfmtm", "DFMTMNM", 100, -1})
      .Add(New Object() {"dfmtm", "DFMTMPATH", 50, -1})
      .Add(New Object() {"dfmtm", "DFMTMINPATH", 50, -1})
      .Add(New Object() {"dfmtm", "DFMTMSORT", 30, 0})
      .Add(New Object() {"dfmtm", "DFMTMMEMO", 10000, -1})
      .Add(New Object() {"dfmmenu", "DFMMENUNM", 50, -1})
      .Add(New Object() {"dfmmenu", "DFMMENUMEMO", 10000, -1})
      .Add(New Object() {"dfmmenu", "DFMMENUPATH", 255, -1})
      .Add(New Object() {"dfmversion", "DFMVERSIONNO", 50, -1})
      .Add(New Object() {"dfmversion", "DFMVERSIONSYNC", 255, -1})
      .Add(New Object() {"dfmnotice", "DFMNOTICETO", 255, -1})
      .Add(New Object() {"dfmnotice", "DFMNOTICEFROM", 255, -1})
      .Add(New Object() {"dfmnotice", "DFMNOTICETITLE", 50, -1})
      .Add(New Object() {"dfmtel", "DFMTELNM", 50, -1})
      .Add(New Object() {"dfmtel", "DFMTELMEMO", 255, -1})
      .Add(New Object() {"dfmtelnum", "DFMTELNUMMEMO", 255, -1})
      .Add(New Object() {"dfmtelnum", "DFMTELNUMCNT", 30, 0})
      .Add(New Object() {"dfmincom", "DFMINCOMMEMO", 255, -1})
      .Add(New Object() {"dfmincom", "DFMINCOMAMT", 30, 0})
      .Add(New Object() {"dfmnew", "DFMNEWMEMO", 255, -1})
      .Add(New Object() {"dfmnew", "DFMNEWADDR", 255, -1})
      .Add(New Object() {"dfmnew", "DFMNEWTEL", 30, -1})
      .Add(New Object() {"dfmnew", "DFMNEWAMT", 30, 0})
      .Add(New Object() {"dfmoption", "DFMOPTIONNM", 50, -1})
      .Add(New Object() {"dfmoption", "DFMOPTIONVAL", 10, -1})
      .Add(New Object() {"dfmvendor", "DFMVENDORADDR", 255, -1})
      .Add(New Object() {"dfmvendor", "DFMVENDORMEMO", 255, -1})
      .Add(New Object() {"dfmcodegen", "DFMCODEGENCNT", 30, 0})
      .Add(New Object() {"dfmnseq", "DFMNSEQNO", 30, 0})
      .Add(New Object() {"dfmtime", "DFMTIMEMEMO", 255, -1})
      .Add(New Object() {"dfmcodeadd", "DFMCODEADDMEMO", 4000, -1})
      .Add(New Object() {"dfmholy", "DFMHOLYMEMO", 4000, -1})
      .Add(New Object() {"dfmholy", "DFMHOLYNM", 255, -1})
      .Add(New Object() {"dfmnotice", "DFMNOTICEMEMO", 255, -1})
      .Add(New Object() {"dfmwishitem", "DFMWISHITEMNM", 50, -1})
      .Add(New Object() {"dfmwishitem", "DFMWISHITEMMEMO", 70, -1})
      .Add(New Object() {"dfmrcvitem", "DFMRCVITEMMEMO", 150, -1})
      .Add(New Object() {"dfmrcvitem", "DFMRCVITEMNM", 150, -1})
      .Add(New Object() {"dfmbase", "DFMBASEENGNM", 50, -1})
      .Add(New Object() {"dfmbase", "DFMBASETEL", 50, -1})
      .Add(New Object() {"dfmbase", "DFMBASEHP", 50, -1})
      .Add(New Object() {"dfmbase", "DFMBASEADDR", 255, -1})
      .Add(New Object() {"dfmbase", "DFMBASEMAIL", 255, -1})
      .Add(New Object() {"dfmbase", "DFMBASEMEMO", 255, -1})
      .Add(New Object() {"dfmcode", "DFMCODEMEMO", 255, -1})
      .Add(New Object() {"dfmwage", "DFMWAGEMEMO", 255, -1})
      .Add(New Object() {"dfmmon", "DFMMONMEMO", 255, -1})
      .Add(New Object() {"dfmhost", "DFMHOSTADDR", 255, -1})
      .Add(New Object() {"dfmhost", "DFMHOSTMEMO", 255, -1})
      .Add(New Object() {"dfmweb", "DFMWEBURL", 255, -1})
      .Add(New Object() {"dfmweb", "DFMWEBMEMO", 255, -1})
      .Add(New Object() {"dfmamtot", "DFMAMTOTMEMO", 255, -1})
      .Add(New Object() {"dfmvipdc", "DFMVIPDCMEMO", 255, -1})
      .Add(New Object() {"dfmuser", "DFMUSERMEMO", 255, -1})
      .Add(New Object() {"dfmuse", "DFMUSEMEMO", 255, -1})
      .Add(New Object() {"dfmduty", "DFMDUTYMEMO", 255, -1})
      .Add(New Object() {"dfmbank", "DFMBANKMEMO", 255, -1})
      .Add(New Object() {"dfmtool", "DFMTOOLMEMO", 255, -1})
      .Add(New Object() {"dfmmat", "DFMMATMEMO", 255, -1})
      .Add(New Object() {"dfmbarcode", "DFMBARCODEMEMO", 255, -1})
      .Add(New Object() {"dfmprt", "DFMPRTMEMO", 255, -1})
      .Add(New Object() {"dfmbuyer", "DFMBUYERMEMO", 255, -1})
      .Add(New Object() {"dfmbuyer", "DFMBUYERTEL", 30, -1})
      .Add(New Object() {"dfmbuyer", "DFMBUYERAMT", 30, 0})
      .Add(New Object() {"dfmprt", "DFMPRTTEL", 30, -1})
      .Add(New Object() {"dfmprt", "DFMPRTNM", 100, -1})
      .Add(New Object() {"dfmprt", "DFMPRTAMT", 255, 0})
      .Add(New Object() {"dfmprt", "DFMPRTCONTENT", 10000, -1})
      .Add(New Object() {"dfmwish", "DFMWISHMEMO", 255, -1})
      .Add(New Object() {"dfmwish", "DFMWISHYN", 1, -1})
      ' Type code -81 makes a missing column get added with the literal type "fulltext".
      .Add(New Object() {"dfmwish", "DFMWISHTEXT", 30, -81})
      ' Type code -151 makes a missing column get added with DB_foreign as its type.
      .Add(New Object() {"dfmwish", "DFMWISHKEY", 30, -151})
      .Add(New Object() {"dfmrcvit", "DFMRCVITMEMO", 4000, -1})
      .Add(New Object() {"dfmrcvit", "DFMRCVITTEL", 30, -1})
      .Add(New Object() {"dfmrcvit", "DFMRCVITAMT", 30, 0})
      .Add(New Object() {"dfmmonres", "DFMMONRESMEMO", 4000, -1})
      .Add(New Object() {"dfmnotice", "DFMNOTICECONTENT", 10000, -1})
      .Add(New Object() {"dfmversion", "DFMVERSIONMEMO", 4000, -1})
      .Add(New Object() {"dfmversion", "DFMVERSIONNM", 50, -1})
      .Add(New Object() {"dfmversion", "DFMVERSIONDATE", 14, -1})
      .Add(New Object() {"dfmnotice", "DFMNOTICEDATE", 14, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDDATE", 14, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDMEMO", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDNM", 70, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDMSG", 150, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDRESULT", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDCNT", 30, 0})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDADDR", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDAMT", 30, 0})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDKEY", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDID", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDTEL", 10, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDHP", 10, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDSTAT", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDERR", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDTXT", 10, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDURL", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDUTC", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDVAL", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDVAR", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDVAT", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDVIP", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDWEB", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDYEN", 255, -1})
      .Add(New Object() {"dfmtelsend", "DFMTELSENDYES", 255, -1})
      .Add(New Object() {"dfmtelsend", "argb", 255, -1})
      .Add(New Object() {"dfmtelsend", "args", 255, -1})
      .Add(New Object() {"dfmversion", "ayyr", 30, 0})
      .Add(New Object() {"dfmversion", "ayys", 255, -1})
      .Add(New Object() {"dfmversion", "ayyt", 30, 0})
      .Add(New Object() {"dfmversion", "ayyu", 4000, -1})
      .Add(New Object() {"dfmversion", "ayyv", 30, 0})
      .Add(New Object() {"dfmversion", "ayyw", 50, -1})
      .Add(New Object() {"dfmversion", "ayyx", 255, -1})
      .Add(New Object() {"dfmversion", "ayyy", 255, -1})
      .Add(New Object() {"dfmversion", "ayyz", 255, -1})
      .Add(New Object() {"dfmversion", "ayza", 255, -1})
      .Add(New Object() {"dfmversion", "ayzb", 50, -1})
      .Add(New Object() {"dfmversion", "ayzc", 255, -1})
      .Add(New Object() {"dfmversion", "ayzd", 18, 2})
      .Add(New Object() {"dfmversion", "ayze", 30, 0})
      .Add(New Object() {"dfmversion", "ayzf", 30, 0})
      .Add(New Object() {"dfmversion", "ayzg", 30, 0})
      .Add(New Object() {"dfmversion", "ayzh", 255, -1})
      .Add(New Object() {"dfmversion", "ayzi", 30, 0})
      .Add(New Object() {"dfmversion", "ayzj", 30, 0})
      .Add(New Object() {"dfmversion", "ayzk", 255, -1})
      .Add(New Object() {"dfmversion", "ayzl", 30, 0})
      .Add(New Object() {"dfmversion", "ayzm", 30, 0})
      .Add(New Object() {"dfmversion", "ayzn", 8, -1})
      .Add(New Object() {"dfmversion", "ayzo", 30, 0})
      .Add(New Object() {"dfmversion", "ayzp", 30, 0})
      .Add(New Object() {"dfmversion", "ayzq", 8, -1})
      .Add(New Object() {"dfmversion", "ayzr", 30, 0})
      .Add(New Object() {"dfmversion", "ayzs", 30, 0})
      .Add(New Object() {"dfmversion", "ayzt", 30, 0})
      .Add(New Object() {"dfmversion", "ayzu", 255, -1})
      .Add(New Object() {"dfmversion", "ayzv", 255, -1})
      .Add(New Object() {"dfmversion", "ayzw", 255, -1})
      .Add(New Object() {"dfmversion", "ayzx", 255, -1})
      .Add(New Object() {"dfmversion", "ayzy", 255, -1})
      .Add(New Object() {"dfmversion", "ayzz", 11, -1})
      .Add(New Object() {"dfmversion", "azaa", 50, -1})
      .Add(New Object() {"dfmversion", "azab", 30, 0})
      .Add(New Object() {"dfmversion", "azac", 50, -1})
      .Add(New Object() {"dfmversion", "azad", 30, 0})
      .Add(New Object() {"dfmversion", "azae", 30, 0})
    End With

    ' Sized to the table list so every table gets a schema slot, including any left unfilled by a
    ' failure.
    ReDim table_schema(table_list.Count - 1)
    ' One command object serves every CREATE and ALTER; only its CommandText changes between runs.
    update_cmd = connUpdate.CreateCommand
    update_cmd.CommandTimeout = 1000
    ' Closing first and then opening leaves the connection open whatever state the caller passed
    ' in; Close on an already closed OleDbConnection does not throw.
    connUpdate.Close()
    connUpdate.Open()

    ' -1 means no schema read has failed yet; the second pass runs only if this changes.
    fail_cnt = -1

    ' First pass: the connection stays open across all tables, creating each missing table and
    ' then reading its schema.
    For cnt = 0 To table_list.Count - 1
      c테이블이름 = CStr(table_list.Item(cnt))
      ' A table counts as present when its upper-cased name is found in config.x전체테이블 with a
      ' result above -1.
      table_exist = StrASCAN(config.x전체테이블, c테이블이름.ToUpper) > -1

      If table_exist = False Then
        ' The second argument to DBCreate1 is False for "w" and True for every other database
        ' kind.
        c_문장 = DBCreate.DBCreate1(c테이블이름, BooIF(c갱신할DB종류 = "w", False, True))
        If (c갱신할DB종류 = "w") Then '' DB_ACCESS
          ' For "w", every "MEMO " in the generated statement is replaced with "textarea" before
          ' it runs.
          c_문장 = STRT(c_문장, "MEMO ", "textarea")
        End If
        update_cmd.CommandText = c_문장
        Try
          ' A failed create is reported but does not clear blnPass; the schema read below then
          ' decides whether the table is usable.
          update_cmd.ExecuteNonQuery()
        Catch ex As Exception
          Call F에러리포트("테이블 생성 실패(셋업 실패) " & cnt & " " & c테이블이름 & " " & ex.Message, "MainUt: db_schema_set", False)
        End Try
      End If

      '' DbOpen => 테이블 스키마(뼈대) 테이블정보 가져온다.
      Try
        ''한글DB 여부에 따라 다음 길이가 변할수 있다.
        c_문장 = "select * from " & c테이블이름
        ' FillSchema with SchemaType.Source loads column names, types and MaxLength without
        ' reading rows, which the column loop depends on.
        adapter = New OleDb.OleDbDataAdapter(c_문장, connUpdate)
        table_schema(cnt) = New DataTable '<--20080417 cnt-->
        adapter.FillSchema(table_schema(cnt), SchemaType.Source)
      Catch ex As Exception
        ' Records the failing index and stops the first pass, so the second pass resumes at this
        ' table instead of skipping it.
        fail_cnt = cnt '20070106 
        '20070307 : 원상복구
        Exit For
      End Try
    Next


    ' Second pass, from the failed table to the end, opening and closing the connection around
    ' each statement instead of holding it open.
    If fail_cnt > -1 Then
      connUpdate.Close()
      For cnt = fail_cnt To table_list.Count - 1
        c테이블이름 = CStr(table_list.Item(cnt))
        table_exist = StrASCAN(config.x전체테이블, c테이블이름.ToUpper) > -1
        If table_exist = False Then
          c_문장 = DBCreate.DBCreate1(c테이블이름, BooIF(c갱신할DB종류 = "w", False, True))
          If (c갱신할DB종류 = "w") Then '' DB_ACCESS
            c_문장 = STRT(c_문장, "MEMO ", "textarea")
          End If
          Try
            ' The Open is inside the Try, so a failure to connect is reported and marks the run as
            ' failed.
            connUpdate.Open()
            update_cmd.CommandText = c_문장
            update_cmd.ExecuteNonQuery()
          Catch ex As Exception
            blnPass = False
            Call F에러리포트("테이블 생성 실패(2) " & cnt & " " & c테이블이름 & " " & ex.Message, "MainUt: db_schema_set", False)
            '20070307 : 원상복구
          Finally
            ' Closed after every create attempt, so the schema read below always starts from a
            ' closed connection.
            connUpdate.Close()
          End Try
        End If

        '테이블 스키마(뼈대)에서 할수 있는 방법
        Try
          connUpdate.Open()
          c_문장 = "select * from " & c테이블이름
          adapter = New OleDb.OleDbDataAdapter(c_문장, connUpdate)
          table_schema(cnt) = New DataTable '<--20080417 cnt-->
          adapter.FillSchema(table_schema(cnt), SchemaType.Source)
        Catch ex As Exception
          ' A schema failure here leaves the sub at once: no column is checked, no stamp file is
          ' written and the connection is left closed.
          blnPass = False
          '20070510...중복제거
          fail_cnt = i '...20080417
          Call F에러리포트("테이블 스키마(뼈대) 생성 실패(3) " & cnt & " " & c테이블이름 & " " & ex.Message, "MainUt: db_schema_set", False)
          '20070307 : 원상복구
          Exit Sub
        Finally
          ' Closed again here; this Finally also runs when the Catch above leaves through Exit
          ' Sub.
          connUpdate.Close()
        End Try
      Next
    End If

    ' The column phase opens the connection only around each statement it executes.
    connUpdate.Close()

    For cnt = 0 To table_array.Count - 1
      c테이블이름 = CStr(table_array(cnt)(0))
      c필드이름 = CStr(table_array(cnt)(1))
      n필드길이 = CInt(table_array(cnt)(2))
      n필드타입 = CInt(table_array(cnt)(3))
      table_fail = False
      ' IndexOf is an exact, case-sensitive match, so table names in table_array must be spelled
      ' as in table_list.
      table_idx = table_list.IndexOf(c테이블이름)

      If table_idx = -1 Then
        ' An entry naming an unlisted table shows a message, and End then stops the whole
        ' application instead of skipping the entry.
        MsgBox("잘못된 테이블 이름입니다 -> " & c테이블이름)
        End
      End If

      ' The column name is matched without regard to case by upper-casing both sides.
      With table_schema(table_idx)
        For i = 0 To .Columns.Count - 1
          If .Columns(i).ColumnName.ToUpper = c필드이름.ToUpper Then
            table_fail = True
            ' For string columns MaxLength is the declared length; DataColumn reports -1 for types
            ' that have no length.
            Field_len = .Columns(i).MaxLength
            ' The full .NET type name, upper-cased, for example "SYSTEM.STRING" or "SYSTEM.INT32",
            ' drives the branch below.
            cMsg = .Columns(i).DataType.ToString.ToUpper
            Exit For
          End If
        Next
      End With
      ' An empty statement after the branches means there is nothing to run for this column.
      c_문장 = ""
      Try
        If table_fail = True Then
          ' Any difference in length triggers an alter, so a live column longer than expected is
          ' set back to the listed length: DFMWISHNM at 50 becomes DB_varchar(19).
          If cMsg = "SYSTEM.STRING" AndAlso Field_len <> n필드길이 Then
            'Access DB 부터 적용한다.
            If c갱신할DB종류 = "w" AndAlso c테이블이름.ToUpper = "dfmtm".ToUpper Then
              ' For dfmtm on "w", SV_Extender runs on a freshly opened connection instead of an
              ' ALTER, and c_문장 stays empty.
              connUpdate.Open()
              SV_Extender(connUpdate)
              connUpdate.Close()
            ElseIf n필드길이 <> 4000 AndAlso n필드길이 <> 10000 Then
              ' Example: DFMMONCODE with live length 30 and expected length 50 gives "alter table
              ' dfmmon alter column DFMMONCODE " & DB_varchar & "(50)".
              c_문장 = "alter table " & c테이블이름 & " alter column " & c필드이름 & " " & DB_varchar & "(" & n필드길이 & ")"
            End If
          ElseIf cMsg = "System.int32".ToUpper AndAlso n필드타입 > 0 Then
            ' No precision is compared here, so every live Int32 column with a positive code gets
            ' this ALTER on each run, for example ayzd becoming DB_int(18,2).
            c_문장 = "alter table " & c테이블이름 & " alter column " & c필드이름 & " " & DB_int & "(" & n필드길이 & "," & n필드타입 & ")"
          ElseIf n필드타입 > 0 Then
          End If
        Else '테이블 존제 인데 테이블 필드 존재하지 않을때
          ' No matching column was found, so the type code picks the ADD statement.
          Select Case n필드타입
            Case 999
              c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_memo
            Case -81
              c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & "fulltext"
            Case -151
              c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_foreign
            Case -1
              ' 4000 and 10000 are the only lengths that can turn into DB_memo; every other text
              ' length is added as DB_varchar(length).
              If (n필드길이 = 4000) Then
                If (c갱신할DB종류 = "w") Then
                  c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_memo
                Else
                  c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_varchar & "(" & n필드길이 & ")"
                End If
              ElseIf (n필드길이 = 10000) Then
                c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_memo
              Else
                c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_varchar & "(" & n필드길이 & ")"
              End If
            Case 0
              ' Type code 0 adds DB_int with no length, so the listed length of 30 is not used.
              c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_int
            Case Else
              ' Any other code, such as 4 or 2, adds DB_int(length, code), for example
              ' DB_int(18,2) for ayzd.
              c_문장 = "alter table " & c테이블이름 & " add " & c필드이름 & " " & DB_int & "(" & n필드길이 & "," & n필드타입 & ")"
          End Select
        End If
        If (c_문장 <> "") Then
          '5.업데이트 할 문장(c_문장)을 실행한다.
          connUpdate.Open()
          ' The connection is opened just before this statement runs and closed right after; the
          ' Finally closes it again if the statement throws.
          update_cmd.CommandText = c_문장
          update_cmd.ExecuteNonQuery()
          connUpdate.Close()
        End If
      Catch ex As Exception
        ' A failed column marks the run as failed but the loop goes on with the next column, so
        ' one bad entry does not block the others.
        blnPass = False
        Call F에러리포트(ex.Message & vbCrLf & c_문장, "MainUt: db_struct_update", False)
        ' The statement that failed is passed to SIGN together with the error report above.
        Call SIGN(c_문장, 1D, , True, False, True)
      Finally
        ' Makes sure no failed statement leaves the connection open before the next column's Open.
        connUpdate.Close()
      End Try
    Next
    ' The stamp is written only when no failure cleared blnPass.
    If (blnPass = True) Then
      Dim sw As System.IO.FileStream
      Dim file As System.IO.StreamWriter
      ' FileMode.Create overwrites any existing stamp with the same name under config.XDIR's
      ' system folder.
      sw = New System.IO.FileStream(config.XDIR & "\system\" & config.VER_NO_SUB & ".drn", System.IO.FileMode.Create)
      file = New System.IO.StreamWriter(sw)
      ' Writes config.x가상시계 as yyyy-MM-dd.
      file.WriteLine(Format(config.x가상시계, "yyyy-MM-dd"))
      ' Closing the writer also closes the FileStream it wraps.
      file.Close()
    End If
    ' Leaves the connection open on return, matching the state set at the start; the early Exit
    ' Sub path does not reach this line.
    connUpdate.Open()
    End Sub
#End Region

End Module
