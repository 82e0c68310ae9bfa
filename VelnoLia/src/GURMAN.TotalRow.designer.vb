Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

#Region "VAJ"
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Private Sub vaj(ByVal a As FarPoint.Win.Spread.SheetView)
        Dim r As Integer

        If d8.d8984() Then Return
        If uxk <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "A"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxk, "R1", "Deli Odece :", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyk, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uwk, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwk, config.xxPICGUM)
        End If
        If uxl <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "B"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxl, "R1", "Za Grejanje:", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyl, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uwl, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwl, config.xxPICGUM)
        End If
        If uxm <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "C"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxm, "R1", "Uvecani Prihod :", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uym, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uwm, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If

        If uxn <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "1"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxn, "R1", "Osn.za Kapitalizaciju :", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyn, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uwn, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uxo <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "2"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxo, "R1", "Tekuce Popravke Pod", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyo, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwo, config.xxPICGUM)
        End If
        If uxr <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "3=(1+2)"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxr, "R1", "Kap.i tek.Popr.Podi", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = ""
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwr, config.xxPICGUM)
        End If
        If uxs <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "4"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxs, "R1", "Nabav.Obrtnih Sred.", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = ""
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uws, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uxv <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "5"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxv, "R1", "Tekuca Rez.Rashodov", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = ""
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwv, config.xxPICGUM)
        End If
        If uxw <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "6"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxw, "R1", "Tekuca Rez.Rashodov", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = ""
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uww, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If

        If uxt <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "7"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxt, "R1", "UKUPNO OBRTNA SREDSTVA", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyt, config.xxPICEA, "R1", -1, -1)
            If uwt > 0 Then
                a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uwt, config.xxPICGUM)
                a.Cells(r, uzp.pos("XDEP", True)).Text = ""
            Else
                a.Cells(r, uzp.pos("XKOL", True)).Text = ""
                a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwt, config.xxPICGUM)
            End If
        End If

        '''----     SECTIONS: FINANSIJSKI PLASAMANI KAO ZALIHE

        If uxu <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "8"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxu, "R1", "Dati Avansi", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyu, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwu, config.xxPICGUM)
        End If
        If uxx <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "9"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxx, "R1", "Druga Pot.Potr.", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = ""
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwx, config.xxPICGUM)
        End If
        If uxy <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "10"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxy, "R1", "Plasmani u Inos.", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyy, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uwy, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uxz <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "11"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uxz, "R1", "PDV na Avans.Cene", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uyz, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uwz, config.xxPICGUM)
        End If
        If uya <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "12"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uya, "R1", "Kratkorocna Potrazivanja OD", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uza, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uxa, config.xxPICGUM)
            If mCust = upw Then
                a.Cells(r, uzp.pos("XDEP", True)).Text = ""
            Else
                a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uxa, config.xxPICGUM)
            End If
        End If
        If uyc <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "13"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uyc, "R1", "Obracunati Porez u Tr.", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uzc, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uxc, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uyd <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "14"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uyd, "R1", "Obracunati Porez u Ra.", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uzd, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uxd, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uye <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "15"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uye, "R1", "PDV na Usluge", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uze, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uxe, config.xxPICGUM)
        End If
        If uyf <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "16"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uyf, "R1", "PDV na Back to Back", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uzf, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uxf, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uyg <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "17"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uyg, "R1", "PDV na Dodatne Usluge", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uzg, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uxg, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uyh <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "18"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uyh, "R1", "PDV sa Poreskom Marku", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = ""
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uxh, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If
        If uyi <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "19"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uyi, "R1", "PDV Reg.Direc.u DZ", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = ""
            a.Cells(r, uzp.pos("XKOL", True)).Text = ""
            a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(uxi, config.xxPICGUM)
        End If
        If uyj <> 0 Then
            a.RowCount = a.RowCount + 1
            r = a.RowCount - 1
            a.Cells(r, uzp.pos("XAZ", True)).Text = "20"
            a.Cells(r, uzp.pos("XNAZIV", True)).Text = util.TRA(uyj, "R1", "Dati Depoziti u Dinar.", -1, -1)
            a.Cells(r, uzp.pos("EAZ", True)).Text = util.TRA(uzj, config.xxPICEA, "R1", -1, -1)
            a.Cells(r, uzp.pos("XKOL", True)).Text = util.TRG(uxj, config.xxPICGUM)
            a.Cells(r, uzp.pos("XDEP", True)).Text = ""
        End If

        ''''' TOTALS FOR FINANS.PLASMAN.
        If uxk + uxl + uxm + uxn + uxo + uxp + uxq + uxr + uxs + uxt + uxu + uxv + uxw + uxx + uxy + uxz + uya + uyb + uyc + uyd + uye + uyf + uyg + uyh + uyi + uyj <> 0 Then a.RowCount = a.RowCount + 1 : r = a.RowCount - 1 : a.Cells(r, uzp.pos("XDEP", True)).Text = util.TRG(m잔액, config.xxPICGUM)

        uwk = 0
        uwl = 0
        uwm = 0
        uwn = 0
        uwo = 0
        uwp = 0
        uwq = 0
        uwr = 0
        uws = 0
        uwt = 0
        uwu = 0
        uwv = 0
        uww = 0
        uwx = 0
        uwy = 0
        uwz = 0
        uxa = 0
        uxb = 0
        uxc = 0
        uxd = 0
        uxe = 0
        uxf = 0
        uxg = 0
        uxh = 0
        uxi = 0
        uxj = 0
        uxk = 0
        uxl = 0
        uxm = 0
        uxn = 0
        uxo = 0
        uxp = 0
        uxq = 0
        uxr = 0
        uxs = 0
        uxt = 0
        uxu = 0
        uxv = 0
        uxw = 0
        uxx = 0
        uxy = 0
        uxz = 0
        uya = 0
        uyb = 0
        uyc = 0
        uyd = 0
        uye = 0
        uyf = 0
        uyg = 0
        uyh = 0
        uyi = 0
        uyj = 0
        uyk = 0
        uyl = 0
        uym = 0
        uyn = 0
        uyo = 0
        uyp = 0
        uyq = 0
        uyr = 0
        uys = 0
        uyt = 0
        uyu = 0
        uyv = 0
        uyw = 0
        uyx = 0
        uyy = 0
        uyz = 0
        uza = 0
        uzb = 0
        uzc = 0
        uzd = 0
        uze = 0
        uzf = 0
        uzg = 0
        uzh = 0
        uzi = 0
        uzj = 0

    End Sub
#End Region

End Class
