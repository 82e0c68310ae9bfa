Option Explicit On

''' <summary>
''' Reads one day's slip lines from a per-period table and hands them to clsIL_List_DrPrt for
''' summarising; ILDataTable must run before ILSelectDT, because only ILDataTable sets sKorDate
''' and sDate8, which both queries use.
''' </summary>
Public Class clsDbDrIL
    Inherits clsDb

    Enum eHowSearchIL As Byte
        dNO
        OutdDate
    End Enum

    Private mMaxRegiNO As Date = Today
    Private sKorDate As String
    Private sSelect1 As String
    Private sDate8 As String

    ''' <summary>
    ''' Queries the lines for ILDate through ILDataTable, then collapses them into one summary
    ''' row per slip number.
    ''' </summary>
    Public Function HeaderDt(ByVal ILDate As Date) As DataTable
        Dim clsHD As New clsIL_List_DrPrt(ILDataTable(ILDate))

        Return clsHD.HeaderDt
    End Function

    Public Function ILSelectDT(ByVal dNO As String) As DataTable
        ' Both branches return DTselect, so the caller gets the base class's result table
        ' whether or not SelectDataTable reports success.
        If SelectDataTable(SqlSelectGijun1(dNO, eHowSearchIL.dNO)) Then
            Return DTselect
        End If

        Return DTselect
    End Function

    Public Function ILDataTable(ByVal ILDate As Date) As DataTable
        ' The table name is "C" plus the first two characters of the date string, so the day
        ' chosen also chooses which table is read.
        sKorDate = util.dDateStr(ILDate)
        sDate8 = "C" & sKorDate.Substring(0, 2)

        If SelectDataTable(SqlSelectGijun1("", eHowSearchIL.OutdDate)) Then
            Return DTselect
        End If

        Return DTselect
    End Function

    Private Function SqlSelectGijun1(ByVal dNO As String, ByVal vHow As eHowSearchIL) As String
        Dim sIdr As String
        Dim sWhere As String

        ' Keeps only slip kinds below 지점수금 (value 28) and drops AS출고 (value 25).
        sIdr = "(idr<" & clsDr.eKindOfJunpo.지점수금 & " AND idr<>" & clsDr.eKindOfJunpo.AS출고 & ")"

        ' With ShowKj on, kinds 28 to 31 are let back in; these are 지점수금 through 지점지급 in
        ' eKindOfJunpo's numbering.
        If SetInfo.ShowKj Then sIdr = "(" & sIdr & " OR (idr BETWEEN 28 AND 31))"

        Select Case vHow
            Case eHowSearchIL.dNO
                ' dNO goes into the SQL as literal text, so any value with characters other
                ' than digits, commas, whitespace or hyphens is discarded. For example, "3,5"
                ' becomes "[NO] IN(3,5)".
                If dNO <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(dNO, "^[0-9,\s\-]*$") Then dNO = ""
                ' An empty list would make "IN()" invalid SQL; -1 gives a valid filter that
                ' matches no slip numbers.
                If dNO = "" Then dNO = "-1"
                sWhere = "[NO] IN(" & dNO & ") AND [DATE]='" & sKorDate & "'"
            Case eHowSearchIL.OutdDate
                sWhere = "[DATE]='" & sKorDate & "'"
            Case Else
                sWhere = "[DATE]='" & sKorDate & "'"
        End Select

        ' Ordering by [NO] then ord keeps each slip's lines together, with its first line
        ' leading, which makeDt's grouping depends on.
        Return "SELECT [DATE],[NO],idr,DrType,Sort,[CODE]+'.'+[NAME] AS CODENAME,[NAME] AS AC,kflag,SodeL,SodeR,SaleDanga,PureDanga,panst,BigoSt,SnCst,JanC,JanR,JanL,Janol,JanoR,JanoL,Potong,Sorc,Cids,Item,ord,[TEL],[MEMO] FROM " & sDate8 & " WHERE " & sIdr & " AND " & sWhere & " ORDER BY [NO],ord"
    End Function

End Class

''' <summary>
''' Gives a sorted view of one slip's lines from an already loaded table.
''' </summary>
Public Class clsSelectIL
    Private mIL As DataTable
    Public Sub New(ByVal Dt As DataTable)
        mIL = Dt
    End Sub

    Public Function SelectIL(ByVal dNO As String) As DataView
        Dim dv As New DataView(mIL)
        ' dNO is placed unquoted into the filter expression, so it must be a numeric literal;
        ' anything else makes the filter invalid.
        dv.RowFilter = "[NO]=" & dNO
        dv.Sort = "ord,sort,code,name"

        Return dv
    End Function
End Class

