Option Explicit On

Imports System.IO
Imports System.Data.SqlClient


Partial Public Class PostDown
    Inherits System.Windows.Forms.Form


#Region " Windows Form 디자이너 생성 코드 "

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#End Region


    Private Sub PostDown_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer stays enabled here, so each later tick re-checks the flag until it becomes
        ' true.
        If Not ynallowsvr Then Exit Sub

        Timer1.Enabled = False

        Dim strFileName As String = "eDUM_dredit.zip"

        Try
            Using md5Client As New System.Net.WebClient 'File Download
                md5Client.DownloadFile("http://203.0.113.20/" & strFileName, config.XDIR & strFileName)
            End Using
        Catch ex As System.Net.WebException
            ' End stops the entire process, not just this form.
            MsgBox("다운로드 중 이상이 발생하였음 !", MsgBoxStyle.Critical, "주의!!!")
            End
        End Try

        If System.IO.File.Exists(config.XDIR & strFileName) = False Then
            MsgBox("다운로드 중 이상이 발생하였음 !", MsgBoxStyle.Critical, "주의!!!")
            End
        End If

        AddHandler CdUnZipNET1.UnZipMinorStatus, AddressOf CdUnZipNET1_UnZipMinorStatus
        AddHandler CdUnZipNET1.UnZipMessageCallback, AddressOf CdUnZipNET1_UnZipMessageCallback

        bFYes = False
        CdUnZipNET1.OverwriteFlag = True
        CdUnZipNET1.MinorStatusFlag = True
        CdUnZipNET1.MessageCallbackFlag = True
        CdUnZipNET1.UnzipSubOptions = dznet.CDUnZipNET.UNZIPSUBOPTION.szpList_PlusDateTime

        CdUnZipNET1.ZIPFile = config.XDIR & strFileName
        ' Only *.rdf entries are extracted, flattened straight into config.XDIR because subfolders
        ' are not searched and directory names are dropped.
        CdUnZipNET1.Filespec = "*.rdf"
        CdUnZipNET1.Destination = config.XDIR
        CdUnZipNET1.RecurseFlag = False
        CdUnZipNET1.NoDirectoryItemsFlag = True
        CdUnZipNET1.NoDirectoryNamesFlag = True
        CdUnZipNET1.ActionDZ = dznet.CDUnZipNET.DUZACTION.azpExtract

        ' ErrorCode is read right after ActionDZ is set, and on failure the timer stays off, so
        ' nothing retries.
        If CdUnZipNET1.ErrorCode <> dznet.CDUnZipNET.UNZIPRESPONSE.aEok Then
            MsgBox("파일압축해제 오류 입니다." & vbCrLf & CdUnZipNET1.ErrorCode.ToString, MsgBoxStyle.Critical, "오류메세지... !!!!")
            Exit Sub
        End If
        SIGN("!@#", 1, "!!--", True, False, True)
        Me.Close()

    End Sub

    Private bFYes As Boolean
    Private Sub CdUnZipNET1_UnZipMinorStatus(ByVal pstrObjectDetails As String, ByVal plPercentDone As Integer, ByRef RetVal As Integer)
        Me.MinorProgressBar.Value = plPercentDone
        Me.lb퍼센트.Text = CInt(plPercentDone) & "%"
        ' bFYes is reset to False before extraction, and the Boolean converts implicitly to the
        ' integer written into RetVal.
        RetVal = bFYes
    End Sub

    Private Sub CdUnZipNET1_UnZipMessageCallback(ByVal pMsgId As dznet.CDUnZipNET.MSGID, ByVal pdwSize As UInteger, ByVal pwErr As Integer, ByVal pwType As Integer, ByRef pptrLongFilename As String, ByRef pptrShortFilename As String, ByRef psMessageCallbackReturn As Integer)

        Select Case Convert.ToInt32(pMsgId)
            ' Only this message id gets the answer 1, and every other id gets 0.
            Case dznet.CDUnZipNET.MSGID.medCompressedDataError 'CRC-32 error or dirty data after EOF mark
                psMessageCallbackReturn = 1
            Case Else
                psMessageCallbackReturn = 0
        End Select
    End Sub

End Class
