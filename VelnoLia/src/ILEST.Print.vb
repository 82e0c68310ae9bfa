Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    Private is즉시인쇄 As Boolean
    Private n레코드번호 As Integer
    Private s건명 As String
    Private s납품기한 As String
    Private s납품장소 As String
    Private s지급조건 As String
    Private s일정 As String
    Private s기타1 As String
    Private s기타2 As String

    ''' <summary>
    ''' Loads the saved header for the current order into the controls; call it after the key fields
    ''' are set and before bt인쇄.
    ''' </summary>
    Public Sub F초기화()
        Me.Text = InWork & " 명세표"
        Me.cb양식.DataSource = New String() {"명세표(3단)", "명세표(2단)", "zentavel", "velrito"}
        Me.cb폰트.DataSource = New String() {"굴림체1", "돋움체1", "바탕체1", "굴림체2", "돋움체2", "바탕체2", ""}
        Me.cb일자표시.DataSource = New String() {"표준핸드글씨", "아라엘핸드글씨", "손글씨체1", "손글씨체2", "", ""}

        ' The layout-change button is enabled only when ChkPass returns True for 70.
        Me.bt양식변경.Enabled = ChkPass("", 70, "")
        Me.myFp.Hide() : Me.myMINI.Hide()


        Using mCon As New OleDbConnection(ConnStr)
        mCon.Open()
        Dim mCmd As OleDbCommand = mCon.CreateCommand
        mCmd.CommandText = "Select * FROM BasicILS WHERE jDate=? And JNO=? AND CUST=? AND GJNO=?"
        ' If YEAR4 returns Nothing, an empty string is bound so the parameter still has a value.
        mCmd.Parameters.AddWithValue("@jDate", If(YEAR4(mDate), ""))
        mCmd.Parameters.AddWithValue("@JNO", InWorkKind)
        mCmd.Parameters.AddWithValue("@CUST", mCust)
        mCmd.Parameters.AddWithValue("@GJNO", mJunNo)
        Using mRd As OleDbDataReader = mCmd.ExecuteReader

        ' Only the first matching row is read. With no row, n레코드번호 keeps its earlier value, 0 on a
        ' new form, so bt인쇄 inserts.
        If mRd.Read = True Then
            n레코드번호 = mRd.Item("번호")
            s건명 = NullToStr(mRd.Item("건명"))
            s납품기한 = NullToStr(mRd.Item("납품기한"))
            s납품장소 = NullToStr(mRd.Item("납품장소"))
            s지급조건 = NullToStr(mRd.Item("지급조건"))
            ' 일정 has no control on this form; the value read here is written back unchanged on
            ' update.
            s일정 = NullToStr(mRd.Item("일정"))
            s기타1 = NullToStr(mRd.Item("기타1"))
            s기타2 = NullToStr(mRd.Item("기타2"))
            Me.tb건명.Text = s건명
            ' Both dates and the title are cut from fixed positions in the one 납품기한 text that bt인쇄
            ' builds.
            Me.dt납기.Value = CTOD(SUBS(s납품기한, 1, 10))
            Me.dt유효.Value = CTOD(SUBS(s납품기한, 14, 10))
            Me.tb납품장소.Text = s납품장소
            ' Deposit and interim payment share the one 지급조건 text and are cut out by position.
            Me.tb계약금.Text = TRG(drVAL(SUBS(s지급조건, 1, 10)), xxPICGUM, "<Z,ZZZ,ZZZ,ZZZ")
            Me.tb중도금.Text = TRG(drVAL(SUBS(s지급조건, 14, 10)), xxPICGUM, "<Z,ZZZ,ZZZ,ZZZ")
            Me.tb기타1.Text = s기타1
            Me.tb기타2.Text = s기타2
            Me.tb제목.Text = SUBS(s납품기한, 24, 11)
            Me.tb주문번호.Text = NullToStr(mRd.Item("주문번호"))
        End If
        If Me.tb기타1.Text = "" Then Me.tb기타1.Text = p기타1
        If Me.tb기타2.Text = "" Then Me.tb기타2.Text = p기타2
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Closes without saving.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prints without user input: is즉시인쇄 is set and tb제목_Enter runs before the same save-and-print
    ''' path as the button.
    ''' </summary>
    Public Sub PDAprint()
        Me.is즉시인쇄 = True
        tb제목_Enter()
        bt인쇄_Click(New Object, New System.EventArgs)
    End Sub

    '--> 입력값에 대한 저장/출력 부분
    Public Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Me.is인쇄완료버튼 = True
        Me.Cursor = Cursors.WaitCursor

        s건명 = Me.tb건명.Text

        ' For special trade 38 with the delivery box unchecked, ten spaces stand in for the
        ' delivery date, so the validity date and title keep their positions.
        If MainUt.F특수업종(38) AndAlso Me.ck납품예정일.Checked = False Then
            s납품기한 = SPACE(10) & "   " & DTOC(Me.dt유효.Value) & Me.tb제목.Text
        Else
            s납품기한 = DTOC(Me.dt납기.Value) & "   " & DTOC(Me.dt유효.Value) & Me.tb제목.Text
        End If

        s납품장소 = Me.tb납품장소.Text
        s지급조건 = drSTR(drVAL(Me.tb계약금.Text), 10) & " / " & drSTR(drVAL(Me.tb중도금.Text), 10)
        ' Notes are cut to 255 characters by drLEFT before saving.
        s기타1 = drLEFT(Me.tb기타1.Text, 255)
        s기타2 = drLEFT(Me.tb기타2.Text, 255)

        Dim mCon As New OleDbConnection(ConnStr)
        mCon.Open()
        Dim mCmd As OleDbCommand = mCon.CreateCommand
        ' A positive 번호 from F초기화 or an earlier insert means a row exists, so it is updated by 번호; otherwise a new row
        ' is inserted under the order's key fields.
        If n레코드번호 > 0 Then
            mCmd.CommandText = "Update BasicILS SET 건명=?,납품기한=?,납품장소=?,지급조건=?,일정=?,기타1=?,기타2=? Where 번호=?"
            mCmd.Parameters.AddWithValue("@건명", If(s건명, ""))
            mCmd.Parameters.AddWithValue("@납품기한", If(s납품기한, ""))
            mCmd.Parameters.AddWithValue("@납품장소", If(s납품장소, ""))
            mCmd.Parameters.AddWithValue("@지급조건", If(s지급조건, ""))
            mCmd.Parameters.AddWithValue("@일정", If(s일정, ""))
            mCmd.Parameters.AddWithValue("@기타1", If(s기타1, ""))
            mCmd.Parameters.AddWithValue("@기타2", If(s기타2, ""))
            mCmd.Parameters.AddWithValue("@번호", n레코드번호)
        Else
            mCmd.CommandText = "Insert Into BasicILS " &
              "(jDate,jNO,gJNO,CUST,건명,납품기한,납품장소,지급조건,일정,기타1,기타2) " &
            "values(?,?,?,?,?,?,?,?,?,?,?)"
            mCmd.Parameters.AddWithValue("@jDate", If(YEAR4(mDate), ""))
            mCmd.Parameters.AddWithValue("@jNO", InWorkKind)
            mCmd.Parameters.AddWithValue("@gJNO", mJunNo)
            mCmd.Parameters.AddWithValue("@CUST", mCust)
            mCmd.Parameters.AddWithValue("@건명", If(s건명, ""))
            mCmd.Parameters.AddWithValue("@납품기한", If(s납품기한, ""))
            mCmd.Parameters.AddWithValue("@납품장소", If(s납품장소, ""))
            mCmd.Parameters.AddWithValue("@지급조건", If(s지급조건, ""))
            mCmd.Parameters.AddWithValue("@일정", If(s일정, ""))
            mCmd.Parameters.AddWithValue("@기타1", If(s기타1, ""))
            mCmd.Parameters.AddWithValue("@기타2", If(s기타2, ""))
        End If
        Try
            mCmd.ExecuteNonQuery()
            If n레코드번호 <= 0 Then
                mCmd.Parameters.Clear()
                mCmd.CommandText = "Select 번호 FROM BasicILS WHERE jDate=? And JNO=? AND CUST=? AND GJNO=?"
                mCmd.Parameters.AddWithValue("@jDate", If(YEAR4(mDate), ""))
                mCmd.Parameters.AddWithValue("@JNO", InWorkKind)
                mCmd.Parameters.AddWithValue("@CUST", mCust)
                mCmd.Parameters.AddWithValue("@GJNO", mJunNo)
                n레코드번호 = CInt(mCmd.ExecuteScalar())
            End If
        Catch ex As Exception
            ' On failure the connection is closed, the cursor restored and the message shown, and
            ' nothing is printed.
            mCon.Close()
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message) : Exit Sub
        End Try


        'BUILD 0.40 추가 20150325 ~
        Me.frm인쇄 = New frmPRINT
        config.al독립폼.Add(New Object() {Me.frm인쇄, ""}) '20150330
        Me.frm인쇄.p이메일거래처 = mCust

        ' The connection opened for the save stays open for these reads and is closed only after
        ' them.
        Me.frm인쇄.p상호 = GuraeReadFast(mCon, "상호", mCust, False, False)
        Me.frm인쇄.p휴대폰 = GuraeReadFast(mCon, "Hp", mCust, False, False)
        Me.frm인쇄.c주문번호 = STRT(mDate) & "-" & STRZERO(mJunNo, 5)
        mCon.Close()


        If Me.ck사용자엑셀파일1.Checked = True Then
            Dim 엑셀출력_폴더 = F엑셀파일저장폴더()
            Dim mDlg As New OpenFileDialog
            mDlg.InitialDirectory = 엑셀출력_폴더
            mDlg.Filter = "Excel파일(*.xls)|*.xls|Excel파일(*.xlsx)|*.xlsx"
            mDlg.Multiselect = False
            ' Cancelling returns with the header already saved.
            If mDlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Me.Cursor = Cursors.Arrow : Exit Sub
            Dim mFileName As String = mDlg.FileName
            F증발(mFileName)

        ElseIf Me.ck사용자엑셀파일2.Checked = True Then
            F한성()

        Else '● 일반성형 출력
            ' Read before printing; after printing the same value is written under the key
            ' "__한부출력여부_임시".
            Dim 한부출력여부_임시 = CInt(cfg숫자("20100609_한부출력_임시", 0, ""))
            Dim 한부출력_거래처 As Integer = 0
            ' Because the operators are And rather than AndAlso, VIP유료(False) is called even when
            ' mCust is 0.
            If mCust > 0 And (svRCOMP > 0 And VIP유료(False)) Then
                'BUILD 0.40 수정 20150316 ~
                한부출력_거래처 = GuraeRead("한부출력", mCust, False, False)
                ' Stored in "_Recent_OneCopy" only when the customer's setting is positive.
                If 한부출력_거래처 > 0 Then cfg("_Recent_OneCopy", CStr(한부출력_거래처))
            End If

            ' The order of the checks sets priority: work kind 38 comes before the mini printer,
            ' and the mini printer before cb양식. For example, index 1, "명세표(2단)", matches no branch
            ' and falls through to F표준서식.
            If config.cfgFWORK = 38 Then
                F세이()

            ElseIf Me.is미니프린터 Then
                F미니프린터_인쇄()

            ElseIf cb양식.SelectedIndex = 0 Then '--> 일반적인 조달 명세표
                F기본서식()

            ElseIf cb양식.SelectedIndex = 2 Then '--> 특수 명세표
                F정원특수서식()

            ElseIf cb양식.SelectedIndex = 3 Then '--> velrito 명세표
                F민주서식()

            Else '--> 신규
                F표준서식()
            End If


            cfg("__한부출력여부_임시", CStr(한부출력여부_임시))
        End If

        ' Restored only on this path; the early exits above restore the cursor themselves.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
