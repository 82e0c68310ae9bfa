Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Guid
Imports System.Data.OleDb

Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the next code from a prefix setting and a numeric part of fixed width. It reads the
    ''' highest existing code for column c필드, adds one, and zero-pads the result back to that width.
    ''' The optional argument picks the column, which also decides which text box the result is
    ''' compared against further down. When the check below is true, the function exits at once and
    ''' returns Nothing.
    ''' </summary>
    Function F바코드변환(Optional c필드 As String = "CODE2") As String
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10904) = True Then Exit Function
        ' The trimmed prefix that is placed in front of every proposed code.
        Dim c코드 As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999626), "", "").Trim
        ' Only the trimmed length of this setting is kept. It is the number of leading characters
        ' skipped before the numeric part begins, so the numeric width is nMax자리수 minus this
        ' count.
        Dim n구분자갯수 As System.Int32 = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999650), "", "").Trim.Length
        Dim nMax자리수 As System.Int32 = util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999674), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999698), "")
        ' Any total length below 6 or above 13 falls back to 6. For example, 14 becomes 6, 0
        ' becomes 6 and 8 stays 8. The fallback keeps the numeric width positive whenever the
        ' skipped count is under 6.
        nMax자리수 = util.IntIF((nMax자리수 < 6 Or nMax자리수 > 13), 6, nMax자리수)

        ' The adapter's Fill opens this connection itself and closes it again afterwards, so no
        ' explicit Open call is needed.
        Dim xdbc코드 As New OleDb.OleDbConnection(config.ConnStr)
        ' The query text is built by concatenation. c필드 is inserted as a bare column name, so it
        ' must be a valid column of the queried table. The search is bounded below by the prefix
        ' plus STRZERO(1, width) and above by the prefix plus a repeated string of the same width.
        ' For example, a total length of 8 with a skipped count of 2 gives a width of 6.
        Dim xadp코드 As New OleDb.OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999704) & c필드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999730) & c필드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999778) & nMax자리수 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999786) & c필드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999800) & c코드 & util.STRZERO(1, nMax자리수 - n구분자갯수) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999824) & c코드 & util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999842), nMax자리수 - n구분자갯수) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999848), xdbc코드)
        Dim xdt코드 As New DataTable

        xadp코드.Fill(xdt코드)

        ' When no row comes back, a fixed string is returned and the increment step is never
        ' reached.
        If xdt코드.Rows.Count = 0 Then Return ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999854)

        ' The first cell of the first row is taken as the current highest code. SUBS starts at the
        ' 1-based position n구분자갯수 + 1 and takes width characters. For example, a skipped count of
        ' 2 and a width of 6 turn "AB000123" into "000123".
        Dim x시작 As String = util.SUBS(util.NullToStr(xdt코드.Rows(0).Item(0)), n구분자갯수 + 1, nMax자리수 - n구분자갯수)

        ' When the numeric part equals the repeated string at full width, the range counts as used
        ' up. A message is shown and an empty string is returned, so callers must treat an empty
        ' result as meaning no code is available.
        If x시작 = util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999870), nMax자리수 - n구분자갯수) Then util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999876), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999898), True, False, True) : Return ""
        ' A Double is used for the number. Widths here never exceed 13 digits, and 9999999999999
        ' is still below 2^53, so the value and the +1 stay exact.
        Dim i코드 As Double = util.drVAL(x시작, True)
        i코드 += 1
        Dim c관리코드 As String = tb관리코드.Text.Trim
        ' The management-code box is compared by default. For one specific field name, the remark
        ' box is compared instead.
        If c필드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999910) Then c관리코드 = tb비고.Text.Trim

        ' Using the trace above, "000123" becomes 124, and the proposal is the prefix plus
        ' "000124". If the chosen box already holds exactly that code, a warning is shown and the
        ' box's text is returned unchanged.
        If (c코드 & util.STRZERO(i코드, nMax자리수 - n구분자갯수)) = c관리코드 Then util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999922), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999950), True, False, True) : Return c관리코드
        ' This is the normal result: the prefix followed by the incremented number, zero-padded to
        ' the numeric width.
        Return c코드 & util.STRZERO(i코드, nMax자리수 - n구분자갯수)
    End Function

#Region " Windows shop Code "

    ''' <summary>
    ''' Runs when the form has closed and lowers the shared modal-window counter in config by exactly
    ''' one, undoing the count Load (ItemGet_Load) added.
    ''' </summary>
    Private Sub xus(sender As Object, e As System.EventArgs) Handles Me.FormClosed
        config.x모달창카운트 -= 1
    End Sub

#End Region

    ''' <summary>
    ''' Holds the fixed list of two-string pairs built by xut. It stays Nothing until xut has run
    ''' past its early-exit check.
    ''' </summary>
    Private xsx As System.Collections.ArrayList

#Region " Windows shop Code "

    ''' <summary>
    ''' Builds the pair list in a fixed order, so each pair's position in the list is stable. When
    ''' the check below is true, the method exits and leaves xsx as it was.
    ''' </summary>
    Private Sub xut()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(10908) = True Then Exit Sub
        ' A new list replaces any earlier one, so calling xut again does not add duplicate
        ' entries.
        xsx = New System.Collections.ArrayList

        ' The first entry is a pair of empty strings, so index 0 is a blank choice and the real
        ' pairs start at index 1.
        xsx.Add(New String() {"", ""})
        ' Each entry is a String array of exactly two elements. Any code that reads these pairs
        ' can rely on elements 0 and 1 always being present.
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999962), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999976)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1999984), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000000)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000010), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000024)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000032), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000048)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000060), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000076)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000088), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000104)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000118), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000134)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000144), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000158)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000166), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000182)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000192), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000206)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000214), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000230)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000240), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000254)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000264), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000280)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000290), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000306)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000316), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000332)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000344), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000360)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000372), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000388)})

        ' This block continues the list, taking indices 18 through 27 after the 17 pairs above.
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000402), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000416)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000424), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000440)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000450), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000466)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000478), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000492)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000500), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000516)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000526), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000542)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000552), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000568)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000582), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000598)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000610), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000626)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000636), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000650)})

        ' Indices 28 through 37 follow here.
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000658), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000674)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000686), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000702)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000714), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000730)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000740), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000756)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000768), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000784)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000796), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000812)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000822), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000838)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000850), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000864)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000872), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000888)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000898), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000914)})

        ' The last block takes indices 38 through 51.
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000924), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000940)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000952), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000968)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000980), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2000996)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001006), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001020)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001028), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001044)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001054), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001070)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001080), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001096)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001106), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001122)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001132), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001148)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001158), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001174)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001184), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001200)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001210), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001226)})
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001238), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001252)})
        ' After this line the list holds 52 entries, the blank entry included, so the highest
        ' valid index is 51.
        xsx.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001260), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2001274)})
    End Sub

#End Region

End Class
