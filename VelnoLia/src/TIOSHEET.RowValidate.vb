Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient


Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region
    ''' <summary>
    ''' Validates the active row after a price edit: reads its cells, runs the unit price through
    ''' ILUTIL.BISEL with the row's tax number, then rewrites kind, price, quantity, totals and
    ''' employee before GF_DISP redraws the row and F셀편집이동 picks the next cell.
    ''' </summary>
    Private Sub F단가입력검증()

        Dim mValue, mSing, mJong As Integer
        Dim mDan, mPrc, mGum, mVat As Decimal
        Dim mCorp As Integer
        Dim mBar As String
        Dim GUN, curRow As Integer
        curRow = fpS.ActiveRow.Index

        ' Setting 입고방법 is compared with 1 below; only the value 1 makes the row take InWorkKind as
        ' its 종류.
        mSing = Convert.ToInt32(util.cfg숫자("ON", "입고방법", ""))
        GUN = CType(fpS.Cells(curRow, f.pos("삭제", True, True)).Value, Integer)
        mJong = CType(fpS.Cells(curRow, f.pos("종류", True, True)).Value, Integer)
        mDan = util.drVAL(fpS.Cells(curRow, f.pos("단가", True, True)).Text, True)
        mPrc = util.drVAL(fpS.Cells(curRow, f.pos("수량", True, True)).Text, True)
        mGum = util.drVAL(fpS.Cells(curRow, f.pos("합계", True, True)).Text, True)
        mVat = util.drVAL(fpS.Cells(curRow, f.pos("부가세", True, True)).Text, True)
        mValue = CType(fpS.Cells(curRow, f.pos("사Cod", True, True)).Value, Integer)
        mCorp = CType(fpS.Cells(curRow, f.pos("매입처", True, True)).Value, Integer)
        mBar = CType(fpS.Cells(curRow, f.pos("BarCode", True, True)).Text, String)
        Dim mTaxNo As String
        Dim mJnam As String

        ' When aodh is True, BISEL gets an empty tax number and 거래처 is never read.
        If aodh Then
            mTaxNo = ""
            mJnam = ""
        Else
            mTaxNo = fpS.Cells(curRow, f.pos("과세번호", True, True)).Text.TrimEnd()
            mJnam = fpS.Cells(curRow, f.pos("거래처", True, True)).Text.TrimEnd()
        End If

        ToolStrip1.Focus()

        ' Convert.ToInt32 rounds a Decimal half to even before BISEL sees it, so 12.5 is passed as
        ' 12 and 13.5 as 14.
        mDan = ILUTIL.BISEL(Convert.ToInt32(mDan), mTaxNo)
        ' A zero price leaves the row unchanged and sends F셀편집이동 back to 발주코드 at once.
        If mDan = 0 Then F셀편집이동(curRow, f.pos("발주코드", True, True)) : Exit Sub
        fpS.Cells(curRow, f.pos("전표", True, True)).Value = mJunNo
        ' Examples: 사Cod 5 with 입고방법 1 gives InWorkKind; 사Cod 5 with any other value gives 8; 사Cod
        ' 0 or less gives 7.
        If mValue > 0 Then
            If mSing = 1 Then
                fpS.Cells(curRow, f.pos("종류", True, True)).Value = InWorkKind
            Else
                fpS.Cells(curRow, f.pos("종류", True, True)).Value = 8
            End If
        Else
            fpS.Cells(curRow, f.pos("종류", True, True)).Value = 7
        End If
        fpS.Cells(curRow, f.pos("재고", True, True)).Value = 0
        fpS.Cells(curRow, f.pos("VIP", True, True)).Value = 0
        fpS.Cells(curRow, f.pos("에러", True, True)).Value = 0
        ' Value stores the raw figure and Text its formatted form, so both are set for the price
        ' and for the quantity.
        fpS.Cells(curRow, f.pos("단가", True, True)).Value = mDan
        fpS.Cells(curRow, f.pos("단가", True, True)).Text = (util.TRA(mDan, config.xxPICEA, "", -1, -1)).TrimStart
        ' A 삭제 value of 7 forces the quantity to 0, for example 3 becomes 0.
        If GUN = 7 Then mPrc = 0
        fpS.Cells(curRow, f.pos("수량", True, True)).Value = mPrc
        fpS.Cells(curRow, f.pos("수량", True, True)).Text = (util.TRA(mPrc, config.xxPICPR, "", -1, -1)).TrimStart
        ' 합계 and 부가세 are only reformatted from their own text; neither is recalculated here.
        fpS.Cells(curRow, f.pos("합계", True, True)).Text = (util.TRG(mGum, config.xxPICGUM)).TrimStart
        fpS.Cells(curRow, f.pos("부가세", True, True)).Text = (util.TRG(mVat, config.xxPICVAT)).TrimStart
        ' An employee already on the row is kept; mSa and the lb사원 label fill it only when 사번 is 0
        ' and mSa is positive.
        If fpS.Cells(curRow, f.pos("사번", True, True)).Value = 0 AndAlso mSa > 0 Then
            fpS.Cells(curRow, f.pos("사번", True, True)).Value = mSa
            fpS.Cells(curRow, f.pos("사원", True, True)).Text = lb사원.Text
        End If
        mUpdate = True
        GF_DISP(curRow, True, True)
        ' Or evaluates both sides, and either condition sends F셀편집이동 to 사번 instead of 발주코드.
        If InWorkKind = 8 Or mSing = 1 Then '중복건은 사원 코드 입력하고 시작
            F셀편집이동(curRow, f.pos("사번", True, True))
        Else
            F셀편집이동(curRow, f.pos("발주코드", True, True))
        End If
    End Sub

    ''' <summary>
    ''' Handles a barcode edit on the active row: an empty barcode resets the code, name, stock and
    ''' quantity, and any other barcode goes to G_EDIT to find a code and name.
    ''' </summary>
    Private Sub F바코드입력처리()

        Dim mValue, mSing, mJong As Integer
        Dim mBar As String
        Dim GUN As Integer
        Dim curRow As Integer
        curRow = fpS.ActiveRow.Index

        mSing = Convert.ToInt32(util.cfg숫자("ON", "입고방법", ""))
        GUN = CType(fpS.Cells(curRow, f.pos("삭제", True, True)).Value, Integer)
        mValue = CType(fpS.Cells(curRow, f.pos("발주코드", True, True)).Value, Integer)
        mJong = CType(fpS.Cells(curRow, f.pos("종류", True, True)).Value, Integer)
        mBar = CType(fpS.Cells(curRow, f.pos("BarCode", True, True)).Text, String)

        ' With no barcode, 종류 becomes InWorkKind when 입고방법 is 1 and 7 otherwise.
        If mBar = "" Then
            mUpdate = True
            aodg = True
            If mSing = 1 Then
                fpS.Cells(curRow, f.pos("종류", True, True)).Value = InWorkKind
            Else
                fpS.Cells(curRow, f.pos("종류", True, True)).Value = 7
            End If
            fpS.Cells(curRow, f.pos("발주코드", True, True)).Text = 0
            fpS.Cells(curRow, f.pos("발주명", True, True)).Text = ""
            fpS.Cells(curRow, f.pos("재고", True, True)).Value = 0
            fpS.Cells(curRow, f.pos("수량", True, True)).Text = util.TRA(0, config.xxPICPR, "", -1, -1).TrimStart
            fpS.Cells(curRow, f.pos("재고조회", True, True)).Text = ""
            GF_DISP(curRow, True, True)
            F셀편집이동(curRow, f.pos("발주코드", True, True))
        Else
            Dim mSS() As String
            ' G_EDIT receives the aodg value from before this call, because aodg is set to True
            ' only on the next line.
            mSS = G_EDIT(mValue, mBar, False, aodg, False, False)
            aodg = True : F줄폭조정(False)
            ' Element 0 is turned into an Integer by implicit conversion under Option Strict Off,
            ' so text that is not numeric throws InvalidCastException.
            mValue = mSS(0)
            mUpdate = True
            fpS.Cells(curRow, f.pos("발주명", True, True)).Text = ""
            If mValue > 0 Then
                If mSing = 1 Then
                    fpS.Cells(curRow, f.pos("종류", True, True)).Value = InWorkKind
                Else
                    fpS.Cells(curRow, f.pos("종류", True, True)).Value = 8
                End If

                fpS.Cells(curRow, f.pos("발주코드", True, True)).Text = mValue
                fpS.Cells(curRow, f.pos("발주명", True, True)).Text = mSS(1)

                ' The GuraeRead result becomes the stock figure; anything below 10 is raised to
                ' 132, so 4 gives 132 while 10 stays 10.
                mJong = DBUtil.GuraeRead("약품명", mValue, False, False)
                If mJong < 10 Then mJong = 132
            Else
                ' With no code found, the stock figure is fixed at 10 and the row is cleared back
                ' to kind 7.
                mJong = 10
                fpS.Cells(curRow, f.pos("종류", True, True)).Value = 7
                fpS.Cells(curRow, f.pos("발주코드", True, True)).Text = 0
                fpS.Cells(curRow, f.pos("발주명", True, True)).Text = ""
            End If
            fpS.Cells(curRow, f.pos("재고", True, True)).Value = mJong
            fpS.Cells(curRow, f.pos("수량", True, True)).Text = (util.TRA(mJong, config.xxPICPR, "", -1, -1)).TrimStart
            GF_DISP(curRow, True, True)
            F셀편집이동(curRow, f.pos("발주코드", True, True))
        End If
    End Sub
End Class