Public Class clsIL_List_DrPrt
    Private mDT As DataTable
    Private mIL As DataTable
    Public Sub New(ByVal Dt As DataTable)
        mIL = New DataTable
        mIL = Dt
    End Sub

    ''' <summary>
    ''' Rebuilds mDT from mIL on every call, so each call returns a newly built table.
    ''' </summary>
    Public Function HeaderDt() As DataTable
        makeDt()

        Return mDT
    End Function

    ''' <summary>
    ''' Walks the rows in query order. A change of NO writes out the previous summary row and
    ''' starts a new one, filled from that slip's first line; the slip's later lines only add a
    ''' count, partner lines and sums.
    ''' </summary>
    Private Sub makeDt()
        Dim vNO As String = ""
        Dim vst As String
        Dim mybFst As Boolean = True
        Dim JunpoAc As String = ""
        Dim vSum As String = ""
        makeDT_str()

        Dim vGeoraetchu As String = ""
        Dim vSumm As Decimal = 0
        Dim vCompany As String = ""

        Dim rNew As DataRow = mDT.NewRow
        Dim icntr As Integer
        For Each r As DataRow In mIL.Rows
            vst = CStr(r("NO"))
            ' Rows are compared by NO as text, so this grouping only works if rows with the
            ' same slip number sit next to each other.
            If vst <> vNO Then
                vSumm = 0
                If mybFst Then
                    mybFst = False
                Else
                    mDT.Rows.Add(rNew)
                End If

                vNO = vst
                icntr = 1
                JunpoAc = ""
                rNew = mDT.NewRow

                rNew("NO") = r("NO")
                rNew("DrType") = CType(r("DrType"), clsDr.eKindOfJunpoShort)
                rNew("CompanyName") = r("CODENAME")
                vGeoraetchu = CStr(r("Item"))

                ' For cash deposits, cash withdrawals and transfer deposits, the description
                ' shows the JanR amount; for every other kind it is BigoSt, or blank when
                ' BigoSt is only whitespace.
                If r("idr") = clsDr.eKindOfJunpo.현금입금 Then
                    vSum = "입금액 " & CDec(r("JanR")).ToString("#,###") & "원"
                ElseIf r("idr") = clsDr.eKindOfJunpo.현금출금 Then
                    vSum = "출금액 " & CDec(r("JanR")).ToString("#,###") & "원"
                ElseIf r("idr") = clsDr.eKindOfJunpo.대체입금 Then
                    vSum = "계좌:" & r("BigoSt") & "입금 " & CDec(r("JanR")).ToString("#,###") & "원"
                Else
                    vSum = CStr(IIf(r("BigoSt").ToString.Trim = "", "", r("BigoSt").ToString))
                End If

                rNew("Std") = vSum
                rNew("Sort") = r("Sort")
                rNew("totalSum") = (CDec(r("SodeL") + r("SodeR")).ToString("#,##0")) & "원"

                If (rNew("totalSum") = "0원") Or (rNew("totalSum") = "***원") Then
                    vSumm = CDec(r("SodeL") + r("SodeR"))
                End If
            ElseIf vGeoraetchu = r("Item") Then
                ' Partner detail is added only for kinds 5 to 11 (현금입금 through 대체입금), 98 and
                ' 99 (협력이동, 본사이동) and 28 to 31.
                If ((r("idr") >= clsDr.eKindOfJunpo.현금입금) And (r("idr") <= clsDr.eKindOfJunpo.대체입금)) Or ((r("idr") >= clsDr.eKindOfJunpo.협력이동) And (r("idr") <= clsDr.eKindOfJunpo.본사이동)) Or ((r("idr") >= 28) And (r("idr") <= 31)) Then
                    If r("idr") = clsDr.eKindOfJunpo.현금입금 Then
                        ' A cash-deposit line leaves out the AC name, so only CODENAME and the
                        ' amount follow the line break.
                        vCompany = vbLf
                    Else
                        vCompany = vbLf & r("AC") & " "
                    End If

                    JunpoAc = JunpoAc + (vCompany & r("CODENAME") & " " & CDec(r("SodeL") + r("SodeR")).ToString("#,###") & "원")
                End If

                ' Std is rebuilt from vSum each time rather than appended to. icntr starts at
                ' 1 on the first line, so on the second line the text reads "(1건)" and counts
                ' the lines after the first.
                rNew("Std") = vSum & "(" & icntr.ToString & "건)"
                With rNew
                    ' Trim removes the vbLf at the front of JunpoAc, so the first partner
                    ' entry sits directly after the hyphen.
                    .Item("Std") += "-" & JunpoAc.Trim
                End With

                icntr += 1

                ' For cash or credit sale lines, when the slip total text reads "0원", the line
                ' amounts are added to vSumm and the total text is replaced.
                If ((rNew("totalSum") = "0원") And (r("idr") = clsDr.eKindOfJunpo.외상매출)) Or ((rNew("totalSum") = "0원") And (r("idr") = clsDr.eKindOfJunpo.현금매출)) Then
                    vSumm += r("SodeL") + r("SodeR")
                    rNew("totalSum") = vSumm.ToString("#,##0") & "원"
                End If
            End If
        Next

        ' mybFst is still True only when mIL has no rows; in that case no empty summary row is
        ' added.
        If Not mybFst Then
            mDT.Rows.Add(rNew)
        End If
    End Sub

    Private Sub makeDT_str()
        mDT = New DataTable
        Dim col As New DataColumn

        ' NO and DrType are Int32, so the eKindOfJunpoShort value given to DrType is stored as
        ' its number.
        col.DataType = Type.GetType("System.Int32")
        col.ColumnName = "NO"
        mDT.Columns.Add(col)

        col = New DataColumn
        col.DataType = Type.GetType("System.Int32")
        col.ColumnName = "DrType"
        mDT.Columns.Add(col)

        col = New DataColumn
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "CompanyName"
        mDT.Columns.Add(col)

        col = New DataColumn
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "Std"
        mDT.Columns.Add(col)

        col = New DataColumn
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "Sort"
        mDT.Columns.Add(col)

        col = New DataColumn
        col.DataType = Type.GetType("System.String")
        col.ColumnName = "totalSum"
        mDT.Columns.Add(col)
    End Sub

