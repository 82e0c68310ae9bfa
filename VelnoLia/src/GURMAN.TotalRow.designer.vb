Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

#Region "VAJ"
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Private Sub vaj(ByVal a As FarPoint.Win.Spread.SheetView)
        Dim r As Integer

        If d8.d8984() Then Return
        If m구분1건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "A"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분1건수, "R1", "Deli Odece :", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분1수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분1금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분1금액, config.xxPICGUM)
        End If
        If m구분2건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "B"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분2건수, "R1", "Za Grejanje:", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분2수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분2금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분2금액, config.xxPICGUM)
        End If
        If m구분3양수건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "C"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분3양수건수, "R1", "Uvecani Prihod :", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분3양수수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분3양수금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If

        If m구분3음수건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "1"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분3음수건수, "R1", "Osn.za Kapitalizaciju :", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분3음수수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분3음수금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분4건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "2"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분4건수, "R1", "Tekuce Popravke Pod", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분4수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분4금액, config.xxPICGUM)
        End If
        If m구분5건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "3=(1+2)"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분5건수, "R1", "Kap.i tek.Popr.Podi", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = ""
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분5금액, config.xxPICGUM)
        End If
        If m구분6건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "4"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분6건수, "R1", "Nabav.Obrtnih Sred.", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = ""
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분6금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분11_12감소건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "5"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분11_12감소건수, "R1", "Tekuca Rez.Rashodov", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = ""
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분11_12감소금액, config.xxPICGUM)
        End If
        If m구분11_12증가건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "6"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분11_12증가건수, "R1", "Tekuca Rez.Rashodov", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = ""
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분11_12증가금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If

        If m구분9건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "7"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분9건수, "R1", "UKUPNO OBRTNA SREDSTVA", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분9수량, config.xxPICEA, "R1", -1, -1)
            If m구분9금액 > 0 Then
                a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분9금액, config.xxPICGUM)
                a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
            Else
                a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
                a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분9금액, config.xxPICGUM)
            End If
        End If

        '''----     SECTIONS: FINANSIJSKI PLASAMANI KAO ZALIHE

        If m구분16_20건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "8"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분16_20건수, "R1", "Dati Avansi", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분16_20수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분16_20금액, config.xxPICGUM)
        End If
        If m구분7_8건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "9"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분7_8건수, "R1", "Druga Pot.Potr.", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = ""
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분7_8금액, config.xxPICGUM)
        End If
        If m구분17건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "10"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분17건수, "R1", "Plasmani u Inos.", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분17수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분17금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분18건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "11"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분18건수, "R1", "PDV na Avans.Cene", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분18수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분18금액, config.xxPICGUM)
        End If
        If m구분19건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "12"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분19건수, "R1", "Kratkorocna Potrazivanja OD", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분19수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분19금액, config.xxPICGUM)
            If mCust = m전표거래처 Then
                a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
            Else
                a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분19금액, config.xxPICGUM)
            End If
        End If
        If m구분22양수건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "13"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분22양수건수, "R1", "Obracunati Porez u Tr.", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분22양수수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분22양수금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분22음수건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "14"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분22음수건수, "R1", "Obracunati Porez u Ra.", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분22음수수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분22음수금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분23건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "15"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분23건수, "R1", "PDV na Usluge", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분23수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분23금액, config.xxPICGUM)
        End If
        If m구분26건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "16"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분26건수, "R1", "PDV na Back to Back", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분26수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분26금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분28건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "17"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분28건수, "R1", "PDV na Dodatne Usluge", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분28수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분28금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분29건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "18"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분29건수, "R1", "PDV sa Poreskom Marku", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = ""
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분29금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If
        If m구분30건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "19"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분30건수, "R1", "PDV Reg.Direc.u DZ", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = ""
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = ""
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m구분30금액, config.xxPICGUM)
        End If
        If m구분31건수 <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, m출력폼.pos("XAZ", True)).Text = "20"
            a.Cells(r, m출력폼.pos("XNAZIV", True)).Text = util.TRA(m구분31건수, "R1", "Dati Depoziti u Dinar.", -1, -1)
            a.Cells(r, m출력폼.pos("EAZ", True)).Text = util.TRA(m구분31수량, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, m출력폼.pos("XKOL", True)).Text = util.TRG(m구분31금액, config.xxPICGUM)
            a.Cells(r, m출력폼.pos("XDEP", True)).Text = ""
        End If

        ''''' TOTALS FOR FINANS.PLASMAN.
        If m구분1건수 + m구분2건수 + m구분3양수건수 + m구분3음수건수 + m구분4건수 + uxp + uxq + m구분5건수 + m구분6건수 + m구분9건수 + m구분16_20건수 + m구분11_12감소건수 + m구분11_12증가건수 + m구분7_8건수 + m구분17건수 + m구분18건수 + m구분19건수 + uyb + m구분22양수건수 + m구분22음수건수 + m구분23건수 + m구분26건수 + m구분28건수 + m구분29건수 + m구분30건수 + m구분31건수 <> 0 Then a.RowCount = a.RowCount + 1 : r = a.RowCount - 1 : a.Cells(r, m출력폼.pos("XDEP", True)).Text = util.TRG(m잔액, config.xxPICGUM)

        m구분1금액 = 0
        m구분2금액 = 0
        m구분3양수금액 = 0
        m구분3음수금액 = 0
        m구분4금액 = 0
        uwp = 0
        uwq = 0
        m구분5금액 = 0
        m구분6금액 = 0
        m구분9금액 = 0
        m구분16_20금액 = 0
        m구분11_12감소금액 = 0
        m구분11_12증가금액 = 0
        m구분7_8금액 = 0
        m구분17금액 = 0
        m구분18금액 = 0
        m구분19금액 = 0
        uxb = 0
        m구분22양수금액 = 0
        m구분22음수금액 = 0
        m구분23금액 = 0
        m구분26금액 = 0
        m구분28금액 = 0
        m구분29금액 = 0
        m구분30금액 = 0
        m구분31금액 = 0
        m구분1건수 = 0
        m구분2건수 = 0
        m구분3양수건수 = 0
        m구분3음수건수 = 0
        m구분4건수 = 0
        uxp = 0
        uxq = 0
        m구분5건수 = 0
        m구분6건수 = 0
        m구분9건수 = 0
        m구분16_20건수 = 0
        m구분11_12감소건수 = 0
        m구분11_12증가건수 = 0
        m구분7_8건수 = 0
        m구분17건수 = 0
        m구분18건수 = 0
        m구분19건수 = 0
        uyb = 0
        m구분22양수건수 = 0
        m구분22음수건수 = 0
        m구분23건수 = 0
        m구분26건수 = 0
        m구분28건수 = 0
        m구분29건수 = 0
        m구분30건수 = 0
        m구분31건수 = 0
        m구분1수량 = 0
        m구분2수량 = 0
        m구분3양수수량 = 0
        m구분3음수수량 = 0
        m구분4수량 = 0
        uyp = 0
        uyq = 0
        m구분5수량 = 0
        m구분6수량 = 0
        m구분9수량 = 0
        m구분16_20수량 = 0
        m구분11_12감소수량 = 0
        m구분11_12증가수량 = 0
        m구분7_8수량 = 0
        m구분17수량 = 0
        m구분18수량 = 0
        m구분19수량 = 0
        uzb = 0
        m구분22양수수량 = 0
        m구분22음수수량 = 0
        m구분23수량 = 0
        m구분26수량 = 0
        m구분28수량 = 0
        m구분29수량 = 0
        m구분30수량 = 0
        m구분31수량 = 0

    End Sub
#End Region

End Class
