Imports System.Management
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.web.mail
Imports System.Web.Mail.SmtpMail
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.DrawingSpace
Imports FarPoint.Win
Imports BarcodeLib
Imports Microsoft.Office.Interop
Imports System.Drawing.Text

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub F즐겨찾기그리드준비()
        MainMenuStrip.Font = util.F폰트객체생성(0, util.cfgRead(xFN값, xFN값중, ""))
        fp즐겨찾기.SetCursor(CursorType.Button, System.Windows.Forms.Cursors.Arrow)
        fp즐겨찾기.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fp즐겨찾기S.RowHeaderVisible = False
        fp즐겨찾기S.ColumnHeaderVisible = False
        fp즐겨찾기S.ColumnHeader.Columns.Default.Resizable = False
        fp즐겨찾기S.DefaultStyle.Locked = True
        fp즐겨찾기S.DefaultStyle.CellType = util_Farpoint.TxtCell
        fp즐겨찾기S.DefaultStyle.BackColor = Color.WhiteSmoke
        fp즐겨찾기S.Rows.Default.Resizable = False
        fp즐겨찾기S.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        fp즐겨찾기S.SelectionUnit = Model.SelectionUnit.Row
        fp즐겨찾기S.OperationMode = OperationMode.SingleSelect
        fp즐겨찾기S.Columns(0).Width = 500

        ' Starts the list empty, and the defaults set above apply to any rows added later.
        fp즐겨찾기S.RowCount = 0
        F스프레드폰트적용()
    End Sub
    Sub F스프레드폰트적용()
        ' Each point above 10 adds 2 to the row height: a 12-point font gives 22 + 4 = 26, a
        ' 9-point font gives 20, and 10.5 points gives 23.
        Dim h As Integer = CInt(22 + (MainMenuStrip.Font.SizeInPoints - 10) * 2)
        fp즐겨찾기S.DefaultStyle.Font = MainMenuStrip.Font
        fp즐겨찾기S.Rows.Default.Height = h
        ' The logo form in config.n메인로고폼 must already exist when this runs, because its sheet gets
        ' the same font and height.
        config.n메인로고폼.fp즐겨찾기S.DefaultStyle.Font = MainMenuStrip.Font
        config.n메인로고폼.fp즐겨찾기S.Rows.Default.Height = h
        tb검색.Font = MainMenuStrip.Font
    End Sub

End Class
