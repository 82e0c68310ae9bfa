Option Explicit On

Imports VelnoLia.UT
Imports VelnoLia.util
Imports System.ServiceProcess
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Management
Imports System.Environment
Imports System.Text
Imports System.Security.Cryptography
Imports System.Net.NetworkInformation
Imports VelnoLia.DataPro

Partial Module MainUt

    ''' <summary>
    ''' Formats a quantity whose fraction is kept in thousandths: the whole part, a dot, then the
    ''' fraction times 1000. For example, 3.5 gives TRA(3) &amp; "." &amp; TRA(500). A pure fraction
    ''' gets four spaces instead of the whole part, and a whole value gets four spaces after the
    ''' dot, so the columns stay aligned.
    ''' </summary>
    Public Function JI_UP(ByVal MEA As Decimal) As String


        Dim JIUP As Decimal
        JIUP = MEA - Int(MEA)

        If MEA >= 1 And JIUP > 0 Then
            Return TRA(Int(MEA), "0", "", -1, -1) & "." & TRA(JIUP * 1000, "0", "", -1, -1)
        ElseIf MEA < 1 And JIUP > 0 Then
            Return SPACE(4) & "." & TRA(JIUP * 1000, "0", "", -1, -1)
        Else
            Return TRA(Int(MEA), "0", "", -1, -1) & "." & SPACE(4)
        End If

    End Function
    ''' <summary>
    ''' Adds or subtracts two quantities in which each whole unit is worth 500 and the fraction is
    ''' counted in thousandths, so the fraction carries into the whole part at 500. Any MBUHO other
    ''' than "+" subtracts.
    ''' </summary>
    Public Function nJI_UP(ByVal MEA1 As Decimal, ByVal MEA2 As Decimal, ByVal MBUHO As String) As Decimal


        Dim n As Decimal
        Dim So1 As Decimal = MEA1 - Int(MEA1)
        ' Example: 1.250 gives 500 + 250 = 750, and 0.300 gives 300. Their sum, 1050, converts
        ' back to 2 + 50/1000 = 2.05.
        Dim b1 As Decimal = Int(MEA1) * 500 + So1 * 1000
        Dim So2 As Decimal = MEA2 - Int(MEA2)
        Dim b2 As Decimal = Int(MEA2) * 500 + So2 * 1000

        If MBUHO = "+" Then
            n = b1 + b2
        Else
            n = b1 - b2
        End If

        ' Rounds away any part of a thousandth before the value is split back into whole units and
        ' remainder.
        n = ROUND(n, 0)

        ' Int floors, so a negative total still decomposes consistently. For example, -100 gives
        ' MM = -1 and DD = 400/1000, which returns -0.6.
        Dim MM As Decimal = Int(n / 500)
        Dim DD As Decimal = (n - MM * 500) / 1000
        Return MM + DD


    End Function
    ''' <summary>
    ''' Looks up the product group of the item through ItemUT.ItemRead, then reads that group's 할인율.
    ''' Fill opens and closes the connection itself. It returns 0 when no row exists, otherwise the
    ''' rate plus one, so a stored rate of 0 comes back as 1 and stays distinguishable from a
    ''' missing row.
    ''' </summary>
    Public Function BLIND대분류별할인률(ByVal itemcode As Integer) As Integer
        Dim oConn As New OleDbConnection(config.ConnStr)
        Dim Oda As OleDbDataAdapter
        Dim dt As DataTable


        Dim sSql As String = "select 할인율 from 품목화_외 where 제품=?"

        Oda = New OleDbDataAdapter(sSql, oConn)
        Oda.SelectCommand.Parameters.AddWithValue("@제품", CDec(ItemUT.ItemRead("제품", itemcode, False, False)))
        dt = New DataTable
        Oda.Fill(dt)
        If dt.Rows.Count > 0 Then
            Return CInt(NullToNum(dt.Rows(0)("할인율")) + 1)
        Else
            Return 0
        End If
    End Function

End Module
''' <summary>
''' Tracks whether this workstation is tied to one branch and builds the branch and staff choices
''' that screens use for selection. Branch slots are positions in config.OUTARR, and each slot holds
''' that branch's client code.
''' </summary>
Public Class C지점고정

    Public oDr As New Dr_Web
    ''' <summary>
    ''' Set only by the constructors, when the configured slot maps to a positive client code.
    ''' JIGARR만들기 and F지점준비 then force a single-branch selection.
    ''' </summary>
    Public is지점고정 As Boolean = False
    ''' <summary>
    ''' The client code that the configured slot maps to; 0 when no branch is fixed.
    ''' </summary>
    Dim aglb As Integer
    Dim aglc As String = ""
    ''' <summary>
    ''' Filled by F사원_거래처검색 with the clcode of every atccltt row found for the requested branches.
    ''' </summary>
    Public al사원코드 As ArrayList = New ArrayList
    Public al거래처코드 As ArrayList = New ArrayList
    Public sql사원쿼리 As String = ""


    Public Sub New()

        aglb = F지점고정거래처코드(config.x지점고정)
        If aglb > 0 Then
            is지점고정 = True
        End If
    End Sub
    Public Sub New(ByVal oDr As Dr_Web)

        Me.oDr = oDr
        aglb = F지점고정거래처코드(oDr.x지점고정)
        If aglb > 0 Then
            is지점고정 = True
        End If
    End Sub

    ''' <summary>
    ''' Slot 0 and out-of-range positions return 0, so 0 always means that no branch is fixed.
    ''' </summary>
    Public Function F지점고정거래처코드(ByVal n지정위치 As Integer) As Integer
        If n지정위치 > 0 AndAlso n지정위치 <= config.OUTARR.Length - 1 Then
            Return config.OUTARR(n지정위치)
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' In both branches, the atccltt query uses the slot position as clcode, while al거래처코드 receives
    ''' the real client code. With is실거래처코드, the input codes are real codes and ASCAN supplies the
    ''' slot. Rows from all queries accumulate in one DataTable, and non-positive entries are
    ''' skipped.
    ''' </summary>
    Public Sub F사원_거래처검색(ByVal ParamConn As OleDbConnection, ByVal a지정위치() As Integer, ByVal is실거래처코드 As Boolean)
        Dim al As New ArrayList
        al거래처코드 = New ArrayList

        Dim oda As OleDbDataAdapter
        Dim dt As New DataTable
        Dim j As Integer, i As Integer, n거래처 As Integer, k As Integer, c고정거래처 As Integer
        For j = 0 To a지정위치.Length - 1
            n거래처 = a지정위치(j)
            If n거래처 > 0 Then
                If is실거래처코드 Then
                    c고정거래처 = ASCAN(config.OUTARR, n거래처)
                    al거래처코드.Add(n거래처)
                Else
                    c고정거래처 = n거래처
                    al거래처코드.Add(F지점고정거래처코드(c고정거래처))
                End If
                If c고정거래처 > 0 Then
                    oda = New OleDbDataAdapter("select * from atccltt where clcode= " & CStr(c고정거래처), ParamConn)
                    oda.Fill(dt)
                End If
            End If
        Next

        al사원코드 = New ArrayList
        ' For rows with clcode 3 and 5, this builds " (특이사항 in(3, 5)".
        sql사원쿼리 = " (특이사항 in("
        For i = 0 To dt.Rows.Count - 1
            k = CInt(dt.Rows(i).Item("clcode"))
            al사원코드.Add(k)
            If i = dt.Rows.Count - 1 Then
                sql사원쿼리 = sql사원쿼리 & CStr(k) & ")"
            Else
                sql사원쿼리 = sql사원쿼리 & CStr(k) & ", "
            End If
        Next

    End Sub

    ''' <summary>
    ''' Item i of the combo corresponds to slot i when the total entry occupies index 0. OUTARR2
    ''' only limits which branch rows are fetched, while names are matched by the codes in OUTARR.
    ''' </summary>
    Public Sub F지점콤보만들기(ByVal cb지점 As ComboBox, Optional ByVal is전체지점포함 As Boolean = True)
        Dim Oda As OleDbDataAdapter
        Dim oConn As New OleDbConnection(config.ConnStr)
        Dim dt As DataTable
        Dim dv As DataView
        Dim i As Integer, c코드 As Integer

        Dim ssql As String = ""

        cb지점.Items.Clear()
        If is전체지점포함 Then
            cb지점.Items.Add(drSTR(0, 3) & "전체지점 합산")
        End If

        For i = 1 To config.OUTARR2.Length - 1
            ssql = ssql & CStr(config.OUTARR2(i)) & ","
        Next
        ' Without any OUTARR2 entries the combo is disabled, but the optional total entry added
        ' above remains.
        If ssql.Length = 0 Then
            cb지점.Enabled = False
            Exit Sub
        End If
        ssql = drLEFT(ssql, ssql.Length - 1)

        dt = New DataTable
        Oda = New OleDbDataAdapter("select * from 거래처화_지점 where 코드 in (" & ssql & ") order by 코드 ", oConn)
        Oda.Fill(dt)
        dv = New DataView(dt)
        dv.RowStateFilter = DataViewRowState.CurrentRows
        ' DataView.Find searches on the sort key, so the sort on 코드 must be set before the lookups
        ' below.
        dv.Sort = "코드"

        Dim jj As Integer
        ' Finds the highest slot holding a positive code. Every slot up to it gets an entry, and
        ' slots without a matching branch row are labelled 상호미지정.
        For i = config.OUTARR.Length - 1 To 1 Step -1
            If config.OUTARR(i) > 0 Then
                jj = i
                Exit For
            End If
        Next
        For i = 1 To jj
            c코드 = dv.Find(config.OUTARR(i))
            If c코드 > -1 Then
                cb지점.Items.Add(drSTR(i, 3) & "." & dv(c코드).Item("상호"))
            Else
                cb지점.Items.Add(drSTR(i, 3) & ".상호미지정")
            End If
        Next

        If cb지점.Items.Count > 0 Then cb지점.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Lists atccltt rows with a fixed shoppwd value, sorted by shopnm, below a fixed prompt line.
    ''' Each entry is the name padded to 50 characters followed by the code at width 5, so the code
    ''' sits at a fixed position.
    ''' </summary>
    Public Sub F사원콤보만들기(ByVal cb사원고정 As ComboBox)
        Dim Oda As OleDbDataAdapter
        Dim oConn As New OleDbConnection(config.ConnStr)
        Dim dt As DataTable
        Dim i As Integer
        Dim sum As String = ""

        cb사원고정.Items.Clear()
        cb사원고정.Items.Add("강제로 사원Apache에 업로드한 거래처를 선택해야 합니다.")

        dt = New DataTable
        Oda = New OleDbDataAdapter("select shopnm,clcode from atccltt where shoppwd=" & Chr(34) & "hific" & Chr(34), oConn)
        Oda.Fill(dt)
        dt.DefaultView.Sort = "shopnm"
        Dim drv As DataRowView
        For i = 0 To dt.DefaultView.Count - 1
            drv = dt.DefaultView(i)
            cb사원고정.Items.Add(ASPACE(CStr(drv.Item("shopnm")), 50) & drSTR(CDec(drv.Item("clcode")), 5))
        Next

    End Sub

    ''' <summary>
    ''' Defaults the choice to head office. The branch options are disabled when the branch feature
    ''' is off, when no branch codes are configured, or when x지점고정 is -1.
    ''' </summary>
    Public Sub F지점준비(ByVal lst지점 As ListView, ByVal rd본사 As RadioButton, ByVal rd지점 As RadioButton, ByVal rd본지점 As RadioButton _
                     , ByVal Tab지점 As TabControl, ByVal gb본지점선택 As GroupBox)
        Dim Oda As OleDbDataAdapter
        Dim oConn As New OleDbConnection(config.ConnStr)
        Dim dt As DataTable
        Dim i As Integer, n삽입위치 As Integer
        Dim ssql As String

        rd본사.Checked = True
        If config.svFJIJOM = False Or config.svFJIJOM = 2 Or config.OUTARR2.Length = 0 Or config.x지점고정 = -1 Then

            rd지점.Enabled = False
            rd본지점.Enabled = False
            Exit Sub
        End If


        lst지점.CheckBoxes = True '리스트뷰에 체크박스 나타나게 하기
        lst지점.MultiSelect = True
        lst지점.View = View.Details
        lst지점.GridLines = True
        lst지점.FullRowSelect = True

        lst지점.Columns.Add("지점명", 205, HorizontalAlignment.Left)
        lst지점.Columns.Add("코드", 50, HorizontalAlignment.Right)

        oConn.Open()
        ' Codes with no 거래처화_지점 row are skipped, so the list row index is tracked separately in
        ' n삽입위치 instead of using i. Every listed branch starts checked.
        For i = 1 To config.OUTARR2.Length - 1
            ssql = "select * from 거래처화_지점 where 코드=" & config.OUTARR2(i)
            Oda = New OleDbDataAdapter(ssql, oConn)
            dt = New DataTable
            Oda.Fill(dt)
            If dt.Rows.Count > 0 Then
                lst지점.Items.Add(CStr(dt.Rows(0)("상호")))
                lst지점.Items(n삽입위치).SubItems.Add(CStr(config.OUTARR2(i)))
                lst지점.Items(n삽입위치).Checked = True
                n삽입위치 += 1
            End If
        Next
        oConn.Close()

        ' With a fixed branch, the choice is made by JIGARR만들기, so the selection group and the
        ' second tab are hidden.
        If is지점고정 Then
            gb본지점선택.Visible = False
            Tab지점.TabPages(1).Visible = False
            Tab지점.TabPages(1).Enabled = False
            Tab지점.TabPages.Remove(Tab지점.TabPages(1))
        End If

    End Sub

    ''' <summary>
    ''' JIWORK is 1 for head office, 2 for branches only, and 3 for both. Only mode 2 fails with
    ''' nothing checked. Mode 3 with nothing checked passes because JIGARR만들기 falls back to head
    ''' office.
    ''' </summary>
    Public Function JIGARR지점오류OK(ByVal lst지점 As ListView, ByRef JIWORK As Integer, ByVal rd본사 As Boolean, ByVal rd지점 As Boolean) As Boolean
        JIWORK = IntIF(rd본사, 1, IntIF(rd지점, 2, 3))
        If JIWORK = 2 Then '지점만 선택
            Dim GARR() As Integer = {}
            Dim i As Integer
            For i = 0 To lst지점.Items.Count - 1
                If lst지점.Items(i).Checked Then
                    AADD(GARR, CInt(lst지점.Items(i).SubItems(1).Text))
                End If
            Next
            If GARR.Length = 0 Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the checked branch codes and sets JIWORK, where -1 means that an error message was
    ''' shown. A fixed branch overrides the UI with mode 2 and its single code. For example, mode 3
    ''' with nothing checked becomes mode 1 and returns an empty array.
    ''' </summary>
    Public Function JIGARR만들기(ByVal lst지점 As ListView, ByRef JIWORK As Integer, ByVal rd본사 As Boolean, ByVal rd지점 As Boolean _
                             , Optional ByVal is한군데지점only As Boolean = False) As Integer()

        JIWORK = IntIF(rd본사, 1, IntIF(rd지점, 2, 3))

        If is지점고정 Then
            JIWORK = 2
            Dim a고정코드(0) As Integer
            a고정코드(0) = aglb
            Return a고정코드

        End If

        If JIWORK = 1 Then
            Return {}
        End If

        Dim GARR() As Integer = {}
        Dim i As Integer
        For i = 0 To lst지점.Items.Count - 1
            If lst지점.Items(i).Checked Then
                AADD(GARR, CInt(lst지점.Items(i).SubItems(1).Text))
            End If
        Next

        If GARR.Length = 0 Then
            If JIWORK = 2 Then
                SIGN("오류", 2, "지점이 하나도 선탣안됨", True, False, True)
                JIWORK = -1
            ElseIf JIWORK = 3 Then
                JIWORK = 1
            End If
        End If

        If JIWORK = 1 Or JIWORK = -1 Then
        Else
            If is한군데지점only Then
                If GARR.Length <> 1 Then
                    SIGN("오류", 2, "지점이 두군데 선택됨", True, False, True)
                    JIWORK = -1
                End If
            End If
        End If

        Return GARR

    End Function

