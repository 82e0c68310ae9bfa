Option Strict Off
Option Explicit On
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Reads one row's stored values, chooses a display format by the row kind held in C_DKIND,
    ''' rewrites the quantity, price, amount and VAT texts, and then stores the plain numbers as
    ''' strings in the _NUM columns. is입력중 only matters for kinds 17, 18, 19 and 26.
    ''' </summary>
    Public Sub GF_DISP(ByVal mSel As Integer, Optional ByVal is입력중 As Boolean = True)
        Dim iDecLen As Integer
        Dim mKind As Integer

        mKind = Cfps.Cells(mSel, C_DKIND).Value
        ' With a kind below 1, nothing in the row is written, not even the _NUM columns.
        If mKind < 1 Then Exit Sub

        iDecLen = Cfps.Cells(mSel, C_DLEN).Value


        Dim mHSmall As String
        Dim mHSIZE As String

        Dim mVAL(6 - 1) As Object

        Dim vItemnm As String, vItembigo As String

        Dim mHan As Integer

        Dim mNo As Decimal

        Dim vQty As Integer
        Dim vPg As Integer
        Dim vGuma As Decimal, vGUMAHSMALL As String, vUnit As Decimal
        Dim vEa As Decimal, vPRICE As Decimal
        Dim vVAT As Decimal

        vPg = Cfps.Cells(mSel, C_D한글).Value
        mHan = Cfps.Cells(mSel, C_DHAN).Value
        vQty = Cfps.Cells(mSel, C_DQTY).Value
        ' These values are parsed by drVAL from each cell's displayed Text, so they start from
        ' whatever formatting an earlier pass left there.
        vEa = drVAL(Cfps.Cells(mSel, C_DEA).Text, True)
        vPRICE = drVAL(Cfps.Cells(mSel, C_DPR).Text, True)
        vGuma = drVAL(Cfps.Cells(mSel, C_DGUMA).Text, True)
        vVAT = drVAL(Cfps.Cells(mSel, C_DVAT).Text, True)
        vGUMAHSMALL = Cfps.Cells(mSel, C_DGUMAHSMALL).Text
        vUnit = drVAL(Cfps.Cells(mSel, C_DUNIT).Text, True)
        vItembigo = Cfps.Cells(mSel, C_DBIGO).Text
        vItemnm = Cfps.Cells(mSel, C_DPNAME).Text


        mVAL(0) = vEa
        mVAL(1) = vGUMAHSMALL
        mVAL(2) = vPRICE
        mVAL(3) = vGuma
        mVAL(4) = vVAT
        mVAL(5) = vItembigo

        ' The code counts any ASCAN result above -1 as a match of mKind in the listed kinds.
        If ASCAN({5, 6, 11, 12, 28, 31}, mKind) > -1 Then

            mHSIZE = "@" + KSTR2(mKind, 0) + "@"

            ' For the other listed kinds with mHan of 0 or less, mHSmall is never assigned, and
            ' that empty value is written to C_DHSMALL.
            If mKind = 5 Or mKind = 6 Then
                mHSmall = ""
            ElseIf mHan > 0 Then
                mHSmall = CStr(DBUtil.GuraeReadFast(mWeb.Conn, "15", mHan, False, False))
            End If
            ' For these kinds the EA cell shows C_DQTY and the price cell shows C_DHQTY. These
            ' replaced values also end up in C_DEA_NUM and C_DPR_NUM below.
            vEa = Cfps.Cells(mSel, C_DQTY).Value
            vPRICE = Cfps.Cells(mSel, C_DHQTY).Value

            'g레이드X 20160718
            Cfps.Cells(mSel, C_DHSIZE).Text = mHSIZE
            Cfps.Cells(mSel, C_DHSMALL).Text = mHSmall
            Cfps.Cells(mSel, C_DEA).Text = mWeb.TRA(vEa, PIC단가, True).TrimStart()
            Cfps.Cells(mSel, C_DPR).Text = mWeb.TRA(vPRICE, PIC단가, True).TrimStart()
            Cfps.Cells(mSel, C_DGUMA).Text = mWeb.TRG(vGuma, mWeb.xxPICGUM, True).TrimStart()
            If vVAT = 0 Then
                Cfps.Cells(mSel, C_DVAT).Text = ""
            Else
                ' Of the kinds that reach this point, 5, 6, 28 and 31 get an empty VAT cell even
                ' when vVAT is nonzero, while 11 and 12 show formatted VAT.
                If ASCAN({5, 6, 28, 29, 30, 31}, mKind) > -1 Then
                    Cfps.Cells(mSel, C_DVAT).Text = "" '부가구분
                Else
                    Cfps.Cells(mSel, C_DVAT).Text = mWeb.TRG(vVAT, mWeb.xxPICVAT, True) + ""
                End If
            End If
        Else
            ' Kinds 7, 8 and 9 get no display text; only the _NUM and remark columns at the end
            ' are written.
            If mKind = 7 Or mKind = 8 Or mKind = 9 Then
            ElseIf mKind = 17 Or mKind = 18 Or mKind = 19 Or mKind = 26 Then
                'g레이드X 20160718
                If is입력중 Then
                    If vVAT = 0 Or vGuma = 0 Then
                        mNo = 0
                    Else
                        ' The VAT is snapped to a four-place ratio. For example, 333 over 3333
                        ' rounds to 0.0999, so vVAT becomes 3333 × 0.0999 = 332.9667. 1000 over
                        ' 10000 stays at 1000.
                        mNo = ROUND(vVAT / vGuma, 4)
                    End If
                    ' A ratio of zero or below leaves vVAT as it was read.
                    If mNo > 0 Then
                        vVAT = vGuma * mNo
                    End If
                End If
                Dim mRate As Decimal
                If vVAT = 0 Or vGuma = 0 Then
                    mRate = 0
                Else
                    ' The rate is a percentage: 1000 over 10000 gives 10, which is shown after the
                    ' VAT text with the "###" picture.
                    mRate = vVAT / vGuma * 100
                End If
                Cfps.Cells(mSel, C_DEA).Text = mWeb.TRA(vEa, mWeb.xxPICEA, True).TrimStart()
                Cfps.Cells(mSel, C_DPR).Text = mWeb.TRA(vPRICE, mWeb.xxPICPR, True).TrimStart()
                Cfps.Cells(mSel, C_DGUMA).Text = mWeb.TRG(vGuma, mWeb.xxPICGUM, True).TrimStart()
                If vVAT = 0 Then
                    Cfps.Cells(mSel, C_DVAT).Text = ""
                Else
                    Cfps.Cells(mSel, C_DVAT).Text = mWeb.TRG(vVAT, mWeb.xxPICVAT, True) + " " + mWeb.TRA(mRate, "###", "%)")
                End If
            ElseIf System.Array.IndexOf(config.x특수목적_비품목코드, vQty) > -1 Then
                Cfps.Cells(mSel, C_DEA).Text = ""
                Cfps.Cells(mSel, C_DPR).Text = ""
                If vQty = 96 Then
                    ' Only for code 96 is the amount text left untrimmed; the VAT text is trimmed
                    ' in both branches.
                    Cfps.Cells(mSel, C_DGUMA).Text = mWeb.TRG(vGuma, mWeb.xxPICGUM, True)
                    'g레이드X 20160718
                    Cfps.Cells(mSel, C_DVAT).Text = mWeb.TRG(vVAT, mWeb.xxPICVAT, True).TrimStart()
                Else

                    Cfps.Cells(mSel, C_DGUMA).Text = mWeb.TRG(vGuma, mWeb.xxPICGUM, True).TrimStart()
                    'g레이드X 20160718
                    Cfps.Cells(mSel, C_DVAT).Text = mWeb.TRG(vVAT, mWeb.xxPICVAT, True).TrimStart()
                End If
            ElseIf ASCAN({10, 15, 27}, mKind) > -1 Then
                'g레이드X 20160718
                Cfps.Cells(mSel, C_DEA).Text = mWeb.TRA(vEa, mWeb.xxPICEA, True).TrimStart()
                Cfps.Cells(mSel, C_DPR).Text = mWeb.TRA(vPRICE, mWeb.xxPICPR, True).TrimStart()
                Cfps.Cells(mSel, C_DGUMA).Text = mWeb.TRG(vGuma, mWeb.xxPICGUM, True).TrimStart()
                Cfps.Cells(mSel, C_DVAT).Text = ""
            Else
                'g레이드X 20160718
                Cfps.Cells(mSel, C_DEA).Text = mWeb.TRA(vEa, mWeb.xxPICEA, True).TrimStart()
                Cfps.Cells(mSel, C_DPR).Text = mWeb.TRA(vPRICE, mWeb.xxPICPR, True).TrimStart()
                Cfps.Cells(mSel, C_DGUMA).Text = mWeb.TRG(vGuma, mWeb.xxPICGUM, True).TrimStart()
                Cfps.Cells(mSel, C_DVAT).Text = mWeb.TRG(vVAT, mWeb.xxPICVAT, True).TrimStart()
            End If

        End If
        'g레이드X 20160718
        Cfps.Cells(mSel, C_DEA_NUM).Value = CStr(vEa)
        ' The _NUM columns hold the unformatted values as strings, including any replaced vEa and
        ' vPRICE and any re-derived vVAT.
        Cfps.Cells(mSel, C_DPR_NUM).Value = CStr(vPRICE)
        Cfps.Cells(mSel, C_DGUMAHSMALL).Text = vGUMAHSMALL
        Cfps.Cells(mSel, C_DGUMA_NUM).Value = CStr(vGuma)
        Cfps.Cells(mSel, C_DVAT_NUM).Value = CStr(vVAT)
        Cfps.Cells(mSel, C_DBIGO).Value = vItembigo
        ' C_DBIGO first gets the remark back, then for cfgFWORK 38 its Text is overwritten with
        ' vGUMAHSMALL. Otherwise, cfgFJUNINP5 of 5 writes vUnit in the box picture to C_DSUT and
        ' C_D품명2.
        If mWeb.cfgFWORK = 38 Then
            Cfps.Cells(mSel, C_DBIGO).Text = vGUMAHSMALL
        ElseIf mWeb.cfgFJUNINP5 = 5 Then
            Cfps.Cells(mSel, C_DSUT).Text = mWeb.TRA(vUnit, mWeb.xxPIC박스, True)  ' 전표에서 박스단위 적용요망
            Cfps.Cells(mSel, C_D품명2).Text = mWeb.TRA(vUnit, mWeb.xxPIC박스, True)
        End If
    End Sub

    ''' <summary>
    ''' CInt rounds half to even, so an edge at 10.5 is drawn at 10 and one at 11.5 at 12.
    ''' </summary>
    Private Sub DrawBox(ByVal g As Graphics, ByVal linePen As Pen, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        g.DrawRectangle(linePen, CInt(x), CInt(y), CInt(w), CInt(h))
    End Sub

    '가로
    Private Function GetX(ByVal col As Integer) As Object
        ' Columns are 1-based. With mLeft 20, mColWidth 30 and mOffsetX 5, column 3 starts at 20 +
        ' 60 + 5 = 85.
        Return Me.mLeft + ((col - 1) * Me.mColWidth) + Me.mOffsetX
    End Function

    '세로
    Private Function GetY(ByVal row As Integer) As Object
        ' The row position is mTop plus what mm2Value returns for the row number, and it comes
        ' back boxed as Object.
        Return Me.mTop + mm2Value(row)
    End Function


    ''' <summary>
    ''' GetX steps by this width for each column after the first.
    ''' </summary>
    Private mColWidth As Single
    Private mTop As Single
    Private mLeft As Single
    Private mOffsetX As Single
    Private mMode As Integer
    ''' <summary>
    ''' GF_DISP reads and rewrites this grid's cells by row mSel and the C_ column constants.
    ''' </summary>
    Private Cfps As Cfps
    ''' <summary>
    ''' Supplies the TRA and TRG formatters, the xxPIC pictures, the cfg flags, and the connection
    ''' used for the mHan lookup.
    ''' </summary>
    Private mWeb As Dr_Web

End Class
