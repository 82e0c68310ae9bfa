Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Event handlers xva and xvg return at once while this flag is False, so selection changes
    ''' and validation do nothing until it is set.
    ''' </summary>
    Private is로드완료 As Boolean
    ''' <summary>
    ''' This number is placed, in quotes, into the SET clause of both update commands in xvc and
    ''' xvd.
    ''' </summary>
    Private n품목코드 As Integer
    ''' <summary>
    ''' Price text boxes, read and written as consecutive 15-character slots by xvk and xvl; the
    ''' box at index 14 uses a three-decimal format.
    ''' </summary>
    Private xsh() As TextBox
    ''' <summary>
    ''' Photo paths for the picture box, filled by xve or xvf and walked with n사진순번 by the
    ''' previous and next buttons.
    ''' </summary>
    Private al사진목록 As ArrayList
    ''' <summary>
    ''' Zero-based position of the photo shown now in al사진목록; the counter label shows it plus one.
    ''' </summary>
    Private n사진순번 As Integer
    Private a자동계산식() As String

#Region "  품목 부위 Data Display"

#Region "  .xuz"

    ''' <summary>
    ''' Splits the item text into a code and a part name, fills the category combo and the xsx
    ''' pairs, and picks the category and code whose entry is found in the item code.
    ''' </summary>
    Private Sub xuz(ByVal itemText As String)
        Dim i, foundIndex As Integer

        Dim itemCode As String
        ' The code comes from the first ten characters and the part name from the next ten, so
        ' the input must keep that fixed-width layout.
        itemCode = UTIL.SUBS(itemText, 1, 10).Trim()  '품목 code
        tb부위.Text = UTIL.SUBS(itemText, 11, 10).Trim()
        foundIndex = -1

        cb쇠고기_돼지_주류.Items.Clear()
        cb주종.Visible = False

        ' When this setting is 1, the form offers only the liquor category, a unit list and a
        ' liquor-kind combo. Otherwise it offers all six categories and searches them one by
        ' one.
        If UTIL.cfg숫자(2320334, 2320314, "") = 1 Then
            '술에서 주종을 선택 입력할 수 있게
            cb쇠고기_돼지_주류.Text = "주   류"
            ' Unit pairs for liquor. Their codes are matched against the item code below, in
            ' list order, with the first hit winning.
            xsx.Add(New String() {"", ""})
            xsx.Add(New String() {"01", "잔"})
            xsx.Add(New String() {"02", "병"})
            xsx.Add(New String() {"03", "박스"})
            xsx.Add(New String() {"04", "되"})
            cb쇠고기_돼지_주류.Items.Add("주   류")

            cb쇠고기_돼지_주류.SelectedIndex = 0

            For i = 0 To xsx.Count - 1
                If UTIL.drAT(itemCode, xsx(i)(0), False) > 0 Then
                    foundIndex = i
                    Exit For
                End If
            Next

            cb주종.Visible = True '주종 및 단위추가
            cb주종.Items.Clear()
            cb주종.Items.Add("국산 소주")
            cb주종.Items.Add("대만 소주")
            cb주종.Items.Add("러시아 소주")
            cb주종.Items.Add("중국 빼주")
            cb주종.Items.Add("중국 청주")
            cb주종.Items.Add("중국 고량주")
            cb주종.Items.Add("호주 양주")
            cb주종.Items.Add("미국 양주")
            cb주종.Items.Add("일본 양주")
            cb주종.Items.Add("이태리 양주")
            cb주종.Items.Add("포토갈 양주")
            cb주종.Items.Add("프랑스 양주")
            cb주종.Items.Add("스페인 양주")

            ' Restores the liquor kind by an exact text match with the stored part name. If
            ' nothing matches, cb주종 stays unselected.
            For i = 0 To cb주종.Items.Count - 1
                If cb주종.Items(i).ToString = tb부위.Text Then
                    cb주종.SelectedIndex = i
                    Exit For
                End If
            Next
            ' In liquor mode the part name is edited through cb주종, whose change handler cb주종_SelectedIndexChanged
            ' copies the chosen text into this hidden box.
            tb부위.Visible = False '부위숨기기
        Else
            cb쇠고기_돼지_주류.Items.Add("소 고 기")
            cb쇠고기_돼지_주류.Items.Add("돼 지 고 기")
            cb쇠고기_돼지_주류.Items.Add("주   류")
            cb쇠고기_돼지_주류.Items.Add("사료,농약")
            cb쇠고기_돼지_주류.Items.Add("의 약 품")
            cb쇠고기_돼지_주류.Items.Add("금   속")

            cb쇠고기_돼지_주류.SelectedIndex = 0
            ' Sets up the default first category before any search, so index 0 stands for the
            ' first category.
            Call xut()

            ' With no stored part name, the category comes only from the fourth character of
            ' the 대분류코드 setting. For example, a value whose fourth character is 3 calls xux
            ' and selects index 3. Any other digit keeps the defaults from xut.
            If tb부위.Text.Length = 0 Then
                s환경값 = UTIL.cfgRead(s환경키, "대분류코드", "")
                Select Case UTIL.drVAL(UTIL.SUBS(s환경값, 4, 1), True)
                    Case 1
                        Call xuy()
                        cb쇠고기_돼지_주류.SelectedIndex = 1
                    Case 2
                        Call xuu()
                        cb쇠고기_돼지_주류.SelectedIndex = 2
                    Case 3
                        Call xux()
                        cb쇠고기_돼지_주류.SelectedIndex = 3
                    Case 4
                        Call xuv()
                        cb쇠고기_돼지_주류.SelectedIndex = 4
                    Case 5
                        Call xuw()
                        cb쇠고기_돼지_주류.SelectedIndex = 5
                    Case Else

                End Select
            Else
                ' With a stored part name, the categories are tried in combo order. After each
                ' helper call, xsx is scanned for a code found in the item code, and the first
                ' category with a hit fixes both the combo index and foundIndex.
                foundIndex = -1

                For i = 0 To xsx.Count - 1
                    If UTIL.drAT(itemCode, xsx(i)(0), False) > 0 Then
                        foundIndex = i
                        cb쇠고기_돼지_주류.SelectedIndex = 0
                        Exit For
                    End If
                Next

                '돼지고기
                If foundIndex = -1 Then
                    Call xuy()
                    For i = 0 To xsx.Count - 1
                        If UTIL.drAT(itemCode, xsx(i)(0), False) > 0 Then
                            foundIndex = i
                            cb쇠고기_돼지_주류.SelectedIndex = 1
                            Exit For
                        End If
                    Next
                End If

                '주류
                If foundIndex = -1 Then
                    Call xuu()
                    For i = 0 To xsx.Count - 1
                        If UTIL.drAT(itemCode, xsx(i)(0), False) > 0 Then
                            foundIndex = i
                            cb쇠고기_돼지_주류.SelectedIndex = 2
                            Exit For
                        End If
                    Next
                End If

                '사료,농약
                If foundIndex = -1 Then
                    Call xux()
                    For i = 0 To xsx.Count - 1
                        If UTIL.drAT(itemCode, xsx(i)(0), False) > 0 Then
                            foundIndex = i
                            cb쇠고기_돼지_주류.SelectedIndex = 3
                            Exit For
                        End If
                    Next
                End If

                '의약용
                If foundIndex = -1 Then
                    Call xuv()
                    For i = 0 To xsx.Count - 1
                        If UTIL.drAT(itemCode, xsx(i)(0), False) > 0 Then
                            foundIndex = i
                            cb쇠고기_돼지_주류.SelectedIndex = 4
                            Exit For
                        End If
                    Next
                End If

                '금 속
                If foundIndex = -1 Then
                    Call xuw()
                    For i = 0 To xsx.Count - 1
                        If UTIL.drAT(itemCode, xsx(i)(0), False) > 0 Then
                            foundIndex = i
                            cb쇠고기_돼지_주류.SelectedIndex = 5
                            Exit For
                        End If
                    Next
                End If
            End If


        End If

        ' Rebuilds the code combo from whatever xsx holds now. Each entry reads as the code,
        ' two spaces, then the name.
        cb부위코드.Items.Clear()

        For i = 0 To xsx.Count - 1
            cb부위코드.Items.Add(xsx(i)(0) & "  " & xsx(i)(1))
        Next

        ' Setting SelectedIndex here raises xva, which may overwrite tb부위 or tb비고 if is로드완료 is
        ' already True.
        If foundIndex > -1 Then
            cb부위코드.SelectedIndex = foundIndex
        Else
            cb부위코드.SelectedIndex = 0
        End If

    End Sub


#End Region

#Region "  .xva"

    ''' <summary>
    ''' Reacts to a new code choice. When the 2320744 setting is 1, it only fills the note
    ''' according to whether a part name exists. Otherwise it copies the name of the chosen pair
    ''' into tb부위.
    ''' </summary>
    Private Sub xva(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb부위코드.SelectedIndexChanged
        If is로드완료 = False Then


            Return
        End If

        If UTIL.cfg숫자(2320744, 2320724, "") = 1 Then
            If tb부위.Text.Trim.Length = 0 Then
                tb비고.Text = ""
            Else
                tb비고.Text = "0.식료품대신사용가능"
            End If
        Else
            ' This relies on the combo entries being built from xsx in the same order, so the
            ' selected index is also a valid xsx index.
            tb부위.Text = xsx(cb부위코드.SelectedIndex)(1)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Keeps tb부위 equal to the chosen liquor kind, which xuz later matches against to restore
    ''' the selection.
    ''' </summary>
    Private Sub cb주종_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb주종.SelectedIndexChanged

        tb부위.Text = cb주종.Text
    End Sub

#End Region

#Region "  관리코드 변경"

#Region "  .xvc"

    ''' <summary>
    ''' Updates 관리번호 to n품목코드 on rows whose 관리코드 equals the text box value, using a new connection
    ''' for each click.
    ''' </summary>
    Private Sub xvc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt관리코드.Click
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        Try
        conn.Open()
        cmd품목 = conn.CreateCommand

        ' The Jet engine gets bracketed table and column names, and other engines get plain
        ' names. Both forms pass the code as a positional "?" parameter, which OleDb binds by
        ' order rather than by name.
        If config.XDB = "JET OLEDB:ENGINE" Then
            Me.cmd품목.CommandText = "UPDATE [품목] SET [관리번호] = '" & n품목코드 & "' WHERE [관리코드]= ?"
        Else
            Me.cmd품목.CommandText = "UPDATE 품목 SET 관리번호 = '" & n품목코드 & "' WHERE 관리코드= ?"
        End If
        cmd품목.Parameters.AddWithValue("@관리코드", tb관리코드.Text)

        ' A positive result shows the duplicate warning, and any other result shows the change
        ' message. The connection is closed only after the message box is dismissed.
        If cmd품목.ExecuteNonQuery > 0 Then
            MsgBox("중복되는 관리코드가 있습니다", MsgBoxStyle.Critical, "확인")

        Else
            MsgBox("관리코드 변경", MsgBoxStyle.Information, "확인")
        End If

        Finally
            conn.Close()
        End Try
    End Sub

#End Region

#Region "  .xvd"

    ''' <summary>
    ''' Same flow as xvc, but it sets 비고1 to n품목코드 and matches 관리코드 against the note box text.
    ''' </summary>
    Private Sub xvd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt비고.Click
        Dim conn As New OleDb.OleDbConnection(config.ConnStr)
        Try
        conn.Open()
        cmd품목 = conn.CreateCommand

        If config.XDB = "JET OLEDB:ENGINE" Then
            Me.cmd품목.CommandText = "UPDATE [품목] SET [비고1] = '" & n품목코드 & "' WHERE [관리코드]= ?"
        Else
            Me.cmd품목.CommandText = "UPDATE 품목 SET  비고1 = '" & n품목코드 & "' WHERE 관리코드= ?"
        End If
        cmd품목.Parameters.AddWithValue("@관리코드", tb비고.Text)

        If cmd품목.ExecuteNonQuery > 0 Then
            MsgBox("중복되는 관리코드가 있습니다", MsgBoxStyle.Critical, "확인")

        Else
            MsgBox("관리코드 변경", MsgBoxStyle.Information, "확인")
        End If

        Finally
            conn.Close()
        End Try
    End Sub
#End Region

#End Region

#Region "  품목 사진"

#Region "  .xve"

    ''' <summary>
    ''' Builds the photo list from the semicolon-separated names in the photo label and shows
    ''' the first one. If the list is empty, the counter and buttons keep their previous state.
    ''' </summary>
    Private Sub xve()
        Dim path As String
        Dim files() As String
        Dim i As Integer

        path = UTIL.cfgRead("품목", "", "")
        If path.Length > 0 AndAlso UTIL.drRIGHT(path, 1) <> "\" Then path = path & "\"
        files = UTIL.drSPLIT(lb품목사진.Text, ";", 0, 1000) ' 1000개 사진까지만 지원합니다.

        al사진목록 = New ArrayList

        For i = 0 To files.Length - 1
            ' Names that drAT reports as 0 against "SUSICFG" get the configured 품목 folder
            ' prepended, and other names are kept as written.
            If UTIL.drAT("SUSICFG", files(i).ToLower, False) = 0 Then
                al사진목록.Add(path & files(i))
            Else
                al사진목록.Add(files(i))
            End If
        Next

        If al사진목록.Count > 0 Then
            lb사진갯수.Text = "1/" & UTIL.PSTR(al사진목록.Count)

            ' A failed image assignment is ignored so that the counter and navigation still
            ' appear.
            Try
                pb품목사진.ImageLocation = al사진목록(0)
            Catch ex As Exception

            End Try
            n사진순번 = 0
            lb사진갯수.Visible = True
            bt이전.Visible = True
            bt다음.Visible = True

        End If
    End Sub
#End Region

#Region " .xvf"

    ''' <summary>
    ''' Finds photos in the configured folder whose names are the management code plus one
    ''' wildcard character before .jpg. For example, code A100 matches A1001.jpg. The result is
    ''' sorted so the order is stable.
    ''' </summary>
    Private Sub xvf()
        '//품목의 사진 경로에 보면 자동으로 사진을 로드해줍니다.
        If lb품목사진.Text.Trim.Length > 1 Or tb관리코드.Text.Trim.Length = 0 Then Return

        Dim path As String
        Dim dir As IO.DirectoryInfo
        Dim file As IO.FileInfo

        path = UTIL.cfgRead("품목", "", "")
        ' Adds a trailing backslash so the folder path is complete even when the setting lacks
        ' one.
        If UTIL.drRIGHT(path, 1) <> "\" Then path = path & "\"

        dir = New IO.DirectoryInfo(path)

        With dir
            If .Exists Then
                al사진목록 = New ArrayList()
                Try
                    For Each file In .GetFiles(tb관리코드.Text.Trim & "?.jpg")
                        al사진목록.Add(file.FullName)
                    Next
                    ' Sorting by full path makes the photo order follow the file names. If the
                    ' search throws, the list keeps whatever was collected so far.
                    al사진목록.Sort()

                Catch ex As Exception

                End Try

                If al사진목록.Count > 0 Then
                    lb사진갯수.Text = "1/" & UTIL.PSTR(al사진목록.Count)
                    pb품목사진.ImageLocation = al사진목록(0)
                    n사진순번 = 0
                    lb사진갯수.Visible = True
                    bt이전.Visible = True
                    bt다음.Visible = True
                End If
            End If
        End With
    End Sub
#End Region

#Region "  .xvg"

    ''' <summary>
    ''' Runs the automatic photo search after the code box loses focus, but only once is로드완료 is
    ''' True and a photo folder is configured.
    ''' </summary>
    Private Sub xvg(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb관리코드.Validated

        If is로드완료 = False Or UTIL.cfgRead("품목", "", "").Length = 0 Then
            Return
        End If

        '//품목의 사진경로에 파일이 있는지 확인해서 품목의 사진에 자동으로 잡아줍니다
        Call xvf()
    End Sub
#End Region

#Region "  .xvh"

    ''' <summary>
    ''' Moves one photo forward and stops at the last one. For example, with three photos and
    ''' n사진순번 at 2, the condition 2+1=3 returns without change, and the label stays "3/3".
    ''' </summary>
    Private Sub xvh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다음.Click
        If al사진목록.Count = 0 Or n사진순번 + 1 = al사진목록.Count Then
            Return
        End If

        n사진순번 = n사진순번 + 1
        pb품목사진.ImageLocation = al사진목록(n사진순번)
        lb사진갯수.Text = UTIL.PSTR(n사진순번 + 1) & "/" & UTIL.PSTR(al사진목록.Count)
    End Sub
#End Region

#Region "  .xvi"

    ''' <summary>
    ''' Moves one photo back and stops at the first. The label shows n사진순번+1 over the total, such
    ''' as "1/3" after stepping back from the second photo.
    ''' </summary>
    Private Sub xvi(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt이전.Click
        If al사진목록.Count = 0 Or n사진순번 = 0 Then
            Return
        End If

        n사진순번 = n사진순번 - 1
        pb품목사진.ImageLocation = al사진목록(n사진순번)
        lb사진갯수.Text = UTIL.PSTR(n사진순번 + 1) & "/" & UTIL.PSTR(al사진목록.Count)

    End Sub
#End Region

#End Region

#Region "  철강스트링"

#Region " .xvj"

    ''' <summary>
    ''' Converts the steel attributes to and from a 20-character string. Characters 1–2 hold the
    ''' kind index, 3–7 the specific gravity and 8–12 the structure rate. Write mode builds the
    ''' string, and read mode fills the controls and returns an empty string.
    ''' </summary>
    Private Function xvj(ByVal text As String, ByVal isWrite As Boolean) As String

        '//isWrite: false=읽기, true=쓰기
        If isWrite = True Then
            Return UTIL.ASPACE(UTIL.drSTR(cb철강종류.SelectedIndex, 2) & UTIL.ASPACE(tb철강비중.Text.Trim, 5) & UTIL.ASPACE(tb철강구조율.Text.Trim, 5), 20)

        Else
            Dim structureRate, gravity As String
            Dim steelKind As Integer

            ' The read offsets mirror the write layout: two characters for the kind, then two
            ' 5-character fields.
            steelKind = UTIL.drVAL(UTIL.SUBS(text, 1, 2), True)
            gravity = UTIL.SUBS(text, 3, 5)
            structureRate = UTIL.SUBS(text, 8, 5)

            tb철강비중.Text = gravity
            tb철강구조율.Text = structureRate

            ' A kind index outside the combo's range throws, and the handler falls back to the
            ' first entry.
            Try
                cb철강종류.SelectedIndex = steelKind
            Catch ex As Exception
                cb철강종류.SelectedIndex = 0
            End Try

            Return ""
        End If

    End Function
#End Region

#Region "  .xvk"

    ''' <summary>
    ''' Skips the first 20 characters, which is the width of the steel string from xvj. Each
    ''' price box i then takes a 15-character slot starting at i*15+1 of the remainder. For
    ''' example, box 2 reads characters 31–45 of the remainder, which are 51–65 of the input.
    ''' </summary>
    Private Sub xvk(ByVal text As String)
        text = UTIL.SUBS(text, 21, 10000000)

        Dim format As String = config.xxPICPR
        Dim i As Integer
        For i = 0 To xsh.Length - 1
            ' Only box 14 gets three decimals, and every other box uses the configured price
            ' format.
            If i = 14 Then
                format = "###0.000"
            Else
                format = config.xxPICPR
            End If

            xsh(i).Text = UTIL.TRA(UTIL.drVAL(UTIL.SUBS(text, i * 15 + 1, 15), True), format, "###0.0", -1, -1)
        Next
    End Sub
#End Region

#Region "  .xvl"

    ''' <summary>
    ''' Concatenates every price box padded to 15 characters in box order. Placed after xvj's 20
    ''' characters, this gives the layout that xvk reads.
    ''' </summary>
    Private Function xvl() As String
        Dim result As String = ""
        Dim i As Integer

        For i = 0 To xsh.Length - 1
            result += UTIL.ASPACE(xsh(i).Text.Trim, 15)
        Next

        Return result
    End Function
#End Region

#End Region

#Region "  .xvm"

    ''' <summary>
    ''' Any tab change while MainUt.F특수업종(5) is False asks for a password through UTIL.SIGN and
    ''' then forces the first tab back.
    ''' </summary>
    Private Sub xvm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        If MainUt.F특수업종(5) = False Then
            UTIL.SIGN("065", 2, "비밀번호를 입력하세요", True, False, True)
            TabControl1.SelectedIndex = 0
            Return
        End If
    End Sub

#End Region

#Region " .xvn"

    ''' <summary>
    ''' Opens the automatic unit-price settings dialog. Only an OK result reloads a자동계산식 from the
    ''' 환경 setting, split on "|", so that changes made in the dialog take effect here.
    ''' </summary>
    Private Sub xvn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt자동단가계산환경.Click
        Dim dlg As New AutoInpr

        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            a자동계산식 = UTIL.drSPLIT(UTIL.cfgRead("환경", "", ""), "|", 26, 1000)
        End If
        dlg.Dispose()
    End Sub
#End Region


End Class
