Partial Public Class frmDM

    ' Width-design keys of the two margin grids and the check-box setting loaded at startup (set in pdw).
    Dim pdb As String, pdc As String, pdg As String

    ''' <summary>
    ''' Appends the rows of sql to fpS, as disp_spread does (the customer picked by 개별추가, the codes
    ''' collected by Timer2).
    ''' </summary>
    Private Sub pej(ByVal sql As String)
        disp_spread(sql)
    End Sub

    ''' <summary>
    ''' A change in any of the five field combos is mirrored into column 0 of the label grid.
    ''' </summary>
    Private Sub cb출력()
        peb()
    End Sub

    ''' <summary>
    ''' The one-name form of F폰트 used by pdw, pea and pec: 기본폰트, 수신자폰트 and 우편번호폰트 name the
    ''' three fonts that F폰트(WORK, WORK폰트) keeps under 거래처기본폰트2, 거래처수신인폰트2 and
    ''' 거래처우편번호인쇄폰트2. The font is loaded from its setting; with is기본값 the setting is blanked
    ''' first, so the standard font (Arial 11) is loaded.
    ''' </summary>
    Sub F폰트(ByVal 폰트 As String, Optional ByVal is기본값 As Boolean = False)
        Dim key As String
        Select Case 폰트
            Case "기본폰트" : key = "거래처기본폰트2"
            Case "수신자폰트" : key = "거래처수신인폰트2"
            Case "우편번호폰트" : key = "거래처우편번호인쇄폰트2"
            Case Else : Exit Sub
        End Select
        If is기본값 Then util.cfg(key, "")
        F폰트("읽기", key)
    End Sub

    ''' <summary>
    ''' Lays out the label sheet for ListDM from the two margin grids: pdi gets one {x, y} origin per
    ''' label cell of Fp전체여백 (rows and columns from 1, row 0 and column 0 being the margins), and
    ''' pdk one rectangle per field row of Fp낱개여백, stacked from the label origin with the
    ''' column width. Grid pixels (96 per inch) become the print unit (1/100 inch). pdj is made
    ''' ready for the five field names the callers fill in next.
    ''' </summary>
    Private Sub pee()
        Const k As Single = 100.0! / 96.0!
        pdi = New ArrayList
        Dim y0 As Single = 0
        For y As Integer = 0 To Fp전체여백S.RowCount - 1
            If y >= 1 Then
                Dim x0 As Single = Fp전체여백S.Columns(0).Width * k
                For x As Integer = 1 To Fp전체여백S.ColumnCount - 1
                    pdi.Add(New Single() {x0, y0})
                    x0 += Fp전체여백S.Columns(x).Width * k
                Next
            End If
            y0 += Fp전체여백S.Rows(y).Height * k
        Next

        ReDim pdj(4)
        ReDim pdk(4)
        Dim fy As Single = 0
        Dim w As Single = Fp낱개여백S.Columns(0).Width * k
        For i As Integer = 0 To 4
            Dim h As Single = 0
            If i < Fp낱개여백S.RowCount Then h = Fp낱개여백S.Rows(i).Height * k
            pdk(i) = New System.Drawing.RectangleF(0, fy, w, h)
            fy += h
        Next
    End Sub
End Class
