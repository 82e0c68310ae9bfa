#Region "Imports"

Imports System
Imports System.Windows.Forms
Imports System.Drawing.Color

Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Drawing.Imaging

Imports System.Net.Sockets

Imports System.Data
Imports System.Data.OleDb


Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Imports dNet
Imports BarcodeLib

#End Region

Imports System.Runtime.InteropServices.Marshal

Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form
#Region "사무실전화,수신모니터"


#Region "필드"

#Region "모니터링"


#End Region




#End Region

#Region "기존-키사무실"

#Region "Vars"
    ''' <summary>
    ''' Looks up an incoming caller's number in the 상호 table, records the call in suSMS and
    ''' optionally shows a balloon pop-up through Noti_CID. CID거래처검색 builds several forms of the
    ''' number and picks one of two query paths by XDB. It opens a single connection that serves
    ''' both the lookup and the insert into suSMS. The two buttons work on the same call log and the
    ''' selected customer: one deletes every suSMS row and empties lstitem, and the other opens a
    ''' desktop or transaction form keyed by amfz.
    ''' </summary>
    Private amfz As Integer
#End Region

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil; every string concatenated into the queries below goes through it.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Called per incoming call with the time, caller number, dialled number and optional status.
    ''' Only the first matching 상호 row supplies the name and ID written to the log.
    ''' </summary>
    Public Sub CID거래처검색(ByVal c시각 As String, ByVal c발신전화 As String, ByVal c수신전화 As String, Optional ByVal c상태 As String = "")
        AddUserMsg("수신전화:" & c발신전화 & " (" & c수신전화)
        '--------------------------------------------------------
        Dim ccm As OleDbCommand
        Dim ccn As OleDbConnection
        Dim ccda As OleDbDataAdapter
        Dim ctb As DataTable

        Dim c지역전화 As String = ""
        Dim c집전화 As String = c발신전화

        Dim c상호명 As String
        Dim c고객ID As Integer

        Dim c순화번호 As String = c발신전화

        ' When drAT finds no '-', c지역전화 stays empty and c집전화 and c순화번호 both remain the raw caller
        ' number.
        Dim i시작 As Integer = drAT("-", c발신전화, False)
        If i시작 > 0 Then
            c지역전화 = SUBS(c발신전화, 1, i시작 - 1) '지역전화
            c순화번호 = SUBS(c발신전화, i시작 + 1, 10000000) '순화번호
            c집전화 = c지역전화 & "." & SUBS(c발신전화, i시작 + 1, 10000000)
        End If

        Dim cSearching As String = ""

        cSearching = tb강제지역번호.Text & " or 유선전1=" & c순화번호

        c순화번호 = STRT(c순화번호, "-", "")
        cSearching = STRT(cSearching, "-", "")

        ' One connection serves both the lookup and the insert and is closed at the end; a failure
        ' in Open itself is not caught here.
        ccn = New OleDbConnection(ConnStr)
        ccn.Open()
        ctb = New DataTable

        '*Station에서 발신된 전화번호는 [지역번호+순화번호]다.
        If XDB = "CTM_2020" Then
            ' In the CTM_2020 path the number is tried raw, rebuilt as area-dash-rest, and finally
            ' without its area part.
            Dim 지역번호2 As String = ""

            Dim c순화번호2 As String = c발신전화
            Dim 삭지역번호2 As String = c발신전화

            Dim k = drAT("-", c발신전화, False)
            If k > 0 Then
                지역번호2 = SUBS(c발신전화, 1, k - 1) '지역전화
                삭지역번호2 = SUBS(c발신전화, k + 1, 10000000) '순화번호
                c순화번호2 = 지역번호2 & "-" & SUBS(c발신전화, k + 1, 10000000)
            End If

            ' Joins 상호폰, matching the raw number against the three phone columns and the rebuilt
            ' form against those plus 팩스번호.
            Dim dSQL As String = "select 상호.KEY ID, 상호, 유선전1, '' DBNO, 유선전1 num1, 팩스번호, 유선전2, 유선전3, '±1' 구분 FROM 상호 INNER JOIN 상호폰 ON 상호.Key=상호폰.일반키 Where (유선전1='" & SqlText(c발신전화) & _
                                 "' or 유선전2='" & SqlText(c발신전화) & _
                                 "' or 유선전3='" & SqlText(c발신전화) & _
                                 "' or 유선전1='" & SqlText(c순화번호2) & _
                                 "' or 유선전2='" & SqlText(c순화번호2) & _
                                 "' or 유선전3='" & SqlText(c순화번호2) & _
                                 "' or 팩스번호='" & SqlText(c순화번호2) & _
                                 "')"

            ccda = New OleDbDataAdapter(dSQL, ccn)
            Try

                ccda.Fill(ctb)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' The fallback runs only when the first query returned no rows, and its rows land in
            ' the same ctb.
            If ctb.Rows.Count = 0 Then
                Dim dSQL2 As String = "select KEY ID, '±2' 구분, 상호, 유선전1, 유선전1 num1, Replace(유선전1,'-','') 발신전화 from 상호 where (유선전1='" & SqlText(삭지역번호2) & _
                                      "' or 유선전2='" & SqlText(삭지역번호2) & _
                                      "' or 유선전3='" & SqlText(삭지역번호2) & _
                                      "' or 팩스번호='" & SqlText(삭지역번호2) & _
                                      "')"

                ccda = New OleDbDataAdapter(dSQL2, ccn)
                Try

                    ccda.Fill(ctb)

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Else
            Dim sql As String
            ' When the area part matches the start of tb강제지역번호, a UNION ALL checks each phone
            ' column and the fax column separately, tagging 구분 ±1 to ±4 by column and also
            ' comparing dash-stripped column values.
            If c지역전화 = drLEFT(tb강제지역번호.Text, c지역전화.Length) Then
                sql = "select KEY ID, '±1' 구분, 상호, 유선전1, Replace(유선전1,'-','') 발신전화 from 상호 where (Replace(유선전1,'-','')='" & SqlText(c순화번호) & _
                      "' or 유선전1='" & SqlText(c순화번호) & _
                      "' or 유선전1='" & SqlText(c집전화) & _
                      "') Union ALL select KEY ID, '±2' 구분, 상호, 유선전2, Replace(유선전2,'-','') 발신전화 from 상호 where (Replace(유선전2,'-','')='" & SqlText(c순화번호) & _
                      "' or 유선전2='" & SqlText(c순화번호) & _
                      "' or 유선전2='" & SqlText(c집전화) & _
                      "') Union ALL select KEY ID, '±3' 구분, 상호, 유선전3, Replace(유선전3,'-','') 발신전화 from 상호 where (Replace(유선전3,'-','')='" & SqlText(c순화번호) & _
                      "' or 유선전3='" & SqlText(c순화번호) & _
                      "' or 유선전3='" & SqlText(c집전화) & _
                      "') Union ALL select KEY ID, '±4' 구분, 상호, 팩스번호, Replace(팩스번호,'-','') 발신전화 from 상호 where (Replace(팩스번호,'-','')='" & SqlText(c순화번호) & _
                      "' or 팩스번호='" & SqlText(c순화번호) & _
                      "' or 팩스번호='" & SqlText(c집전화) & _
                      "')"
            Else
                ' Otherwise only c집전화 is compared, against all four columns at once.
                sql = "select KEY ID, '±1' 구분, 상호, 유선전1, Replace(유선전1,'-','') 발신전화 from 상호 where (유선전1='" & SqlText(c집전화) & _
                      "' or 유선전2='" & SqlText(c집전화) & _
                      "' or 유선전3='" & SqlText(c집전화) & _
                      "' or 팩스번호='" & SqlText(c집전화) & _
                      "')"
            End If
            ccda = New OleDbDataAdapter(sql, ccn)
            Try
                ccda.Fill(ctb)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If


        '<<변수기본값
        c상호명 = ""

        '조건에 맞는 상호가 있다면...
        If ctb.Rows.Count > 0 Then
            c상호명 = ctb.Rows(0)("상호").ToString()
            ' With no match c고객ID keeps the Integer default 0 and c상호명 stays empty, so the log row
            ' stores 0 and a blank name.
            c고객ID = ctb.Rows(0)("ID")
        End If

        ccm = ccn.CreateCommand()

        ' c고객ID is inserted unquoted as a number; all text values pass through SqlText.
        ccm.CommandText = "insert into suSMS(kTime,s발신전화,s수신전화,s상호,s상태,s고객ID,s직원) values ('" & SqlText(c시각) & "','" & SqlText(c발신전화) & "','" & SqlText(c수신전화) & "','" & SqlText(c상호명) & "','" & SqlText(c상태) & "'," & c고객ID & ",'" & SqlText(amgr) & "')"

        If ctm수신알림창.Checked Then
            ' The balloon is raised before the insert runs, so it appears even when the insert
            ' fails.
            Notify풍선알림(Noti_CID, "CID", "발신자 정보", c상태 & "발신전화: " & c발신전화 & " " & c상호명 & " (" & c수신전화, 10000, True, System.Windows.Forms.ToolTipIcon.Info)
        End If

        ' An insert error only shows a message box, so the connection is still closed and "Insert
        ' CID" is still logged.
        Try
            ccm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ccn.Close()
        AddUserMsg("Insert CID: " & c발신전화)
        '--------------------------------------------------------
    End Sub


    Private Sub bt발신자정보초기화_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt발신자정보초기화.Click
        ' Answering No leaves the log untouched.
        If MsgBox("발신자정보를 초기화하시겠습니까?.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        '--------------------------------------------------------
        Dim ccm As OleDbCommand
        Dim ccn As OleDbConnection

        ccn = New OleDbConnection(ConnStr)
        ccn.Open()

        Try
            ccm = ccn.CreateCommand()
            ' Removes every suSMS row with no filter. A failure here stops the sub before the grid
            ' is emptied.
            ccm.CommandText = "DELETE FROM suSMS"
            ccm.ExecuteNonQuery()
        Finally
            ccn.Close()
        End Try
        '--------------------------------------------------------
        lstitem.RowCount = 0
    End Sub

    Private Sub bt거래표입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래표입력.Click

        ' Does nothing while amfz is 0.
        If amfz = 0 Then Exit Sub
        ' All three conditions must hold to open DeskTop and pass it the selected name from
        ' lb선택거래처; otherwise the transaction sheet is used.
        If F랜용(True) And (xJIGWON = "E" Or xJIGWON = "O") And DTOC4(x서버시계, False) <= KEYLIMIT Then
            F독립폼관리(New DeskTop(), "", False, False)
            x상담창_상호검색 = F순상호(lb선택거래처.Text)
        Else
            Dim f As Form = F폼존재("TIOSHEET", "TIO * " & aComKind원본(2) & "*")
            ' An existing form found by F폼존재 is shown as it is; only a new TIOSHEET receives 3 and
            ' the current amfz.
            If f Is Nothing Then f = New TIOSHEET(3, amfz)
            ' A 0 for the SDI setting makes the sheet an MDI child of n메인폼.
            If cfg숫자("SDI", "SDI", "") = 0 Then f.MdiParent = n메인폼
            f.WindowState = System.Windows.Forms.FormWindowState.Normal
            f.Show()
            f.Focus()
        End If
    End Sub

#End Region

#End Region

End Class
