Imports System
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Web.HttpUtility
Imports FarPoint.Win
Imports System.Windows.Forms.TextBox
Imports System.Windows.Forms.Cursors
Imports FarPoint.Win.Spread.CellType.TextCellType
Imports System.ServiceProcess
Imports System.Globalization

''' <summary>
''' DataGridView subclass with two selection colour schemes and a row-number painter; it keeps
''' no state of its own beyond the DefaultCellStyle it changes.
''' </summary>
Public Class clsDataGridViewList
    Inherits System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Applies the strong scheme by changing this grid's DefaultCellStyle, whatever the sender
    ''' is.
    ''' </summary>
    Private Sub ShowActiveSelection(ByVal sender As Object, ByVal e As System.EventArgs)
        DefaultCellStyle.SelectionBackColor = Color.RoyalBlue
        DefaultCellStyle.SelectionForeColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Applies the muted scheme for the same cell style, so selected rows stay visible but less
    ''' prominent.
    ''' </summary>
    Private Sub ShowInactiveSelection(ByVal sender As Object, ByVal e As System.EventArgs)
        DefaultCellStyle.SelectionBackColor = Color.AliceBlue
        DefaultCellStyle.SelectionForeColor = Color.Black
    End Sub

    Private Sub DrawRowNumber(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
        Dim offset, rowNumber As Integer
        ' Members of sender are reached by late binding, so sender must be a DataGridView at
        ' run time.
        Using brush As New SolidBrush(CType(sender.RowHeadersDefaultCellStyle.ForeColor, Color))
            rowNumber = e.RowIndex + 1
            ' The difference in digit count shifts short numbers right. For example, with 150
            ' rows, row 7 gives 3 - 1 = 2, so it is drawn 12 pixels further in.
            offset = sender.Rows.Count.ToString().Length - rowNumber.ToString(CultureInfo.CurrentUICulture).Length
            e.Graphics.DrawString(rowNumber.ToString(CultureInfo.CurrentUICulture), CType(sender.DefaultCellStyle.Font, Font), brush, e.RowBounds.Location.X + 6 + offset * 6, e.RowBounds.Location.Y + 4)
        End Using
    End Sub

End Class
