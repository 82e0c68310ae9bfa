''' <summary>
''' Finds a LOT of an item in this year's LOT stock table ITNyy (TLOT, TITEMCODE, QJEGO; the setup makes one a
''' year from the ITN05 layout): pitemcode limits the list
''' to one item; opened from a slip (New(TIOSHEET)) the active row's 품명규격 text is the LOT searched and the
''' chosen LOT is written into that row's LOT cell, with did연속작업 telling the slip to go on.
''' fp정의 sets the list columns, F읽기 fills it, is완전일치검색 takes a LOT that matches exactly without the window.
''' </summary>
Public Class LOT_seek
    Inherits System.Windows.Forms.Form

    Public pitemcode As Integer
    Public did연속작업 As Boolean
    Private p전표 As TIOSHEET
    Private dt As DataTable

    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents dg목록 As System.Windows.Forms.DataGridView
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal p전표 As TIOSHEET)
        InitializeComponent()
        Me.p전표 = p전표
    End Sub

    Private Sub InitializeComponent()
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.dg목록 = New System.Windows.Forms.DataGridView
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        CType(Me.dg목록, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.tb검색.Location = New System.Drawing.Point(12, 12)
        Me.tb검색.Size = New System.Drawing.Size(240, 21)
        Me.tb검색.Name = "tb검색"
        Me.bt검색.Location = New System.Drawing.Point(258, 10)
        Me.bt검색.Size = New System.Drawing.Size(60, 24)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Text = "검색"
        Me.dg목록.Location = New System.Drawing.Point(12, 40)
        Me.dg목록.Size = New System.Drawing.Size(400, 280)
        Me.dg목록.Name = "dg목록"
        Me.dg목록.ReadOnly = True
        Me.dg목록.AllowUserToAddRows = False
        Me.dg목록.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg목록.MultiSelect = False
        Me.bt확인.Location = New System.Drawing.Point(246, 328)
        Me.bt확인.Size = New System.Drawing.Size(80, 26)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Text = "확인(&O)"
        Me.bt취소.Location = New System.Drawing.Point(332, 328)
        Me.bt취소.Size = New System.Drawing.Size(80, 26)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Text = "취소(&X)"
        Me.ClientSize = New System.Drawing.Size(424, 364)
        Me.Controls.Add(Me.tb검색)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.dg목록)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.bt취소)
        Me.AcceptButton = Me.bt확인
        Me.CancelButton = Me.bt취소
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "LOT_seek"
        Me.Text = "LOT 검색"
        CType(Me.dg목록, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private Sub LOT_seek_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        If dt Is Nothing Then
            fp정의()
            F읽기()
        End If
    End Sub

    ''' <summary>Sets up the list and, from a slip, takes the active row's 품명규격 as the search text.</summary>
    Public Sub fp정의()
        dg목록.AutoGenerateColumns = True
        If p전표 IsNot Nothing AndAlso p전표.fpS.RowCount > 0 Then
            tb검색.Text = p전표.fpS.Cells(p전표.fpS.ActiveRowIndex, p전표.f.pos("품명규격", True, True)).Text.Trim
        End If
    End Sub

    ''' <summary>Reads the LOTs with their stock: of pitemcode when set, and starting with the search text.</summary>
    Public Sub F읽기()
        Dim q As String = "SELECT TLOT AS LOT, TITEMCODE AS 품목코드, SUM(QJEGO) AS 재고 FROM ITN" & util.cYY(config.x가상시계.Year) & " WHERE TLOT LIKE ?"
        If pitemcode > 0 Then q &= " AND TITEMCODE = ?"
        q &= " GROUP BY TLOT, TITEMCODE ORDER BY TLOT"
        Dim da As New OleDb.OleDbDataAdapter(q, config.ConnStr)
        da.SelectCommand.Parameters.AddWithValue("@TLOT", tb검색.Text.Trim & "%")
        If pitemcode > 0 Then da.SelectCommand.Parameters.AddWithValue("@TITEMCODE", pitemcode)
        dt = New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            F에러리포트(ex.Message)
        End Try
        dg목록.DataSource = dt
    End Sub

    ''' <summary>
    ''' True when exactly one LOT read equals p품명규격; that LOT is then taken as chosen.
    ''' </summary>
    Public Function is완전일치검색(ByVal p품명규격 As String) As Boolean
        If dt Is Nothing Then Return False
        Dim found As DataRow() = dt.Select("LOT = '" & p품명규격.Replace("'", "''") & "'")
        If found.Length <> 1 Then Return False
        F선택(found(0))
        Return True
    End Function

    Private Sub F선택(ByVal r As DataRow)
        If p전표 IsNot Nothing Then
            With p전표.fpS
                .Cells(.ActiveRowIndex, p전표.f.pos("LOT", True, True)).Text = util.NullToStr(r("LOT"))
            End With
        End If
        did연속작업 = True
    End Sub

    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        F읽기()
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click, dg목록.DoubleClick
        If dg목록.CurrentRow Is Nothing OrElse Not TypeOf dg목록.CurrentRow.DataBoundItem Is DataRowView Then Exit Sub
        F선택(CType(dg목록.CurrentRow.DataBoundItem, DataRowView).Row)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        did연속작업 = False
        Me.Close()
    End Sub
End Class
