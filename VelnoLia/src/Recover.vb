Imports System.IO

Public Class Recover

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    Private Sub Recover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbXDB.Text = "스키마(DB)=>   " & XDB

        ' The literal "XDB" means folder mode; any other value shows the server and database names
        ' read through cfgRead.
        If XDB = "XDB" Then
            lbXDBDIR.Text = "폴더(디렉토리)=>   " & XDBDIR & "  Server폴더"
        Else
            lbXDBDIR.Text = "데이타베이스=>   " & cfgRead("DBSERVER", "", "") & "  SERVER(" & cfgRead("DATABASE", "", "")
        End If
    End Sub

    Private Sub bt자료복구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt자료복구.Click
        ' The same "XDB" test picks the folder-based Backup form or BackupSQL. Each opens as a
        ' modal dialog with is긴급복구 set beforehand.
        If XDB = "XDB" Then
            Dim f As New Backup("자료백업", False, False)
            f.is긴급복구 = True
            f.ShowDialog()
        Else
            Dim r As New BackupSQL("자료백업", False, False)
            r.is긴급복구 = True
            r.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' End stops the whole program, not just this form.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        End
    End Sub

    Private Sub bt환경복구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt환경복구.Click
        ' The program ends after the message whether or not the copy succeeded.
        Try
            ' An existing melraria_bak.ini is overwritten. A missing source file goes to the catch
            ' below.
            File.Copy(XDIR & "\cfg\melraria.ini", XDIR & "\cfg\melraria_bak.ini", True)
            MsgBox("원장님의 환경파일을 복구 했습니다." & vbCrLf + _
           "파일명 : MELRARIA_BAK.INI ", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox("환경파일이 없습니다.", MsgBoxStyle.Critical)
        End Try
        End
    End Sub
End Class
