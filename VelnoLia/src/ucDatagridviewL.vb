Imports System.Drawing
Imports System.Windows.Forms
''' <summary>
''' A DataGridView that writes a 1-based number in each row header and swaps selection colours with
''' focus. Enter applies the OnEnter pair to DefaultCellStyle, and Leave applies the OnLeave pair.
''' </summary>
Public Class ucDatagridviewL
    Inherits DataGridView

    Private mSelectedEnter As Boolean = False
    ''' <summary>
    ''' The Enter and Leave defaults are the same (red background, black text), so focus changes
    ''' look identical until one of the four properties is set.
    ''' </summary>
    Private mSelectBackColorEnter As Color = Color.Red
    Private mSelectForeColorEnter As Color = Color.Black

    Private mSelectBackColorLeave As Color = Color.Red
    Private mSelectForeColorLeave As Color = Color.Black

    Private ReadOnly mIntValue1 As Integer
    Private ReadOnly mIntValue2 As Integer

    Public Property SelBackColorOnEnter() As Color
        Get
            Return mSelectBackColorEnter
        End Get
        Set(ByVal value As Color)
            mSelectBackColorEnter = value
        End Set
    End Property

    Public Property SelForeColorOnEnter() As Color
        Get
            Return mSelectForeColorEnter
        End Get
        Set(ByVal value As Color)
            mSelectForeColorEnter = value
        End Set
    End Property

    Public Property SelBackColorOnLeave() As Color
        Get
            Return mSelectBackColorLeave
        End Get
        Set(ByVal value As Color)
            mSelectBackColorLeave = value
        End Set
    End Property

    Public Property SelForeColorOnLeave() As Color
        Get
            Return mSelectForeColorLeave
        End Get
        Set(ByVal value As Color)
            mSelectForeColorLeave = value
        End Set
    End Property

    Private Sub ucDatagridviewL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' The colours are read only at the focus change, so a property set while the grid has
        ' focus takes effect at the next Enter or Leave.
        Me.DefaultCellStyle.SelectionBackColor = mSelectBackColorEnter
        Me.DefaultCellStyle.SelectionForeColor = mSelectForeColorEnter
    End Sub

    Private Sub ucDatagridviewL_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Me.DefaultCellStyle.SelectionBackColor = mSelectBackColorLeave
        Me.DefaultCellStyle.SelectionForeColor = mSelectForeColorLeave
    End Sub

    Private Sub gridmain_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles MyBase.RowPostPaint
        ' sender is used late-bound as the grid itself. The brush takes the row header's text
        ' colour and is disposed in Finally even if drawing throws.
        Dim b2 As New SolidBrush(sender.RowHeadersDefaultCellStyle.ForeColor)

        Try
            Dim rwIdx As Integer = CInt(e.RowIndex + 1)

            ' strLen is how many fewer digits this row number has than the row count. Each missing
            ' digit shifts the number 6 pixels right, so the numbers roughly right-align. With 120
            ' rows, row 7 has strLen 3-1=2 and is drawn 6+12=18 pixels from the row's left edge.
            Dim strLen As Integer = CStr(sender.Rows.Count.ToString).Length - (rwIdx.ToString(System.Globalization.CultureInfo.CurrentUICulture)).Length

            e.Graphics.DrawString(rwIdx.ToString(System.Globalization.CultureInfo.CurrentUICulture), sender.DefaultCellStyle.Font, b2, e.RowBounds.Location.X + 6 + (strLen * 6), e.RowBounds.Location.Y + 4)
        Finally
            If Not (b2 Is Nothing) Then
                b2.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' These are compact sizes: 20-pixel column header and rows, and a 25-pixel row header. The +4
    ''' offset used for the number places it inside a 20-pixel row.
    ''' </summary>
    Public Sub New()
        Me.ColumnHeadersHeight = 20
        Me.RowHeadersWidth = 25
        Me.RowTemplate.Height = 20
    End Sub

End Class
