Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

''' <summary>
''' Lets the user edit twelve colours, keeps them in p색깔 by their position in the cb항목 list, and
''' previews them live. Slot 0 colours the bt메뉴바탕색 button, slot 1 becomes the form background with
''' the buttons recoloured through F버튼색상처리, and slots 2 to 11 become a SheetSkin on the fps grid.
''' F사용자컬러읽기 parses a pipe-separated string held in cfg색깔자료, taken either from the configuration or
''' from a theme preset. Saving writes the colours back in that same format and sets shared config
''' values, while cancelling puts back the shared skin and window colours.
''' </summary>
Public Class myColor
    Dim cfg색이름 As String
    Dim cfg섹션 As String
    Dim cfg색깔자료 As String
    ''' <summary>
    ''' Working colours in twelve slots, indexed 0 to 11 in the order of the cb항목 list; the item
    ''' picked there is the slot that bt색상선택 overwrites.
    ''' </summary>
    Dim p색깔(11) As Color
    ''' <summary>
    ''' Per-slot fallback that is passed to F컬러변환 during parsing and copied over all slots by
    ''' f기본색깔적용.
    ''' </summary>
    Dim p색깔default(11) As Color
    Dim 색깔이름(11) As String
    ''' <summary>
    ''' Holds 1 when buttons should take the window colour and 0 otherwise; it is stored under the
    ''' "화면" setting.
    ''' </summary>
    Dim 바탕색을버튼색바탕색즉일치여부 As Integer
    ''' <summary>
    ''' The shared skin and window colours as they were when the form was made; bt취소 puts them back.
    ''' </summary>
    Dim 원래스킨 As SheetSkin = YellowSkin
    Dim 원래메뉴바탕색 As Color = config.cfg메뉴바탕색
    Dim 원래가변창바탕색 As Color = config.cfg가변창바탕색

    Private Sub myColor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cb항목.DataSource = New String() {"메뉴 바탕색", "창 바탕색", "창조형(3D) 테두리 밝은부분", _
                                            "창조형(3D) 테두리 어두운부분", "조선(2D) 테두리", _
                                            "글자색", "바(bar)그래프 색깔", _
                                            "선택시 바탕색", "선택시 글자색", "커서있는줄 색깔", _
                                            "합계(입력불가)", "입력시 바탕색"}
        cb테마.DataSource = New String() {"기본색깔", "푸른 하늘", "목장", "영화", _
                                          "하늘색 강물", "샘플상사(주)", "흙과 空", "버혜", _
                                          "야곱", "창세기", "출애굽기", "레위기", "거룩한 삶", "추수", _
                                          "이방인 선교", "회개와 추", "산상수훈"}
        fps.DefaultStyle.Locked = True
        ' The empty argument makes F사용자컬러읽기 load the stored colour string before the saved
        ' checkbox flag is applied.
        F사용자컬러읽기("")

        바탕색을버튼색바탕색즉일치여부 = CInt(cfg숫자("화면", "바탕색을버튼색바탕색즉일치여부", ""))
        ' Setting Checked here raises CheckedChanged, which writes the flag back and recolours the
        ' buttons once more.
        If 바탕색을버튼색바탕색즉일치여부 = 1 Then ck버튼색을바탕색과일치.Checked = True
    End Sub

    Sub F사용자컬러읽기(ByVal p컬러자료 As String)
        Try
            ' A non-empty argument only skips this read, because the parsing below always uses the
            ' field cfg색깔자료; a caller must store its string there first, as cb테마 does.
            If p컬러자료 = "" Then
                cfg색깔자료 = cfgRead(cfg색이름, cfg섹션, "")
            End If
            Dim i As Integer
            색깔이름 = Split(cfg색깔자료, "|")
            ' Forces exactly twelve pieces. A string written by bt저장 ends with "|", so Split
            ' returns 13 items with the last one empty, and this step drops it. A shorter string
            ' leaves the missing slots as Nothing, which are then passed to F컬러변환 along with that
            ' slot's default.
            ReDim Preserve 색깔이름(11)
            For i = 0 To 11
                p색깔(i) = F컬러변환(색깔이름(i), p색깔default(i))
            Next
            ' The preview skin and the two window colours go into the shared YellowSkin and config
            ' values before any save (Initial reads the user's colours this way); bt취소 puts back
            ' the values they had when the form was made.
            YellowSkin = F사용자옵션()
            config.cfg메뉴바탕색 = p색깔(0)
            config.cfg가변창바탕색 = p색깔(1)
            fps.ActiveSkin = YellowSkin
            bt메뉴바탕색.BackColor = config.cfg메뉴바탕색
            Me.BackColor = config.cfg가변창바탕색
            F버튼색상처리(Me.BackColor, _
                        New Button() {bt저장, bt도움말, bt디폴트, bt색상선택, bt취소})
        Catch ex As Exception
            ' A failure while parsing or previewing is reported in a message box, and any slots
            ' already parsed stay in p색깔.
            MsgBox(ex.Message, vbCritical, "오류")
        End Try
    End Sub
  
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim i As Integer
        Dim xyz As String = ""
        For i = 0 To 11
            ' Each slot is written as "A,R,G,B|", so opaque red writes "255,255,0,0|". Twelve
            ' slots therefore produce the trailing-pipe string that F사용자컬러읽기 trims back to twelve
            ' pieces.
            xyz = xyz & p색깔(i).A & "," & p색깔(i).R & "," & p색깔(i).G & "," & p색깔(i).B & "|"
        Next
        cfg(cfg색이름, xyz)
        바탕색을버튼색바탕색즉일치여부 = IntIF(ck버튼색을바탕색과일치.Checked, 1, 0)
        ' The flag is saved again so that it matches the checkbox at the moment of saving.
        cfg("화면", 바탕색을버튼색바탕색즉일치여부)
        ' Commits the grid's current skin and the two window colours to the shared settings.
        YellowSkin = fps.ActiveSkin
        config.cfg메뉴바탕색 = p색깔(0)
        config.cfg가변창바탕색 = p색깔(1)
        config.xis색상변경 = True
        ' Setting DialogResult closes a form shown with ShowDialog and reports OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' The skin and the two window colours that the previews wrote go back to their values from
        ' when the form was made; the checkbox flag, written at each toggle, stays.
        YellowSkin = 원래스킨
        config.cfg메뉴바탕색 = 원래메뉴바탕색
        config.cfg가변창바탕색 = 원래가변창바탕색
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub bt색상선택_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt색상선택.Click
        Dim myColorDialog1 As New ColorDialog

        myColorDialog1.FullOpen = True
        myColorDialog1.AnyColor = True
        ' A slot changes only on an OK result. The slot is the current cb항목 position, and the
        ' Select Case picks which preview that slot drives.
        If myColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            p색깔(cb항목.SelectedIndex) = myColorDialog1.Color
            Select Case cb항목.SelectedIndex
                Case 0
                    bt메뉴바탕색.BackColor = p색깔(0)
                Case 1
                    Me.BackColor = p색깔(1)
                    F버튼색상처리(Me.BackColor, _
                            New Button() {bt저장, bt도움말, bt디폴트, bt색상선택, bt취소})
                Case Else
                    ' Slots 2 to 11 all live in the grid skin, so changing any one of them
                    ' rebuilds the whole skin.
                    fps.ActiveSkin = F사용자옵션()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Restores all twelve slots from p색깔default and refreshes every preview; it also writes the
    ''' window colour to config at once.
    ''' </summary>
    Private Function f기본색깔적용()
        Dim i As Integer
        For i = 0 To 11
            p색깔(i) = p색깔default(i)
        Next
        bt메뉴바탕색.BackColor = p색깔(0)
        Me.BackColor = p색깔(1)
        fps.ActiveSkin = F사용자옵션()
        config.cfg가변창바탕색 = p색깔(1)
        F버튼색상처리(Me.BackColor, _
                        New Button() {bt저장, bt도움말, bt디폴트, bt색상선택, bt취소})
    End Function
    Private Function F사용자옵션() As SheetSkin
        Dim sk As SheetSkin
        ' Slots 2 to 11 are passed in order as the SheetSkin constructor's colour arguments, with
        ' gridlines drawn in both directions.
        sk = New SheetSkin("Default", _
                           p색깔(2), p색깔(3), _
                           p색깔(4), p색깔(5), GridLines.Both, _
                           p색깔(6), p색깔(7), p색깔(8), _
                           p색깔(9), p색깔(10), p색깔(11), _
                           True, True, False, True, True)
        Return sk
    End Function
 
    Private Sub bt디폴트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt디폴트.Click
        If MsgBox("디폴트 설정은 바탕색가 종류에 따라 달라질수 있습니다." & vbCrLf & _
                  "디폴트로 하시겠습니까 ? ", MsgBoxStyle.YesNo, "확인") <> vbYes Then Exit Sub
        f기본색깔적용()
    End Sub

    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        ' The help window is shown modelessly, so it does not block this dialog.
        Dim 화면 As New QNAhelp
        화면.url = UtilWebService.url_Help(1500)
        화면.Show()
    End Sub

    Private Sub ck버튼색을바탕색과일치_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck버튼색을바탕색과일치.CheckedChanged
        바탕색을버튼색바탕색즉일치여부 = IntIF(ck버튼색을바탕색과일치.Checked, 1, 0)
        ' The flag is written immediately on every toggle, so it persists even if the dialog is
        ' then cancelled.
        cfg("화면", 바탕색을버튼색바탕색즉일치여부)
        F버튼색상처리(Me.BackColor, _
                        New Button() {bt저장, bt도움말, bt디폴트, bt색상선택, bt취소})
    End Sub

    Private Sub cb테마_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb테마.SelectedIndexChanged
        ' Each case stores a preset in cfg색깔자료 in the saved pipe-separated form. Index 0 matches
        ' no case, so the current string is parsed again, or the configuration is reread if that
        ' string is empty.
        Select Case cb테마.SelectedIndex
            Case 1
                cfg색깔자료 = "255,70,70,90|255,200,190,120|255,128,0|255,64,0|255,128,255|255,150,70,255|255,0,0|255,170,30,30|255,77,50,50|255,255,255,205|255,255,255,205|255,255,255,205"
            Case 2
                cfg색깔자료 = "255,220,255,240|255,200,180,220|255,255,190,120|255,168,200,160|255,128,128|255,128,255|255,64,0|255,218,168,20|255,0,0|255,100,100|255,100,100|255,100,100"
            Case 3
                cfg색깔자료 = "255,70,70,90|255,250,215,220|255,255,190,128|255,0,0|255,128,128|255,128,255|255,64,0|255,218,168,20|255,255,100|255,0,0|255,100,100|255,100,100"
            Case 4
                cfg색깔자료 = "255,190,190,230|255,200,180,220|255,255,190,128|255,0,0|255,128,128|255,128,255|255,64,0|255,218,168,20|255,100,100|255,100,100|255,100,100|255,100,100"
            Case 5
                cfg색깔자료 = "255,190,190,230|255,200,180,220|255,255,190,128|255,0,100|255,128,128|255,128,255|255,64,0|255,218,168,20|255,0,0|255,100,100|255,100,100|255,100,100"
            Case 6
                cfg색깔자료 = "255,0,0,0|255,255,245,230|255,169,169,169|255,0,0,0|255,128,128|255,128,255|255,64,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 7
                cfg색깔자료 = "255,0,0|255,255,3,190|255,255,3,190|255,255,3,190|255,128,128|255,128,255|255,64,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 8
                cfg색깔자료 = "255,255,255,255|255,255,3,190|255,255,3,190|255,255,3,190|255,128,128|255,128,255|255,64,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 9
                cfg색깔자료 = "255,255,255,153|255,153,0,0|255,255,255,153|255,255,255,153|255,128,128|255,128,255|255,153,0,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 10
                cfg색깔자료 = "255,255,136,204|255,255,255,204|255,153,0,0|255,136|255,255,136,204|255,128,255|255,153,0,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 11
                cfg색깔자료 = "255,255,255,204|255,51,51,153|255,51,51,153|255,51,51,153|255,128,128|255,128,255|255,64,204|0,0,0|255,305|255,250,190|250,210,140|255,255,255"
            Case 12
                cfg색깔자료 = "255,255,255,153|255,0,0,0|255,0,0,0|255,0,0,0|255,128,128|255,128,255|255,153,0,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 13
                cfg색깔자료 = "255,255,255,255|255,255,3,190|255,0,0,0|255,0,0,0|255,128,128|255,128,255|255,153,0,0|255,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 14
                cfg색깔자료 = "255,255,255,204|255,64,64,64|255,128,64,64|255,128,64,64|255,128,128|255,128,255|255,128,64,64|255,255,255|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 15
                cfg색깔자료 = "255,255,255,204|255,0,0,153|255,0,0,153|255,0,0,153|255,128,128|255,128,255|255,64,204|0,0,0|255,255,255|255,250,190|250,210,140|255,51,51,153"
            Case 16
                cfg색깔자료 = "255,192,239,229|255,192,239,229|255,160,191,186|255,160,191,186|255,128,128|255,128,255|255,64,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 17
                cfg색깔자료 = "255,204,255,153|255,51,51,153|255,51,51,153|255,51,51,153|255,128,128|255,128,255|255,64,204|0,0,0|255,255,255|255,250,190|250,210,140|255,255,153"
            Case 18
                cfg색깔자료 = "255,255,192,192|255,192,255,255|255,221,176,200|255,221,176,200|255,128,128|255,128,255|255,64,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 19
                cfg색깔자료 = "255,255,169,169|255,160,169,160|255,0,0,153|255,0,0,153|255,128,128|255,128,255|255,64,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
            Case 20
                cfg색깔자료 = "255,255,235,245|255,180,200,255|255,70,70,90|255,70,70,90|255,128,128|255,128,255|255,64,0|0,0,0|255,255,255|255,250,190|250,210,140|255,255,255"
        End Select
        ' Passing the field itself makes the argument non-empty whenever a preset was stored,
        ' which skips the configuration read.
        F사용자컬러읽기(cfg색깔자료)
    End Sub
End Class
