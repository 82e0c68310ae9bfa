Imports System.Data.OleDb
Imports System.Web.HttpUtility
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class myColorGurKind

#Region "모듈단 변수"
    Private pgm As String
    Private cfgName As String
    Private tmpColorArr As String
    Private colorArr() As Color
    Private color_default() As Color
    Private gurArr() As String
#End Region

#Region "폼로드시 처리 - Form1_Load"
    ''' <summary>
    ''' Loading with an empty string makes F사용자컬러읽기 take the stored colors from the configuration.
    ''' The check box is ticked when config.ini.dv already holds an entry under cfgName.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) Handles MyBase.Load
        Me.F사용자컬러읽기("")
        If config.ini.dv.Find(Me.cfgName) > -1 Then '-1이면 모든PC에 적용되지 않음 
            Me.ck모든PC.Checked = True ' 초기화 프로그램에 사용되는지 조회 
        End If
    End Sub
#End Region

#Region "사용자색상을 읽기 - F사용자컬러읽기 "
    Public Sub F사용자컬러읽기(ByVal p컬러자료 As String)
        Try
            ' Only whether p컬러자료 is empty matters here. When it is not empty, the colors already
            ' in tmpColorArr are parsed again.
            If p컬러자료 = "" Then '로딩시  
                tmpColorArr = util.cfgRead(Me.cfgName, Me.pgm, "")
            End If
            gurArr = Split(tmpColorArr, ";")
            ' Padding or trimming to exactly nine entries lets rows 0 to 8 always index safely.
            ' For example, "255,255,0,0;" splits into two entries and is padded to nine, so rows 1
            ' to 8 fall back to their defaults in colorInit.
            ReDim Preserve gurArr(8)
            fps.RowCount = 9
            fps.DefaultStyle.CellType = util_Farpoint.TxtCell
            Dim iCnt As Integer
            For iCnt = 0 To 8
                colorArr(iCnt) = Me.colorInit(gurArr(iCnt), Me.color_default(iCnt))
                ' config.GURARR is read from index 1, so grid row 0 shows GURARR(1).
                fps.Cells(iCnt, 0).Text = config.GURARR(iCnt + 1)
                fps.Cells(iCnt, 0).BackColor = colorArr(iCnt)
            Next
            util.F버튼색상처리(Me.BackColor, bt저장, bt도움말, bt디폴트, bt색상선택, bt취소)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "F사용자컬러읽기")
        End Try
    End Sub
#End Region

#Region "저장처리 - bt저장_Click"
    Private Sub bt저장_Click(ByVal sender As Object, _
                              ByVal e As EventArgs) Handles bt저장.Click
        Dim 자료색상 As String = ""
        Dim iCnt As Integer
        ' Each row becomes "A,R,G,B;", so opaque red is written as "255,255,0,0;". This is the
        ' same layout that F사용자컬러읽기 and colorInit split back apart.
        For iCnt = 0 To 8
            자료색상 = 자료색상 & Me.colorArr(iCnt).A & "," & Me.colorArr(iCnt).R & "," & Me.colorArr(iCnt).G & "," & Me.colorArr(iCnt).B & ";"
        Next
        util.cfg(Me.cfgName, 자료색상) '레지스트리 업데이트 
        ' When the box is ticked, the shared copy is written. When it is not ticked, the shared
        ' entry is removed and only the local value remains.
        If Me.ck모든PC.Checked = True Then '모든PC에 적용 
            Initial.svWrite(Me.cfgName, 자료색상, False, "") '#1073 svWrite mode 3번째 인자 디폴트 강제로 false 처리
        Else
            Initial.svRemove(Me.cfgName, False)
        End If
        ' The common settings are reread after saving.
        config.ini.F공통처리초기화읽기("", True) '샛텀 환경을 다시 설정한다.
        Me.DialogResult = DialogResult.OK
    End Sub
#End Region

#Region "취소처리 - bt취소_Click"
    Private Sub bt취소_Click(ByVal sender As Object, _
                                  ByVal e As EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

#Region "사용자 색상 셋팅 - colorInit"
    ''' <summary>
    ''' A field that is missing becomes -1. The default color is returned only when R, G and B are
    ''' all missing. For example, "255,0,128,0" gives FromArgb(255,0,128,0), while an empty entry
    ''' gives p디폴트색.
    ''' </summary>
    Private Function colorInit(ByVal tmpStr As String, ByVal p디폴트색 As Color) As Color
        Dim col() As Integer
        Dim colStr() As String
        Dim col_cnt As Integer
        colStr = Split(tmpStr, ",")
        ReDim col(3)
        For col_cnt = 0 To 3
            If colStr.Length > col_cnt Then
                col(col_cnt) = CInt(util.drVAL(colStr(col_cnt), True))
            Else
                col(col_cnt) = -1
            End If
        Next
        If col(1) = -1 AndAlso _
           col(2) = -1 AndAlso _
           col(3) = -1 Then
            Return p디폴트색
        Else
            Return Color.FromArgb(col(0), col(1), col(2), col(3))
        End If
    End Function
#End Region

#Region "색상선택 - bt색상선택_Click"
    Private Sub bt색상선택_Click(ByVal sender As Object, _
                  ByVal e As EventArgs) Handles bt색상선택.Click
        ' The active grid row is used directly as the index into colorArr, because both are
        ' ordered the same way.
        Dim 선택행 As Integer = fps.ActiveRowIndex
        Dim dg As ColorDialog = New ColorDialog()
        dg.FullOpen = True
        dg.AnyColor = True
        Dim rt As DialogResult = dg.ShowDialog()
        If rt = DialogResult.OK Then
            Me.colorArr(선택행) = dg.Color
            fps.Cells(선택행, 0).BackColor = Me.colorArr(선택행)
        End If
    End Sub
#End Region

#Region "디폴트로 처리 - F디폴트"
    ''' <summary>
    ''' Colors are reset only in memory and in the grid. Nothing is stored until bt저장 is clicked.
    ''' </summary>
    Private Function F디폴트() As Object
        For iCnt As Integer = 0 To 8
            Me.colorArr(iCnt) = Me.color_default(iCnt)
            fps.Cells(iCnt, 0).BackColor = Me.colorArr(iCnt)
        Next
        Return Nothing
    End Function
#End Region

#Region "디폴트로 처리 - bt디폴트_Click"
    Private Sub bt디폴트_Click(ByVal sender As Object, _
     ByVal e As EventArgs) Handles bt디폴트.Click
        Dim tmpMsg As MsgBoxResult
        tmpMsg = MsgBox("색상을 디폴트 색상으로 변경 합니다?", MsgBoxStyle.YesNo, "Quicker Nurse")
        If tmpMsg = vbYes Then
            Me.F디폴트()
        End If
    End Sub
#End Region

#Region "도움말 - bt도움말_Click "
    Private Sub bt도움말_Click(ByVal sender As Object, _
            ByVal e As EventArgs) Handles bt도움말.Click
        Dim hp As QNAhelp = New QNAhelp()
        hp.url = UtilWebService.url_Help(179) '실제 만들어진 페이지로 url구할때 사용 
        hp.Show()
    End Sub
#End Region

End Class
