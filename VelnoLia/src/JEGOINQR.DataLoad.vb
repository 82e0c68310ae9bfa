' Loads the item rows for the lookup grid into dt_pub. It first rebuilds the grid layout, then
' builds the SELECT field list from the configured fields and the WHERE clause from the menu
' toggles, the search text and optionally the customer's traded items. It fills dt_pub and, only
' when the grid shows the related columns, loads the helper tables. It ends by setting dt_pub's
' default view sort. The start time and server clock captured at entry are handed to F서버시계교정 only
' on a normal finish.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports System.Web.HttpUtility

Partial Public Class JEGOINQR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' n품목코드 is the code the button handlers read from the active row. abyu is set by the add
    ''' handler; DataLoad appends it to the wrapped WHERE clause and then resets it to 0, so it is
    ''' used once.
    ''' </summary>
    Dim n품목코드 As Int32
    Dim abyu As Int32
    Private f품목 As fp유틸
    Dim dt대대분류 As DataTable
    Dim abzu As DataTable
    Dim abzz As Long
    Dim acaa As Date
    Dim o본사현재고 As C본사재고
    Private dt본사재고 As DataTable
    Private acai As DataTable


    ''' <summary>
    ''' The method stops at once when dr설정여부("쿼리복사") is true. is검색버튼 True suppresses the default
    ''' star filter below.
    ''' </summary>
    Sub DataLoad(Optional ByVal is검색버튼 As Boolean = False, Optional ByVal is다시읽기 As Boolean = False, Optional ByVal p신규등록코드 As Integer = 0)
        If dr설정여부("쿼리복사") Then Exit Sub
        abzz = ToMiliSECOND(Now())
        acaa = x서버시계
        Me.Cursor = Cursors.WaitCursor


        ' This must run first because it recreates f품목 and its spFIELD, which the field loop
        ' reads.
        F품목조회화면정의()


        Dim sql, sqlStr As String
        Dim oda As OleDb.OleDbDataAdapter
        Dim pos As Int32
        Dim itemCode As Int32
        Dim idx As Int32
        Dim is오류 As Boolean
        Dim is거래품목로드 As Boolean = False

        Dim Fields As String = dr설정("LORMELIA.dbo.JEGOINQR.FIELD_NAME")
        ' The loop starts at 3 to skip the three fixed fields. Keys in the first Case add nothing.
        ' For the rest, a drAT position of 0 appends the whole name, 1 appends nothing, and for
        ' example 5 appends only the first 4 characters.
        For idx = 3 To f품목.spFIELD.GetUpperBound(0)
            Select Case f품목.spFIELD(idx, 3)
                Case dr설정("비고"), dr설정("FITEM.UNITQTY"), dr설정("FITEM.SPLDATE_I"), dr설정("JEGOLOG.TYPE"), dr설정("실사후구분"), dr설정("JEGOLOG.ITEM_ADMIN_CODE")
                Case Else
                    pos = drAT(dr설정("입출고표기필드"), f품목.spFIELD(idx, 3), False)
                    If pos = 0 Then
                        Fields = Fields & ", " & f품목.spFIELD(idx, 3)
                    ElseIf pos <> 1 Then
                        Fields = Fields & ", " & SUBS(f품목.spFIELD(idx, 3), 1, pos - 1)
                    End If
            End Select
        Next
        Dim OleDbConnection1 As New System.Data.OleDb.OleDbConnection(ConnStr)

        sql = _
        dr설정("쿼리") & Fields & dr설정("쿼리FROM")
        Dim w1_1 As String = ""

        ' Each unchecked toggle adds a condition. The first piece uses the plain form, and later
        ' pieces use the AND-/OR- joined variants.
        If Not ctm공란보기.Checked Then
            w1_1 = w1_1 & dr설정("쿼리WHERE조건절(AND-조건필드)")
        End If

        If Not ctm제외품목보기.Checked Then
            If w1_1 = "" Then
                w1_1 = dr설정("쿼리WHERE조건절(조건필드)")
            Else
                w1_1 = w1_1 & dr설정("쿼리WHERE조건절(OR-조건필드)")
            End If
        End If
        If Not ctm특수코드보기.Checked Then
            If w1_1 = "" Then
                w1_1 = dr설정("쿼리WHERE조건절(조건필드-특수코드)")
            Else
                w1_1 = w1_1 & dr설정("쿼리WHERE조건절(OR-조건필드-특수코드)")
            End If
        End If
        ' The star filter is stored in sql검색, so later loads keep it until the search text
        ' changes.
        If Not is검색버튼 And sql검색 = "" And cfgFITEM_STAR = 1 Then
            sql검색 = dr설정("FITEM.STAR = '★'")
        End If

        If sql검색 <> "" Then
            If w1_1 = "" Then
                w1_1 = dr설정("빈칸") & sql검색 & dr설정("빈칸ORDER")
            Else
                w1_1 = w1_1 & dr설정("빈칸(-OR")
                w1_1 = w1_1 & sql검색 & dr설정("빈칸(-ORDER")
            End If
        End If

        ' The clause is wrapped with abyu only when an item code is set and a WHERE clause exists.
        If n품목코드 > 0 AndAlso w1_1.Trim.Length > 0 Then
            w1_1 = dr설정("빈칸(-ORDER필드반전") & w1_1 & dr설정("빈칸ORDER필드반전") & abyu
            abyu = 0
        End If
        Dim xSort필드 As String = ""
        ' Customer items load when either the setting is 1 or the box is checked, and only for
        ' p거래처코드 > 0. A failure is reported and the load goes on without them.
        If (cfg숫자(dr설정("굵은글자[DB]"), dr설정("굵은글자필드"), "") = 1 Or ck거래품목굵게표시.Checked) And p거래처코드 > 0 Then
            sqlStr = dr설정("굵은글자쿼리") & p거래처코드 & dr설정("굵은글자쿼리END")

            Try
                oda = New OleDb.OleDbDataAdapter(sqlStr, OleDbConnection1)
                abzu = New DataTable
                oda.Fill(abzu)
            Catch exp거래처 As Exception
                F에러리포트("거래처 아이템 찾는 도중 오류발생 : " & exp거래처.Message, 901, False)
                is오류 = True
                Me.Cursor = Cursors.Arrow
            End Try
            If Not is오류 Then
                abzu.DefaultView.Sort = dr설정("SORT필드")
                is거래품목로드 = True

                xSort필드 = ""
                If cfg숫자(dr설정("정렬기준"), dr설정("전체"), "") = 1 Then
                    ' Each row's value plus a one-character separator is concatenated. drLEFT
                    ' drops the trailing separator before the list is wrapped.
                    For idx = 0 To abzu.DefaultView.Count - 1
                        xSort필드 = xSort필드 & (abzu.DefaultView.Item(idx)(dr설정("순서")) & dr설정("List"))
                    Next idx
                    If xSort필드 <> "" Then
                        xSort필드 = drLEFT(xSort필드, xSort필드.Length - 1)
                        xSort필드 = dr설정("IN") & xSort필드 & dr설정("끝소괄호")
                        If w1_1 = "" Then
                            w1_1 = xSort필드
                        Else
                            w1_1 = dr설정("끝소괄호over") & w1_1 & dr설정("끝소괄호over2") & xSort필드
                        End If
                    End If
                End If
            End If
        End If

        If w1_1 = "" Then
            sqlStr = sql
        Else
            sqlStr = sql & dr설정("where") & w1_1
        End If
        ' The table name is swapped only when cfgFWORK is 38 on the matching database.
        If cfgFWORK = 38 And XDB = dr설정("샘플") Then
            sqlStr = STRT(sqlStr, dr설정("SELSATOR..JEGOINQR"), dr설정("TEM_JEGOINQR"))
        End If
        oda = New OleDb.OleDbDataAdapter(sqlStr, OleDbConnection1)
        dt_pub = New DataTable
        Try
            ' The query is logged before the fill. A fill error shows the SQL and exits with the
            ' cursor reset, skipping the clock correction.
            F에러리포트(Format(Now, dr설정("n월")) & dr설정("한칸띄우기|") & sqlStr, dr설정("드_길어야_하는_이유"), False)

            oda.Fill(dt_pub)    '데이터 메모리에 Load
        Catch exp As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(exp.Message & dr설정("개행한칸") & sqlStr)
            Exit Sub
        End Try

        If f품목.pos(dr설정("XYZ"), False, True) > -1 Then
            oda = New OleDb.OleDbDataAdapter(dr설정("SELECT_STS"), OleDbConnection1)
            dt대대분류 = New DataTable
            ''데이터 메모리에 Load
            Try
                oda.Fill(dt대대분류)
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message & dr설정("개행한칸") & sqlStr, MsgBoxStyle.Critical, "ZUP에러")
                Exit Sub
            End Try
        End If

        ' This block has no Try, so a fill error here propagates to the caller.
        If f품목.pos("ADVICE_STS", False, True) > -1 Or f품목.pos("ADVICE_sts_flag", False, True) > -1 Then
            sqlStr = dr설정("SELECT_FROM_ADVICE")
            acai = New DataTable
            oda = New System.Data.OleDb.OleDbDataAdapter(sqlStr, OleDbConnection1)
            oda.Fill(acai)
            acai.DefaultView.Sort = dr설정("DATE_sts_ITEM_LOCATION")
            dt본사재고 = New DataTable
            o본사현재고 = New C본사재고(dt본사재고)
            o본사현재고.F본사현재고산출(OleDbConnection1)

        End If

        xSort필드 = ""
        ' Each row's new column is filled by looking up its item code with abzu.DefaultView.Find,
        ' which relies on the sort set earlier. An unmatched row gets "". Without loaded customer
        ' items the column is left unset.
        If cfg숫자(dr설정("YN본사재고재집계"), dr설정("1"), "") = 1 And p거래처코드 > 0 Then
            dt_pub.Columns.Add(New DataColumn(dr설정("본사재고"), Type.GetType(dr설정("String"))))
            For idx = 0 To dt_pub.Rows.Count - 1
                xSort필드 = ""
                itemCode = CType(dt_pub.Rows(idx)(dr설정("ITEM_ADMIN_CODE")), Integer)
                If is거래품목로드 AndAlso abzu.Rows.Count > 0 Then
                    pos = abzu.DefaultView.Find(itemCode)
                    If pos > -1 Then
                        xSort필드 = NullToStr(abzu.DefaultView.Item(pos)(dr설정("본사재고")))
                    End If
                    dt_pub.Rows(idx)(dr설정("본사재고")) = xSort필드
                End If
            Next idx
            dt_pub.DefaultView.RowStateFilter = DataViewRowState.CurrentRows
            dt_pub.DefaultView.Sort = dr설정("본사재고DESC")
        Else
            dt_pub.DefaultView.RowStateFilter = DataViewRowState.CurrentRows
            dt_pub.DefaultView.Sort = dr설정("LIST")
        End If
        Me.Cursor = Cursors.Arrow
        F서버시계교정(abzz, acaa)
    End Sub
End Class
