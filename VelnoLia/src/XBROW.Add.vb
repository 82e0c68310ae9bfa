Imports System.Windows.forms
Imports System.Data
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic

Partial Public Class XBROW   ' Form
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너 생성 코드 "

#End Region

    '거래처추가 및 수정
    Public Function F거래처추가() As Boolean
        Dim dao As Object

        Dim dataT2 As New DataTable
        Dim i As Integer

        Dim dataT1 As DataTable
        Dim dapt1 As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim cns As OleDbConnection

        Dim ii As Integer

        ' Code, name and i통장건수 come from the highlighted row, so the copy source is the partner
        ' currently selected in the grid.
        i = lstitem.ActiveRowIndex
        If lstitem.RowCount > 0 Then
            Now항목코드 = CInt(lstitem.Cells(i, posCODE).Value)
            Now항목명 = CStr(lstitem.Cells(i, posNAME).Value)
            i통장건수 = F두자리숫자(lstitem.Cells(i, f.pos(en4대문자_지점.a지점, True, True)).Text)

        Else
            ' With an empty grid there is no source row, so no copy is attempted and a plain new
            ' partner is added.
            i통장건수 = 0
        End If

        If i통장건수 > 0 Then
            ' The title pads i통장건수 to two digits (3 becomes "03") and then appends entry (2) of
            ' that al멀티커넥션 item.
            If MsgBox(Now항목명 + en4대문자_지점.바로, MsgBoxStyle.YesNo, STRZERO(i통장건수, 2) + "" & al멀티커넥션(i통장건수)(2)) = MsgBoxResult.Yes Then
                ' A failed password check against entry (3), or a failed demo capacity check,
                ' returns False before any record is created.
                If Not ChkPass(en2소문자_암호.삭제, 4, al멀티커넥션(i통장건수)(3)) _
                  OrElse Not is데모용량범위내(en4대문자_지점.데모유지, "") Then
                    SIGN("" + STRZERO(i통장건수, 2) + "지점은 등록된 자료가 삭제 되어있습니다.자료는 다른곳으로 복구후 삭제시키셔야 합니다.자세한 설명을 원하시면 프로그램 개발자에게 연락하십시요" & al멀티커넥션(i통장건수)(2), 2, "", True, False, True)
                    Return False
                End If

                '거래처 정보 백업
                Try

                    ' Entry (1) is the other branch's connection string, and the source partner
                    ' row is read into dataT2 by its code.
                    cns = New OleDbConnection(al멀티커넥션(i통장건수)(1))
                    dapt1 = New OleDbDataAdapter(en4대문자_자료전송.SELECT거래처 + CStr(Now항목코드), cns)
                    dataT2 = New DataTable
                    dapt1.Fill(dataT2)
                Catch e As Exception
                    ' If the source read fails, the function returns False and nothing has been
                    ' appended yet.
                    F거래처추가 = False

                    Exit Function

                End Try
            Else
                Return False
            End If
        End If
        ' The setting decides which dialog class performs the append; dao is declared as Object,
        ' so these calls are late-bound.
        If cfg숫자(is등록정보보임, en2소문자_기타.all, "") = 0 Then
            dao = New GuraeGet("", 0, 0, 0)
        Else
            dao = New GuraeGetPic("", 0, 0, 0)
        End If
        ' The fifth tab appends through DbAppend_회계 and passes 4 as its last argument.
        If tabControl.SelectedIndex = 4 Then
            Now항목코드 = dao.DbAppend_회계(tb검색.Text, , , , , , , 4)
        Else
            Now항목코드 = dao.DbAppend(tb검색.Text)
        End If
        dao.Dispose()

        Now신규항목코드 = Now항목코드

        If Now항목코드 > 0 Then
            If i통장건수 > 0 Then
                Try
                    ' The new row is reopened in the local database, and the command builder
                    ' supplies the update command that Update uses.
                    cns = New OleDbConnection(ConnStr)
                    dapt1 = New OleDbDataAdapter(en4대문자_자료전송.SELECT거래처 + CStr(Now항목코드), cns)
                    cb = New OleDbCommandBuilder(dapt1)
                    dataT1 = New DataTable
                    dapt1.Fill(dataT1)
                    ' Columns are copied by position, so both tables must share column order and
                    ' dataT2 needs a row; the name column is skipped, so the typed name is kept.
                    For ii = 0 To dataT1.Columns.Count - 1
                        If dataT1.Columns(ii).Caption <> en4대문자_자료전송.거래처명 Then
                            dataT1.Rows(0).Item(ii) = dataT2.Rows(0).Item(ii)

                        End If
                    Next

                    dapt1.Update(dataT1)
                Catch e As Exception
                    p추가취소 = True
                    F거래처삭제(Now항목코드)
                    F거래처추가 = False

                    Exit Function

                End Try

            End If


            ' Tabs 2 to 4 open dialogs that also receive i통장건수, and tab 3 receives atgr as well;
            ' the other tabs open the partner screen.
            If tabControl.SelectedIndex = 1 Then
                dao = MainUt.F거래처화면("", Now항목코드, 0, 1)
            ElseIf tabControl.SelectedIndex = 2 Then
                dao = New GuraeGet통장("", Now항목코드, i통장건수)
            ElseIf tabControl.SelectedIndex = 3 Then
                dao = New GuraeGet카드("", Now항목코드, i통장건수, atgr)
            ElseIf tabControl.SelectedIndex = 4 Then
                dao = New GuraeGet회계("", Now항목코드, i통장건수)
            Else
                dao = MainUt.F거래처화면("", Now항목코드, 0, 0)
            End If

            ' DataLoadtf is cleared before DataLoad, so the dialog loads the freshly appended
            ' record.
            dao.DataLoadtf = False
            dao.DataLoad()

            ' On OK the list is rebuilt, reloaded and redrawn, then F항목행선택 is called with the new
            ' code; any other result deletes the record.
            If dao.ShowDialog = Windows.Forms.DialogResult.OK Then
                Call ItemForm()
                Call DataLoad(False)
                Call Display()

                Call F항목행선택(Now항목코드)
            Else
                p추가취소 = True
                F거래처삭제(Now항목코드)
            End If
            dao.Dispose()
            ' Whether the dialog ended with OK is returned; when the append yields no code, the
            ' function falls through and returns False.
            Return dao.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Function

    '사용자 추가 및 수정
    Public Function F사원추가() As Boolean
        Dim Dao사원 As SAGTnew
        Dao사원 = New SAGTnew("", 0)
        ' Employees follow the same flow: append first, then show the editor for the new code, and
        ' delete the record if the user does not press OK.
        Now항목코드 = Dao사원.DbAppend(tb검색.Text)
        Dao사원.Dispose()
        Now신규항목코드 = Now항목코드
        If Now항목코드 > 0 Then
            Dao사원 = New SAGTnew("", Now항목코드)
            Dao사원.MinimizeBox = False
            Dao사원.ShowDialog()
            If Dao사원.DialogResult = Windows.Forms.DialogResult.OK Then
                Call ItemForm()
                Call DataLoad(False)
                Call Display()
                Call F항목행선택(Now항목코드)

                ' Records the time of the latest successful employee add.
                s최근사원수정시각 = Now.ToLongTimeString
            Else
                p추가취소 = True
                F사원삭제(Now항목코드)
            End If
            Dao사원.Dispose()
            Return Dao사원.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Function

    Public Function F명함추가() As Boolean

        Dim dao명함정보 As MemberGtNew
        dao명함정보 = New MemberGtNew("", 0)
        ' Business-card contacts are appended and then edited the same way, and cancelling deletes
        ' the new contact.
        Now항목코드 = dao명함정보.DbAppend(tb검색.Text)
        dao명함정보.Dispose()
        Now신규항목코드 = Now항목코드
        If Now항목코드 > 0 Then
            dao명함정보 = New MemberGtNew("", Now항목코드)
            dao명함정보.MinimizeBox = False
            dao명함정보.ShowDialog()
            If dao명함정보.DialogResult = Windows.Forms.DialogResult.OK Then

                Call ItemForm()
                Call DataLoad(False)
                Call Display()
                Call F항목행선택(Now항목코드)
                ' Records the time of the latest successful contact add.
                s최근명함수정시각 = Now.ToLongTimeString
            Else
                p추가취소 = True
                F명함삭제(Now항목코드)
            End If
            dao명함정보.Dispose()
            Return dao명함정보.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Function

End Class
