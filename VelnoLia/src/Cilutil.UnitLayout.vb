Imports System.Data.OleDb

Partial Public Class Cilutil

    Function F단위컬럼양식읽기() As String
        ' With this work setting no layout is read and the column header is left as it was.
        If config.cfgFWORK = 38 Then Return ""
        Dim lw As String   'liststyle with
        Dim ls As String : Dim lw項目() As String

        Dim sa() As String
        Dim s_번호 As Array = FreeFormUtil.F022_거래명세표품목란_단위란
        Dim stID As String = "22"
        Dim s As String
        Dim csl As String = stID
        Dim n2 As Integer
        Dim nb As Integer
        Dim n3 As Integer
        Dim n4 As Integer
        Dim t As Integer
        s = cfgRead(csl, "", "")
        ' When the stored layout has no nonzero count in its first two characters, or MAINWORK
        ' is "albelia", a default layout is used and saved back under stID.
        If config.MAINWORK = "albelia" Or drVAL(SUBS(s, 1, 2), True) = 0 Then
            s = "01TB0001CTO0002QTY0003MO03"
            cfg(stID, s)
        End If
        ' Layout string format: characters 1-2 hold the column count, then each column n4 has
        ' an item number at 4*n4-1 and a width at 4*n4+1, both two characters; for n4 = 2
        ' these are characters 7-8 and 9-10.
        n3 = Val(SUBS(s, 1, 2))
        wst = New ArrayList
        ' On a failed check the function returns "" and leaves wst as an empty list.
        If FreeFormUtil.CHK_FORM(n3, s_번호.GetUpperBound(0), s, "") = False Then
            MsgBox("리스트양식 잘못됨")
            Return ""
        End If
        lw = STRT(stID, "ud", "uw")
        sa = Split(cfgRead(lw, "", ""))
        ' Padding to 201 entries and turning Nothing into "" lets sa(n2 - 1) be compared with
        ' "" for any item number from 1 to 201.
        ReDim Preserve sa(200)
        For t = 0 To sa.Length - 1
            If sa(t) Is Nothing Then sa(t) = ""
        Next

        wsu = ""
        For n4 = 1 To n3
            n2 = (drVAL(SUBS(s, 4 * n4 - 1, 2), True))
            Dim wid As Integer = Val(SUBS(s, 4 * n4 + 1, 2))
            wst.Add(New Object() {s_번호(n2, 1), wid})
            nb = n2 - 1
            ' A user-defined caption for the item wins; otherwise item 85 shows the customer's
            ' price grade name, and every other item shows its default label.
            If sa(nb) <> "" Then
                wsu = wsu & sa(nb) & "-"
            ElseIf n2 = 85 Then '단가
                If oTio.mCust단가등급 > -1 Then
                    Dim i等 As Integer
                    ' A grade of 0, or a grade above the number of configured grades, falls
                    ' back to entry 5; a grade of 3 reads a단가등급(2), and the name is taken from
                    ' its fourth character on.
                    If oTio.mCust단가등급 < 1 Or oTio.mCust단가등급 > config.a단가등급.Length Then
                        i等 = 5
                    Else
                        i等 = oTio.mCust단가등급 - 1 ' 배열0번부터
                    End If
                    wsu = wsu & SUBS(config.a단가등급(i等), 4, 10000000) & "-"
                Else
                    wsu += s_번호(n2, 1) + "-"
                End If
            Else
                wsu += s_번호(n2, 1) + "-"
            End If
        Next
        ' Drops the final separator, so "BOX-EA-" becomes "BOX-EA".
        Dim vBIGO2 As String = SUBS(wsu.Trim, 1, wsu.Trim.Length - 1)
        oTio.fpS.Columns.Get(oTio.f.pos("BIGO2", True, True)).Label = vBIGO2
        Return vBIGO2
    End Function

    Function F사원수수료(ByVal conn As OleDbConnection, ByVal mSel As Integer, ByVal mSa As Integer, ByVal itemcode As Integer, ByVal EA As Decimal)
        '::0122, 값이 5냐 3이냐 1이냐에 따라 수수료 차이남..
        Dim w单位 As Integer
        '		코드		내용
        '1	BOX	BOX
        '2	SET	SET
        '3	SE2	SET
        '4	SE3	SET
        '5	SE4	SET
        '6	SE5	SET
        '7	SE6	SET
        '8	EA	EA
        '9	PC	PC
        Dim wMoney As Decimal
        Dim w문자열 As String
        Dim wStrtmp As String
        Dim m값 As Decimal

        ' The value read for mSa decides how the commission is found: it is a per-mille rate
        ' when cfg사원수수료입력 is 2, and otherwise it selects which item price column is read.
        w单位 = DBUtil.SaReadFast(conn, "", mSa, True)

        m값 = drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("BIGO1", True, True)).Text, True)

        If config.cfg사원수수료입력 = 2 Then
            ' For example, a BIGO1 value of 50000 with a setting of 30 gives 50000 * 30 / 1000
            ' = 1500.
            wMoney = m값 * w单位 / 1000
        Else
            Select Case w单位
                Case 10 : wMoney = ItemUT.ItemReadFast(conn, "AITEM买", itemcode, False, False)
                Case 11 : wMoney = ItemUT.ItemReadFast(conn, "AITEM买2", itemcode, False, False)
                Case 1 : wMoney = ItemUT.ItemReadFast(conn, "BOX", itemcode, False, False)
                Case 2 : wMoney = ItemUT.ItemReadFast(conn, "SET", itemcode, False, False)
                Case 9 : wMoney = ItemUT.ItemReadFast(conn, "PC", itemcode, False, False)
                Case 3 : wMoney = ItemUT.ItemReadFast(conn, "SE2", itemcode, False, False)
                Case 4 : wMoney = ItemUT.ItemReadFast(conn, "SE3", itemcode, False, False)
                Case 5 : wMoney = ItemUT.ItemReadFast(conn, "SE4", itemcode, False, False)
                Case 6 : wMoney = ItemUT.ItemReadFast(conn, "SE5", itemcode, False, False)
                Case 7 : wMoney = ItemUT.ItemReadFast(conn, "SE6", itemcode, False, False)
                ' These settings read the item's BAS text and pass it, with the setting, to
                ' F출고JS변환값 to turn it into an amount.
                Case 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25
                    wStrtmp = ItemUT.ItemReadFast(conn, "BAS", itemcode, False, False)
                    wMoney = MainUt.F출고JS변환값(wStrtmp, w单位)
                Case 8 : wMoney = ItemUT.ItemReadFast(conn, "EA", itemcode, False, False)
                Case Else : wMoney = ItemUT.ItemReadFast(conn, "BIGO2", itemcode, False, False)
            End Select
        End If

        Dim ni71 As New IL91_BIGO2
        w문자열 = oTio.fpS.Cells(mSel, oTio.f.pos("BIGO2", True, True)).Text : ni71.Decoding(w문자열)
        ni71.사원수수료 = wMoney
        oTio.fpS.Cells(mSel, oTio.f.pos("BIGO2", True, True)).Text = ni71.Encoding
        ' Setting mUpdate and marking STCHK with STATUS_SAVE make the changed row count as
        ' modified and due to be saved.
        oTio.mUpdate = True
        oTio.fpS.Cells(mSel, oTio.f.pos("STCHK", True, True)).Text = STATUS_SAVE
    End Function

End Class
