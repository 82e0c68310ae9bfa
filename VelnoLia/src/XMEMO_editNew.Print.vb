Partial Public Class XMEMO_editNew

    ''' <summary>
    ''' What FillPrintSheet writes into fpS: the column lookup of the print layout, the schedule,
    ''' detail and image rows, the parallel id/colour arrays, the fonts, and the attachment shown
    ''' on every schedule entry.
    ''' </summary>
    Private printColumns As fp유틸
    Private scheduleTable As New DataTable
    Private detailTable As New DataTable
    Private imageTable As New DataTable
    Private colorKeys() As Object = New Object() {}
    Private colorValues() As Color = New Color() {}
    Private headerFont As Font = Me.Font
    Private smallFont As Font = Me.Font
    Private attachedFile As String
    Private attachIcon As System.Drawing.Image

    ''' <summary>
    ''' Moves aiRow to the next print row, appending one when it runs past the end (as RowAdd).
    ''' </summary>
    Private Sub AddPrintRow(ByRef aiRow As Integer)
        RowAdd(aiRow)
    End Sub

    ''' <summary>
    ''' Shows the refilled sheet in a print preview.
    ''' </summary>
    Private Sub ShowPrintPreview(ByVal sender As Object, ByVal e As System.EventArgs)
        fpS.PrintInfo.Preview = True
        fp.PrintSheet(fpS)
    End Sub

    ''' <summary>
    ''' Load and edit state: load finished, body/comment changed, comment pane hidden, window active,
    ''' the body's row, and whether the next error message is suppressed (audc).
    ''' </summary>
    Private m로딩완료, m본문수정됨, m덧글수정됨, m덧글창숨김, m활성화됨 As Boolean
    Private m본문행 As Integer
    Private audc As Boolean
    ''' <summary>
    ''' File name of the attachment being uploaded.
    ''' </summary>
    Private s첨부파일명 As String
    ''' <summary>
    ''' Column lookups of the body sheet and the viewport ShowRow scrolls.
    ''' </summary>
    Private auer, mCol As fp유틸
    Private audg As Integer
    ''' <summary>
    ''' The ten download slots of the attachment menu and the autokey each one holds.
    ''' </summary>
    Private ReadOnly Property auep As ToolStripMenuItem()
        Get
            Return New ToolStripMenuItem() {Down00, Down01, Down02, Down03, Down04, Down05, Down06, Down07, Down08, Down09}
        End Get
    End Property
    Private aueq(9) As Object

End Class
