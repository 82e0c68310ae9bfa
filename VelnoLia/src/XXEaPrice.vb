''' <summary>
''' Dialog that edits four display masks: quantity, unit price, part ID and box length. Each mask is
''' built from an integer-digit spinner and a fraction-digit spinner, shown in its read-only text
''' box, and stored by F적용저장.
''' </summary>
Public Class XXEaPrice

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The four handlers take the rightmost upX1.Value characters of these strings for the integer
    ''' part, so their 15 characters match the widest value the designer allows (15, or 13 for
    ''' parts).
    ''' </summary>
    Dim EaWord As String = "999999999999999"
    Dim prWord As String = "999999999999999"
    Dim goodsWord As String = "999999999999999"
    Dim boxWord As String = "999999999999999"

    Private Sub XXEaPrice_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub XXEaPrice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim N As Integer
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(BackColor, bt적용, bt취소, bt확인)
        End If

        ' When N is positive, the fraction count becomes Len - N and the integer count N - 1,
        ' which skips one separator character; for a saved "9999.99" with N = 5 that gives 4 and
        ' 2. Otherwise the whole string counts as integer digits.
        N = drAT("외포", xxPICEA, False)
        ' Setting the spinners raises ValueChanged, which rebuilds tbEA, so the saved string is
        ' assigned last to make the box show exactly what was stored.
        upEa2.Value = 0
        If N > 0 Then
            upEa2.Value = LEN(xxPICEA) - N
            upEa1.Value = LEN(xxPICEA) - upEa2.Value - 1
        Else
            upEa1.Value = LEN(xxPICEA)
        End If
        tbEA.Text = xxPICEA

        N = drAT("단가", xxPICPR, False)
        upPrice2.Value = 0
        If N > 0 Then
            upPrice2.Value = LEN(xxPICPR) - N
            upPrice1.Value = LEN(xxPICPR) - upPrice2.Value - 1
        Else
            upPrice1.Value = LEN(xxPICPR)
        End If
        tbPrice.Text = xxPICPR

        N = drAT("부품", xxPIC부품, False)
        up부품2.Value = 0
        If N > 0 Then
            up부품2.Value = LEN(xxPIC부품) - N
            up부품1.Value = LEN(xxPIC부품) - up부품2.Value - 1
        Else
            up부품1.Value = LEN(xxPIC부품)
        End If
        tb부품.Text = xxPIC부품

        N = drAT("박스", xxPIC박스, False)
        up박스2.Value = 0
        If N > 0 Then
            up박스2.Value = LEN(xxPIC박스) - N
            up박스1.Value = LEN(xxPIC박스) - up박스2.Value - 1
        Else
            up박스1.Value = LEN(xxPIC박스)
        End If
        tb박스.Text = xxPIC박스

        ' Flag 0 is what F적용저장 writes for the all-PC choice, so the box starts checked when that
        ' was the last choice.
        If cfgFPIC_EA_PR = 0 Then
            ck모든PC.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Both spinners of the group share this handler; 4 integer and 2 fraction digits give "9999
    ''' 99", and 0 fraction digits leave no separator.
    ''' </summary>
    Private Sub upEa1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upEa1.ValueChanged, upEa2.ValueChanged
        tbEA.Text = drRIGHT(EaWord, upEa1.Value)
        If upEa2.Value > 0 Then
            tbEA.Text &= " " & REPL("9", upEa2.Value)
        End If

    End Sub

    ''' <summary>
    ''' Same build as quantity but with "." as the separator, so 5 and 2 give "99999.99".
    ''' </summary>
    Private Sub upPrice1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upPrice1.ValueChanged, upPrice2.ValueChanged

        tbPrice.Text = drRIGHT(prWord, upPrice1.Value)
        If upPrice2.Value > 0 Then
            tbPrice.Text &= "." & REPL("9", upPrice2.Value)
        End If
    End Sub

    Private Sub up부품1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles up부품1.ValueChanged, up부품2.ValueChanged

        tb부품.Text = drRIGHT(goodsWord, up부품1.Value)
        If up부품2.Value > 0 Then
            tb부품.Text &= " " & REPL("9", up부품2.Value)
        End If
    End Sub

    Private Sub up박스1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles up박스1.ValueChanged, up박스2.ValueChanged

        tb박스.Text = drRIGHT(boxWord, up박스1.Value)
        If up박스2.Value > 0 Then
            tb박스.Text &= " " & REPL("9", up박스2.Value)
        End If
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Call F적용저장()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves like bt확인 but keeps the dialog open.
    ''' </summary>
    Private Sub bt적용_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt적용.Click
        Call F적용저장()
    End Sub

    ''' <summary>
    ''' Globals are updated first so the rest of the program sees the new masks, then the per-PC cfg
    ''' keys, then the optional shared record and the log.
    ''' </summary>
    Private Sub F적용저장()
        xxPICEA = tbEA.Text
        xxPICPR = tbPrice.Text
        xxPIC부품 = tb부품.Text
        xxPIC박스 = tb박스.Text

        cfg("PIC_EA", xxPICEA)
        cfg("PIC_PR", xxPICPR)
        cfg("PIC_부품", xxPIC부품)
        cfg("PIC_박스", xxPIC박스)
        ' For all PCs, ASPACE pads each mask to 30 characters, and the resulting 120-character
        ' record goes to svWrite under "그외". Otherwise only flag 1 is stored.
        If ck모든PC.Checked Then
            cfgFPIC_EA_PR = 0
            cfg("FPIC_EA_PR", cfgFPIC_EA_PR)
            svPIC_EA_PR = ASPACE(xxPICEA, 30) & ASPACE(xxPICPR, 30) & ASPACE(xxPIC부품, 30) & ASPACE(xxPIC박스, 30)
            svWrite("그외", svPIC_EA_PR, False, "")
        Else
            cfgFPIC_EA_PR = 1
            cfg("FPIC_EA_PR", cfgFPIC_EA_PR)
        End If

        ' The log entry joins the four masks with commas, over a connection opened just for this
        ' call.
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        conn.Open()
        MainUt.F작업로그기록(conn, xxPICEA & "," & xxPICPR & "," & xxPIC부품 & "," & xxPIC박스, "문자열길이:제한기능사용", False, "", 0, "XXEaPrice")
        conn.Close()
    End Sub

    Private Sub XXEaPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape closes without saving, the same as 취소.
        Select Case e.KeyCode

            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub
End Class
