Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class FileMan

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim tcFirst As Boolean = True
    Dim cmd As OleDbCommand
    Dim reader As OleDbDataReader
    '======================================================================================================
    Private Sub FileMan_KeyUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()


        End Select

    End Sub
    '========================================================================================================
    Private Sub Load폼환경설정(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
#If Not Compile_Quick그룹웨어전용 Then
        ' Preview lets the KeyUp handler see Escape even while a button has focus. When
        ' Compile_Quick그룹웨어전용 is defined, this whole load body is skipped: every button stays
        ' visible and keeps its designer colours.
        Me.KeyPreview = True

        ' A cfgFCOLOR of 0 keeps the system control colour. Any other value uses the configured
        ' menu colour and passes it to F버튼색상처리 for the buttons listed below.
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            ' Only the buttons named in this list get the custom colour. A new button must be
            ' added here as well as to the click handler.
            F버튼색상처리(Me.BackColor, _
            Me.bt1자료보관백업, Me.bt2자료복구, _
            Me.bt4전체접속PC강제종료, Me.bt5강제수동일결산, _
            Me.bt6강제수동월결산, Me.bt7거래처코드변경, _
            Me.bt8품목코드변경, Me.bt11전표화일대체전표검사, _
            Me.bt12자료초기화, Me.bt13외부전표화일불러오기, _
            Me.bt16강제수동거래처잔액이월, _
            Me.bt21품목단가일괄변경, _
            Me.bt25평가법으로이월단가작성, _
            Me.bt27월이하자료보관및삭제, Me.bt28월이하자료복구, _
        Me.bt31외부품목화일불러오기, Me.bt32외부거래처화일불러오기, _
            Me.bt33품목대분류일괄변경)
        End If

        tcFirst = False
        ' Each button's visibility is the result of ChkPass. ChkPass gets a label made of the
        ' button number followed by its caption, the same number, and an empty string. A hidden
        ' button cannot be clicked, so bt_Click only runs for permitted entries.
        bt1자료보관백업.Visible = ChkPass("1" + "자료보관 및 백업", 1, "")
        bt2자료복구.Visible = ChkPass("2" + "자료복구", 2, "")
        bt4전체접속PC강제종료.Visible = ChkPass("4" + "전체접속PC강제종료", 4, "")
        bt5강제수동일결산.Visible = ChkPass("5" + "강제수동 일결산", 5, "")
        bt6강제수동월결산.Visible = ChkPass("6" + "강제수동 월결산", 6, "")
        bt7거래처코드변경.Visible = ChkPass("7" + "거래처코드변경", 7, "")
        bt8품목코드변경.Visible = ChkPass("8" + "품목코드변경", 8, "")
        bt11전표화일대체전표검사.Visible = ChkPass("11" + "전표화일 대체전표 검사", 11, "")
        bt12자료초기화.Visible = ChkPass("12" + "자료초기화", 12, "")
        bt13외부전표화일불러오기.Visible = ChkPass("13" + "외부전표화일 불러오기", 13, "")
        bt16강제수동거래처잔액이월.Visible = ChkPass("16" + "강제수동 거래처잔액이월", 16, "")
        bt21품목단가일괄변경.Visible = ChkPass("21" + "품목단가 일괄변경", 21, "")
        bt25평가법으로이월단가작성.Visible = ChkPass("25" + "평가법으로 이월단가 작성", 25, "")
        bt27월이하자료보관및삭제.Visible = ChkPass("27" + "월이하 자료보관 및 삭제", 27, "")
        bt28월이하자료복구.Visible = ChkPass("28" + "월이하 자료복구", 28, "")
        bt31외부품목화일불러오기.Visible = ChkPass("31" + "외부       불러오기", 31, "")
        bt32외부거래처화일불러오기.Visible = ChkPass("32" + "외부거래처화일 불러오기", 32, "")
        bt33품목대분류일괄변경.Visible = ChkPass("33" + "품목대분류일괄변경", 33, "")

#End If
    End Sub


    ''' <summary>
    ''' One shared handler serves every menu button. A new button must be added to this Handles
    ''' list, and its name must carry its number right after "bt".
    ''' </summary>
    Private Sub bt_Click( _
    ByVal Sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles bt1자료보관백업.Click, bt2자료복구.Click, _
            bt4전체접속PC강제종료.Click, bt5강제수동일결산.Click, _
            bt6강제수동월결산.Click, bt7거래처코드변경.Click, _
            bt8품목코드변경.Click, bt11전표화일대체전표검사.Click, _
            bt12자료초기화.Click, _
            bt13외부전표화일불러오기.Click, _
            bt16강제수동거래처잔액이월.Click, _
            bt21품목단가일괄변경.Click, _
            bt25평가법으로이월단가작성.Click, _
            bt27월이하자료보관및삭제.Click, bt28월이하자료복구.Click, _
            bt31외부품목화일불러오기.Click, bt32외부거래처화일불러오기.Click, _
            bt33품목대분류일괄변경.Click

        Dim btIndex As Integer

        ' The index comes from the digits after "bt" in the clicked button's name, minus one. So
        ' bt12자료초기화 selects aFileMenu(11). Renaming a button changes which menu entry it runs.
        btIndex = CInt(DrVAL(SUBS(CType(Sender, Button).Name, 3, 2), True) - 1)

        ' MainMenuExcuter receives the selected aFileMenu entry and does the actual work.
        Call MainMenuExcuter(aFileMenu(btIndex))

    End Sub
End Class
