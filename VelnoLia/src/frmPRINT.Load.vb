Imports VelnoLia.util
Imports VelnoLia.MainUt
Imports VelnoLia.config
Imports System.Windows.Forms
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Net.Mail
Imports System.Net.Json
Imports Microsoft.VisualBasic
Imports System.Management
Imports System.ServiceProcess
Imports System.Data.SqlClient

Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form

    Private qhc As String
    Private str폼위치 As String
    Private key폼위치 As String = "", str폼위치기본값 As String = ""
    Private is폼위치적용 As Boolean
    Private qid, n원본여백Left, n원본여백Right As Integer

    ''' <summary>
    ''' In 그대로찍기 mode nothing is saved on close; otherwise print settings are saved unless PDF
    ''' output is in progress.
    ''' </summary>
    Private Sub frmPRINT_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal

        If is그대로찍기모드 Then

            Exit Sub

        End If

        If Not isPDF출력중 Then F인쇄환경저장()

    End Sub

    ''' <summary>
    ''' Runs the same setup as Load, then calls the immediate-print handler directly with
    ''' placeholder sender and arguments.
    ''' </summary>
    Sub F즉시인쇄()
        F폼초기화()
        bt즉시인쇄_Click(New Object, New EventArgs)
    End Sub


    Private Sub frmPRINT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        F폼초기화()

    End Sub


    Private Sub F폼초기화()


        Dim kk As Integer

        '키프리뷰라는 속성이 TRUE이기 때문에 화살표키를 받을 수 있다

        KeyPreview = True
        ' Incremented on every setup call, including the one from F즉시인쇄.
        x모달창카운트 = x모달창카운트 + 1

        ' This mode only loads the three original margins into qid, n원본여백Left and n원본여백Right and checks the
        ' centring and original Excel format menus, then returns before permissions, title, layout
        ' and logging.
        If is그대로찍기모드 Then
            ctm엑셀원본포맷.Checked = True
            qid = cfg숫자(PG인쇄환경, 원본여백TOP, "")
            n원본여백Left = cfg숫자(PG인쇄환경, 원본여백LEFT, "")
            n원본여백Right = cfg숫자(PG인쇄환경, 원본여백RIGHT, "")
            ctm가운데정렬인쇄.Checked = True

            Exit Sub
        End If

        '프린트 설정 적용하는 곳....

        If MeText양식여백 = "" Then
            ' Defaults to the form title only when the caller left it empty.
            MeText양식여백 = Me.Text
        End If
        ' Keeps the title before the row and column counts are appended.
        Me.qhc = Me.Text
        ' If loading fails, buttons keep their designer state and no layout or log is applied.
        If Not F로딩초기화(False) Then Exit Sub

        ' When printing is allowed and this setting reads 1, both printing and Excel export are
        ' switched off; other values leave the flags unchanged.
        If is인쇄가능 AndAlso _
            cfg숫자(기타환경, 프린트출력허용여부, "") = 1 Then
            Dim speedTWO = cfg숫자(기타환경, 프린트출력허용여부, "")

            If speedTWO = 1 Then
                is인쇄가능 = False
                is엑셀출력가능 = False
            ElseIf speedTWO = 2 Then
            End If
        End If

        bt즉시인쇄.Enabled = is인쇄가능
        bt미리보기.Enabled = is인쇄가능
        bt팩스.Enabled = is인쇄가능
        bt액셀출력.Enabled = is엑셀출력가능
        bt차트.Enabled = is인쇄가능
        bt메일.Enabled = is인쇄가능
        bt휴대폰문자송신.Enabled = is인쇄가능

        btPDF.Enabled = is인쇄가능
        ctm클립보드.Enabled = is인쇄가능
        ctm이메일.Visible = False


        F스프레드콘트롤키무력화(fp)
        ' Both menu items depend on separate ChkPass results, independent of is인쇄가능.
        ctm인쇄환경.Enabled = config.ChkPass(관리자, 2, "")
        Me.ctm최근이메일발송내역조회.Enabled = config.ChkPass(관리자, 76, "")

        Dim cnt출력칼럼 As Integer = 0
        For kk = 0 To Me.fpS.ColumnCount - 1
            If fpS.Columns(kk).Visible Then cnt출력칼럼 = cnt출력칼럼 + 1
        Next

        ' For example, 10 rows with 3 of 5 columns visible appends "(행:10 칼럼:3) ▼".
        Me.Text = Me.Text & "(행:" & PSTR(fpS.RowCount) & " 칼럼:" & PSTR(cnt출력칼럼) & ") ▼"

        ' A blank or whitespace-only stored value falls back to str폼위치기본값.
        str폼위치 = cfgRead(key폼위치, str폼위치기본값, "")
        If str폼위치.Trim() = "" Then str폼위치 = str폼위치기본값

        ' Fixed-width fields are cut from str폼위치 at characters 9–13, 14–18, 5–8 and 1–4, each parsed
        ' with drVAL.
        MainUt.F폼조정_독립(Me, CInt(drVAL(SUBS(str폼위치, 9, 5), True)), CInt(drVAL(SUBS(str폼위치, 14, 5), True)), CInt(drVAL(SUBS(str폼위치, 5, 4), True)), CInt(drVAL(SUBS(str폼위치, 1, 4), True)), False)

        Me.is폼위치적용 = True
        ' Guards SetActiveCell and AddSelection on an empty sheet.
        If fpS.RowCount > 0 Then
            fpS.SetActiveCell(0, 0)
            fpS.AddSelection(0, 0, 1, 1)
        End If
        F그룹프린트문자열조합()

        F작업로그기록(Me.Text, "프린터", False, "", 0)

    End Sub


    Private Sub F공급자프린트()

        Dim 폰트설정1, 폰트설정2, 폰트설정3, 폰트설정4, 기본설정값 As String

        Dim 설정구분 As String = ""
        기본설정값 = ""
        ' The stored string holds four 30-character font specifications starting at 1, 31, 61 and
        ' 91; an empty read falls back to 기본설정값.
        Dim 설정값 As String = cfgRead(설정구분, 기본설정값, "")
        If 설정값 = "" Then
            설정값 = 기본설정값
        End If

        폰트설정1 = SUBS(설정값, 1, 30)
        폰트설정2 = SUBS(설정값, 31, 30)
        폰트설정3 = SUBS(설정값, 61, 30)
        폰트설정4 = SUBS(설정값, 91, 30)

        Dim 폰트1 As System.Drawing.Font = F폰트변환(폰트설정1, "", "")
        Dim 폰트2 As System.Drawing.Font = F폰트변환(폰트설정2, "", "")
        Dim 폰트3 As System.Drawing.Font = F폰트변환(폰트설정3, "", "")
        Dim 폰트4 As System.Drawing.Font = F폰트변환(폰트설정4, "", "")

        Dim 행 As Integer
        ' Column 2 of rows 1 to 4 all receive 폰트1.
        For 행 = 1 To 4
            FpS공급자.Cells.Get(행, 2).Font = 폰트1
        Next

        ' Column 4 gets 폰트1 on rows 1, 3 and 4 only; row 2 keeps its font.
        FpS공급자.Cells.Get(1, 4).Font = 폰트1
        FpS공급자.Cells.Get(3, 4).Font = 폰트1
        FpS공급자.Cells.Get(4, 4).Font = 폰트1

        If config.cfgFWORK = 38 Then
            FpS공급자.Cells(1, 4).HorizontalAlignment = CellHorizontalAlignment.Center
        End If

    End Sub

End Class
