Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class fp유틸
    ''' <summary>
    ''' One row per main grid column: (i, 0) is the header label and the name pos looks up, (i,
    ''' 1) is the number format, where empty means a plain text column, and (i, 4) is an index
    ''' into the renamed label list. Fill it before calling fp정의 or F항목변경값불러오기, because both
    ''' take their row count from its first dimension.
    ''' </summary>
    Public spFIELD(,) As String = New String(,) {}
    ''' <summary>
    ''' Holds a renamed label for each spFIELD row. An empty entry, or an empty array because
    ''' F항목변경값불러오기 has not run, keeps the label from spFIELD(i, 0).
    ''' </summary>
    Public spFIELD항목변경() As String = New String() {}
    ''' <summary>
    ''' Holds the extra columns placed after the main ones: (i, 0) is the label and (i, 1) is a
    ''' type code read by fp정의.
    ''' </summary>
    Public spEXTEND(,) As String = New String(,) {}

    Public fp As FpSpread, fpS As SheetView
    Public LastCol As Integer
    Public Sub New(ByVal fp As FpSpread)
        Me.fp = fp
        Me.fpS = fp.Sheets(0)
    End Sub
    ''' <summary>
    ''' When the B_숫자소트가능 setting is positive, the value is passed through util.TRA with the
    ''' zero-prefix option. Otherwise the decimal is returned unchanged.
    ''' </summary>
    Public Function f숫자소트변환(ByVal TEM As Decimal, ByVal c포맷 As String, Optional ByVal is금액 As Boolean = False) As Object
        If util.cfg숫자(환경.B_숫자소트가능, "") > 0 Then
            f숫자소트변환 = util.TRA(TEM, c포맷, "Nvalue계산식옵션:숫자소트:숫자변환옵션--맨앞에-숫자-0-추가하기", -1, -1)
        Else
            f숫자소트변환 = TEM
        End If
    End Function
    Public Function F항목변경값불러오기(ByVal PR_LOAD항목변경 As String) As String
        If Not 환경.이원차트 Then Exit Function

        PR_LOAD항목변경 = util.STRT(PR_LOAD항목변경, "정의항목:항목모두직접설정해주기", "항목:") ' 정의항목:항목모두직접설정해주기 에 "항목:" 는 잘라낸다
        Dim ar_계산식명칭() As String, ALIAS_COL As String
        Dim sp As New ArrayList
        ALIAS_COL = ""
        ' The stored setting holds one label per slot, separated by "%%". For example,
        ' "A%%%%C" splits into "A", "" and "C".
        ar_계산식명칭 = Split(util.cfgRead(PR_LOAD항목변경, "", ""), "%%", -1, CompareMethod.Binary)

        ' The array is padded to 201 slots so that any spFIELD(i, 4) index up to 200 stays in
        ' range. The padding slots are Nothing, which the next loop turns into "".
        ReDim Preserve ar_계산식명칭(200)
        ' One slot per spFIELD row. It is reset on every call, so labels left over from an
        ' earlier call do not survive.
        ReDim spFIELD항목변경(spFIELD.GetUpperBound(0))
        Dim i As Integer
        For i = 0 To ar_계산식명칭.Length - 1
            If ar_계산식명칭(i) Is Nothing Then ar_계산식명칭(i) = ""
        Next

        Dim n As Integer
        For i = 0 To spFIELD.GetUpperBound(0)
            If spFIELD(i, 4) Is Nothing Then
            Else
                ' Column 4 must hold a number from 0 to 200. Slots that are empty keep the
                ' default label, so with "A%%%%C" a row with index 1 is left alone and a row
                ' with index 2 gets "C".
                n = spFIELD(i, 4)
                If ar_계산식명칭(n) <> "" Then spFIELD항목변경(i) = ar_계산식명칭(n)
            End If
        Next


    End Function
    Public Sub fp정의(Optional ByVal is숫자소트가능처리 As Boolean = False, Optional ByVal is폭초과시풍선도움말 As Boolean = True) '숫자형타입처리하면
        If Not 환경.이원차트 Then Exit Sub
        ' When this global setting is on, every main column with a format becomes a text cell,
        ' whatever the caller passed.
        If util.cfg숫자(환경.B_숫자소트가능, "") > 0 Then is숫자소트가능처리 = False
        LastCol = spFIELD.GetUpperBound(0)
        Call MainUt.F스프레드콘트롤키무력화(fp)
        fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fp.TextTipPolicy = TextTipPolicy.Floating
        fp.TextTipDelay = 1
        fp.TextTipAppearance = util_Farpoint.TipApp
        ' Yellow floating tips are used only when the setting is 0 and the caller allows them.
        ' Otherwise tips are turned off.
        If util.cfg숫자(환경.B_폭초과시풍선도움말, "") = 0 And is폭초과시풍선도움말 Then
            Dim ta As New TipAppearance()
            ta.BackColor = Color.Yellow
            ta.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
            ta.ForeColor = Color.Black
            fp.TextTipPolicy = TextTipPolicy.Floating
            fp.TextTipAppearance = ta
            fp.TextTipPolicy = TextTipPolicy.Floating
        Else
            fp.TextTipPolicy = TextTipPolicy.Off
        End If

        Dim txtType As TextCellType = New TextCellType()
        txtType.WordWrap = False
        fpS.ColumnHeader.DefaultStyle.CellType = txtType
        fpS.RowHeader.Columns(0).Font = (config.font타호마)


        Dim txtDrAllType As New TextCellType()
        With txtDrAllType
            .CharacterCasing = CharacterCasing.Normal
            .CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Ascii
            .MaxLength = 65000
        End With

        Dim nsType = New NumberCellType
        nsType.DecimalPlaces = 0
        Dim dtType = New NumberCellType
        dtType.DecimalPlaces = 4
        Dim ntType(spFIELD.GetUpperBound(0)) As NumberCellType

        ' The total column count is the main rows plus the extra rows. For example, 5 main
        ' rows (upper bound 4) and 2 extra rows (upper bound 1) give 4 + 1 + 2 = 7. An empty
        ' spEXTEND has an upper bound of -1, which leaves only the main columns.
        fpS.ColumnCount = spFIELD.GetUpperBound(0) + spEXTEND.GetUpperBound(0) + 2
        Dim i, n As Integer
        For i = 0 To spFIELD.GetUpperBound(0)
            With fpS.Columns
                If spFIELD(i, 1) = "" Then
                    .Get(i).CellType = txtDrAllType
                    .Get(i).HorizontalAlignment = CellHorizontalAlignment.Left
                Else
                    ' A format that shows negatives in parentheses cannot be a number cell, so
                    ' it stays text.
                    If is숫자소트가능처리 = False OrElse (util.drAT("(", spFIELD(i, 1), False) > 0) Then ' 숫자소트처리를 끄거나, "(" 으로표시되는 음수일경우
                        .Get(i).CellType = txtDrAllType
                    Else
                        ntType(i) = New NumberCellType
                        ntType(i).MinimumValue = -99999999999999
                        ntType(i).MaximumValue = 99999999999999
                        ' Negatives are shown in red when this setting is 0.
                        If util.cfg숫자(환경.B_음수적색표시, "") = 0 Then ntType(i).NegativeRed = True
                        If util.drAT(",", spFIELD(i, 1), False) > 0 Then
                            ntType(i).Separator = ","
                            ntType(i).ShowSeparator = True
                        End If
                        n = util.drAT(".", spFIELD(i, 1), False)
                        If n > 0 Then
                            ' Taking the dot's position from the length counts the characters
                            ' after the dot, given a position that starts at 1, as the > 0
                            ' test implies. For "#,##0.00", 8 - 6 = 2 decimal places.
                            ntType(i).DecimalPlaces = spFIELD(i, 1).Length - n
                        Else
                            ntType(i).DecimalPlaces = 0
                        End If
                        .Get(i).CellType = ntType(i)
                    End If


                    .Get(i).HorizontalAlignment = CellHorizontalAlignment.Right
                End If
                .Get(i).VerticalAlignment = CellVerticalAlignment.Center

                If spFIELD항목변경.Length > 0 Then
                    If spFIELD항목변경(i) <> "" Then
                        .Get(i).Label = spFIELD항목변경(i)
                    Else
                        .Get(i).Label = spFIELD(i, 0)
                    End If
                Else
                    .Get(i).Label = spFIELD(i, 0)
                End If

            End With
        Next
        For i = 0 To spEXTEND.GetUpperBound(0)
            ' Extra columns start right after the last main column.
            Dim nCol As Integer = i + spFIELD.GetUpperBound(0) + 1
            With fpS.Columns
                ' An unknown code leaves the column's default cell type and alignment, but the
                ' label is still set.
                Select Case spEXTEND(i, 1)
                    Case ""
                        .Get(nCol).CellType = txtDrAllType
                        .Get(nCol).HorizontalAlignment = CellHorizontalAlignment.Left
                    Case "C"
                        .Get(nCol).CellType = txtDrAllType
                        .Get(nCol).HorizontalAlignment = CellHorizontalAlignment.Center
                    Case "R"
                        .Get(nCol).CellType = txtDrAllType
                        .Get(nCol).HorizontalAlignment = CellHorizontalAlignment.Right
                    Case "N"
                        .Get(nCol).CellType = nsType
                        .Get(nCol).HorizontalAlignment = CellHorizontalAlignment.Left
                    Case "NN"
                        .Get(nCol).CellType = dtType
                        .Get(nCol).HorizontalAlignment = CellHorizontalAlignment.Left
                End Select
                .Get(nCol).Label = spEXTEND(i, 0)
            End With
        Next
    End Sub
    ''' <summary>
    ''' The match ignores case. Main columns are searched first, so a name found in both lists
    ''' returns the main index.
    ''' </summary>
    Public Function pos(ByVal nStr As String, Optional ByVal is오류창표시 As Boolean = True, Optional ByVal is확장필드검사 As Boolean = True) As Integer
        Dim i As Integer
        For i = 0 To spFIELD.GetUpperBound(0)
            If spFIELD(i, 0).ToUpper = nStr.ToUpper Then
                Return i
            End If
        Next
        If is확장필드검사 Then
            For i = 0 To spEXTEND.GetUpperBound(0)
                If spEXTEND(i, 0).ToUpper = nStr.ToUpper Then
                    ' The extra column's index is offset by the main count. With a main upper
                    ' bound of 4, extra row 1 gives 6.
                    Return spFIELD.GetUpperBound(0) + i + 1
                End If
            Next
        End If

        If is오류창표시 Then
            ' Answering Yes returns column 0 instead of -1, so the caller carries on using the
            ' first column.
            If MsgBox("올바르지 않은 필드요청입니다! 코드확인요망!", MsgBoxStyle.YesNo, "QQ:" & nStr) = MsgBoxResult.Yes Then Return 0
        End If
        pos = -1
    End Function
End Class
