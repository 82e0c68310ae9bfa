''' <summary>
''' Zips a chosen folder into a fixed archive path: the folder button stores the picked path in the
''' label, and the compress button builds its item list from that label text.
''' </summary>
Public Class TestZip
    Dim makingZIP As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        makingZIP = False
        CdZipNET1.MinorStatusFlag = True
        CdZipNET1.MessageCallbackFlag = True
        CdZipNET1.ZipSubOptions = CType(2, CDZipNET.ZIPSUBOPTION)

        CdZipNET1.ZIPFile = "d:\archive.zip"
        ' The label text already ends in a backslash, so picking C:\x gives the item list
        ' C:\x\*.* for the files in that folder.
        CdZipNET1.ItemList = lb원본폴더.Text & "*.*"
        CdZipNET1.RecurseFlag = False
        CdZipNET1.NoDirectoryNamesFlag = True
        CdZipNET1.ActionDZ = CType(4, CDZipNET.DZACTION)
        ' The message reports whatever ErrorCode holds once ActionDZ has been assigned.
        If CdZipNET1.ErrorCode <> CDZipNET.ZIPRESPONSE.ZIP_SUCCESS Then
            MsgBox("Failed " & CdZipNET1.ErrorCode.ToString)
        Else
            MsgBox("압축 성공입니다")
        End If
    End Sub

    Private Sub TestZip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub bt원본폴더_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt원본폴더.Click
        If dlg원본폴더.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only a path not already ending in a backslash gets one appended.
            If util.drRIGHT(CStr(dlg원본폴더.SelectedPath), 1) = "\" Then
                lb원본폴더.Text = CStr(dlg원본폴더.SelectedPath)
            Else
                lb원본폴더.Text = CStr(dlg원본폴더.SelectedPath) & "\"
            End If
        End If
    End Sub

End Class