End Class

''' <summary>
''' Carries requests between a messenger and the screens. Which메신저 names the messenger owning the
''' pending request, and only that name can consume or clear it. A consumed request clears all
''' request state, so each request is answered once.
''' </summary>
Public Class CommMsgBank
    Public Which메신저 As String = ""
    Public autokeyQNA As Integer
    Public 레코드읽기요청 As Boolean
    Public 새로고침요청 As Boolean
    Public 계좌검색열_상호 As String = ""
    Public 계좌검색열_품명 As String = ""
    Public 계좌조회갱신요청 As Boolean
    Public 계좌시작일자요청 As String = ""
    Public 상호검색 As String = ""
    Public 상호검색_용지메신저용 As String = ""
    Public 상호검색_전자충전용 As String = ""

    Public Function is메신저연결중() As Boolean
        ' A positive autokeyQNA counts as an active messenger link.
        Return autokeyQNA > 0
    End Function
    Public Function is레코드읽기요청(ByVal my메신저 As String) As Boolean
        If my메신저 = Me.Which메신저 And Me.레코드읽기요청 Then
            set초기화(my메신저)
            Return True
        End If
        Return False
    End Function
    Public Function is새로고침요청(ByVal my메신저 As String) As Boolean
        If my메신저 = Me.Which메신저 And Me.새로고침요청 Then
            set초기화(my메신저)
            Return True
        End If
        Return False
    End Function

    Public Sub set초기화(ByVal my메신저 As String)
        If my메신저 = Me.Which메신저 Then
            Me.autokeyQNA = 0
            Me.Which메신저 = ""
            Me.레코드읽기요청 = False
            Me.새로고침요청 = False
        End If
    End Sub
    ''' <summary>
    ''' Replaces any pending request from another messenger without checking it.
    ''' </summary>
    Public Sub set새로고침요청(ByVal my메신저 As String)
        Me.autokeyQNA = 0
        Me.Which메신저 = my메신저
        Me.레코드읽기요청 = False
        Me.새로고침요청 = True
    End Sub

    Public Sub set계좌검색열초기화()
        계좌검색열_상호 = ""
        계좌검색열_품명 = ""
    End Sub

    ''' <summary>
    ''' A one-shot flag, independent of Which메신저, that is cleared when read.
    ''' </summary>
    Public Function is계좌조회갱신요청() As Boolean
        If Me.계좌조회갱신요청 Then
            Me.계좌조회갱신요청 = False
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' When the first two pieces of 계좌검색열_상호, split on the quote-comma-space-quote separator, are
    ''' equal, only the first is returned; otherwise the whole string comes back.
    ''' </summary>
    Public Function 계좌검색열_상호_중복제거() As String
        If Me.계좌검색열_상호 = "" Then Return ""
        Dim aa As String() = drSPLIT(계좌검색열_상호, "', '", 2, 1000)
        If aa(0) = aa(1) Then
            Return aa(0)
        Else
            Return Me.계좌검색열_상호
        End If
    End Function

End Class

''' <summary>
''' Packs a client's account terms into 100 fixed-width characters: widths 20, 10, 10, 20, 20, 10
''' and 10. Decoding reads them back from 1-based offsets 1, 21, 31, 41, 61, 81 and 91, so widths
''' and offsets must change together.
''' </summary>
Public Class CGURAE_TAX
    Public 지점명 As String = ""
    Public 계좌개설일 As String = ""
    Public 만기일 As String = ""
    Public 한도 As String = ""
    Public 결제계좌 As String = ""
    Public 결제일 As String = ""
    Public 이자율 As Decimal

    Public Function Encoding() As String
        Dim sret(6) As String

        sret(0) = ASPACE(지점명, 20)
        sret(1) = ASPACE(계좌개설일, 10)
        sret(2) = ASPACE(만기일, 10)
        sret(3) = ASPACE(한도, 20)
        sret(4) = ASPACE(결제계좌, 20)
        sret(5) = ASPACE(결제일, 10)
        ' The rate is written with three decimals, so 1.5 becomes "1.500", padded to 10.
        sret(6) = ASPACE(TRA(이자율, "0.000", "", -1, -1), 10)
        Return String.Concat(sret)
    End Function

    ''' <summary>
    ''' Overwrites every field from the packed text, trimming the padding and parsing the rate with
    ''' drVAL.
    ''' </summary>
    Public Function Decoding(ByVal GURAE_TAX As String) As String
        지점명 = SUBS(GURAE_TAX, 1, 20).Trim
        계좌개설일 = SUBS(GURAE_TAX, 21, 10).Trim
        만기일 = SUBS(GURAE_TAX, 31, 10).Trim
        한도 = SUBS(GURAE_TAX, 41, 20).Trim
        결제계좌 = SUBS(GURAE_TAX, 61, 20).Trim
        결제일 = SUBS(GURAE_TAX, 81, 10).Trim
        이자율 = CDec(drVAL(SUBS(GURAE_TAX, 91, 10), True))
    End Function

End Class
