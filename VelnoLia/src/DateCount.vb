''' <summary>
''' Builds a fixed list of holiday periods when the form loads and writes one line per period into
''' the multiline text box, followed by the total number of days. Each entry is an Object array
''' holding a group number, a start date, an end date and a name, and the loop reads these by
''' position. The designer part creates the text box only when he is not "4". The load handler
''' returns early under that same condition, so it never uses a text box that was not created.
''' </summary>
Public Class DateCount

    ''' <summary>
    ''' The build mark both parts test; nothing in the program sets it, so the list is always built.
    ''' </summary>
    Private he As String = ""

    Private Sub DateCount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If he = "4" Then Exit Sub

        Dim arrHoliday As ArrayList = New ArrayList
        Dim arrHolidayDates As ArrayList = New ArrayList
        Dim dDate1 As Date
        Dim dDate2 As Date
        Dim nDays As Integer
        Dim Sum As Integer
        Dim tsDays As System.TimeSpan
        Dim strMsg As String

        ' Keep the element order 0 to 3, because the loop indexes into each array. Group numbers
        ' repeat (4, 8 and 9), so they are labels rather than keys. List order is display order.
        arrHoliday.Add(New Object() {1, Util.CTOD("20060101"), Util.CTOD("20060101"), "元旦"})
        arrHoliday.Add(New Object() {2, Util.CTOD("20060126"), Util.CTOD("20060128"), "蛇年春节"})
        arrHoliday.Add(New Object() {3, Util.CTOD("20060404"), Util.CTOD("20060406"), "清明"})
        arrHoliday.Add(New Object() {4, Util.CTOD("20060501"), Util.CTOD("20060503"), "劳动节"})
        arrHoliday.Add(New Object() {4, Util.CTOD("20060623"), Util.CTOD("20060625"), "端午节"})
        arrHoliday.Add(New Object() {5, Util.CTOD("20061001"), Util.CTOD("20061008"), "国庆节"})
        arrHoliday.Add(New Object() {6, Util.CTOD("20070101"), Util.CTOD("20070101"), "新年"})
        arrHoliday.Add(New Object() {7, Util.CTOD("20070217"), Util.CTOD("20070219"), "春节"})
        arrHoliday.Add(New Object() {8, Util.CTOD("20070405"), Util.CTOD("20070407"), "清明"})
        arrHoliday.Add(New Object() {8, Util.CTOD("20070501"), Util.CTOD("20070503"), "劳动节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20070616"), Util.CTOD("20070618"), "端午节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20070924"), Util.CTOD("20070926"), "中秋节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20071001"), Util.CTOD("20071007"), "国庆节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20080101"), Util.CTOD("20080101"), "新年"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20080206"), Util.CTOD("20080208"), "春节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20080404"), Util.CTOD("20080406"), "清明"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20080501"), Util.CTOD("20080503"), "劳动节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20080606"), Util.CTOD("20080608"), "端午节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20080913"), Util.CTOD("20080915"), "中秋节"})
        arrHoliday.Add(New Object() {9, Util.CTOD("20081001"), Util.CTOD("20081007"), "国庆节"})

        For i As Integer = 0 To arrHoliday.Count - 1
            dDate1 = arrHoliday(i)(1)
            dDate2 = arrHoliday(i)(2)
            tsDays = dDate2 - dDate1
            ' The dates are subtracted and 1 is added, so both ends count. For example, 20060126
            ' to 20060128 gives 2 + 1 = 3 days, and a single-day entry gives 0 + 1 = 1.
            nDays = tsDays.Days + 1
            Sum += nDays
            strMsg = arrHoliday(i)(0) & "    " & _
                      Util.DTOC4(dDate1, False) & " 至 " & _
                      Util.DTOC4(dDate2, False) & " 共 " & _
                      nDays & " 天    " & arrHoliday(i)(3) & vbCrLf
            TextBox1.Text += strMsg
        Next

        ' The total is appended without a label. It sits on its own last line because every entry
        ' line ends with vbCrLf.
        TextBox1.Text += CStr(Sum)
    End Sub

End Class