End Class

Public Class clsDr
    Enum eGaeJong As Byte
        현금 = 10
        보통예금 = 12
        외상매출금 = 16
        받을카드 = 33
    End Enum

    ''' <summary>
    ''' Members without a value take the previous value plus one, so 지점수금 is 28 and 지점지급 is 31.
    ''' The SQL and makeDt compare idr with these numbers directly.
    ''' </summary>
    Enum eKindOfJunpo As Byte
        현금매출 = 1
        현금매입
        외상매출
        외상매입

        현금입금
        현금출금
        현금경비
        대체경비

        경상손익
        재고손익
        대체입금 '지점
        대체전표

        발주전표
        견적전표
        본사제조
        협력제조 '하청, 외주.

        본지이동  '본사->지점 이동
        지본이동  '지점->본사 이동
        지점판매  '지점판매 현금,처방, 외상, 지점재고소모
        수주전표 = 21

        지점외출 '지점외주 지출
        지점외입 '지점외주 입고
        AS입고    '지점판매-AS입고
        AS출고    '지점판매-AS출고

        지점이동  '지점간이동
        지점재고
        지점수금

        대체차변 '본사
        대체대변 '본사
        지점지급 '지점
        협력이동 = 98
        본사이동 = 99
        합계정보 = 199 '전표
        전표종류 = 200

    End Enum

    ''' <summary>
    ''' Numbered to match eKindOfJunpo from 1 to 30 and at 98 and 99, so makeDt's CType turns a
    ''' kind number into the short label at that same number.
    ''' </summary>
    Enum eKindOfJunpoShort As Byte
        현출 = 1
        현입
        외출
        외입

        입금
        출금
        현비
        대비

        경익
        재익
        대입
        대체

        발주
        견적
        본조
        협조 '하청, 외주.

        본支 '본사->지점 이동
        支본 '지점->본사 이동
        支판 '지점판매 현금,처방, 외상, 지점재고소모
        수주 = 21

        支외
        支구
        AS입 '지점판매-AS입고
        AS출 '지점판매-AS출고

        支이 '지점간이동
        支재
        支수

        차변 '본사
        대변 '본사

        협이 = 98
        본이 = 99
    End Enum

    ''' <summary>
    ''' Implicit numbering starts at 0, so 소비가 here is 5, while in eHowDanga it is 0; values of
    ''' the two enums cannot be used in place of each other.
    ''' </summary>
    Enum eGuraeDangaLevel As Byte
        입고가
        출고A
        출고B
        출고C
        출고D
        소비가
        출고E
        출고F
        출고G
        출고H
        출고I
    End Enum

    '거래처별 단가 설정방법
    '정상단가, 매입매출단가, 거래처별단가등급, 거래처별단가 등급과 특별가 적용.
    Enum eHowDanga As Byte
        소비가
        입고가
        출고A
        출고B
        출고C
        출고D
        출고E
        출고F
        출고G
        출고H
        출고I
        거래처별단가등급
        거래처별단가등급과특별가적용

        최종매입매출가 = 16
    End Enum

    Enum eHowSearchGurae As Byte
        FindCode
        FindCode2
        FindCompanyName
        FindTel
    End Enum
    Enum eHowSearchItem As Byte
        FindCode
        FindCode2
        FindName
        FindPartCode
    End Enum
End Class
