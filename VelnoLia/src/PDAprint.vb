Imports System.Data.OleDb

''' <summary>
''' Polls the printJun queue on a timer and prints each queued slip through another slip form, which
''' is created but never shown.
''' </summary>
Public Class PDAprint

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is switched off for the whole tick, so a slow print cannot start a second pass
        ' over the same queue row; it is switched back on at the end.
        Timer1.Enabled = False

        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Dim ds As DataTable
        Dim da As OleDbDataAdapter
        Dim sqlcmd As String = " Select * from printJun "
        Try
        cn.Open()
        da = New OleDbDataAdapter(sqlcmd, cn)
        ' The delete command set here lets da.Update below remove the printed row by its date and
        ' number.
        da.DeleteCommand = New OleDbCommand("DELETE FROM printJun WHERE MDate = ? AND MJunNo = ?", cn)
        da.DeleteCommand.Parameters.Add("MDate", OleDbType.VarWChar, 10, "MDate").SourceVersion = DataRowVersion.Original
        da.DeleteCommand.Parameters.Add("MJunNo", OleDbType.Integer, 0, "MJunNo").SourceVersion = DataRowVersion.Original
        ds = New DataTable
        da.Fill(ds)
        ' Only the first row is handled per tick. With three rows queued, the queue is emptied
        ' over three ticks, about fifteen seconds.
        If Not ds.Rows.Count = 0 Then
            Dim mdate As String
            Dim mJunNo As Integer
            mdate = ds.Rows(0).Item("mDate")
            mJunNo = ds.Rows(0).Item("mJunNo")

            Dim oWork As TIOSHEET
            oWork = New TIOSHEET
            oWork.is포스처리중 = True
            ' The flag is set before the Load handler is called by hand. The form is never
            ' displayed, so Load would not run on its own.
            oWork.TIOSHEET_Load(New Object, New EventArgs)
            oWork.mDate = mdate
            oWork.mJunNo = mJunNo
            oWork.UpDownNO.Value = mJunNo
            ' Fills oWork from the queued date and number using the already open connection. Both
            ' print branches below only copy oWork's values and controls, so they depend on this
            ' call.
            oWork.PDAprint(cn, -1, -1)

            ' Slips whose InWorkKind ASCAN finds among 14, 13 and 21 go to the ILEST layout; every
            ' other kind goes to TGPR.
            If util.ASCAN(New Integer() {14, 13, 21}, oWork.InWorkKind) > -1 Then
                Dim n As ILEST
                n = New ILEST
                n.mDate = oWork.mDate
                n.mJunNo = oWork.mJunNo
                n.InWorkKind = oWork.InWorkKind
                n.InWork = oWork.InWork
                n.mCust = oWork.mCust
                n.mCustName = oWork.mCustName
                n.mJiName = oWork.mJiName
                n.mSa = oWork.mSa

                n.RSUMEXEA = oWork.RSUMEXEA
                n.RSUMEX = oWork.RSUMEX
                n.RSUMVAT = oWork.RSUMVAT


                n.p기타1 = oWork.tb비고1.Text
                n.p기타2 = oWork.tb비고2.Text

                n.f전표 = oWork.f
                n.Fps전표 = oWork.fpS

                n.PDAprint()
            Else
                Dim GPR As TGPR
                GPR = New TGPR
                GPR.mDate = oWork.mDate
                GPR.mJunNo = oWork.mJunNo
                GPR.InWorkKind = oWork.InWorkKind

                GPR.InWork = oWork.InWork
                GPR.mCust = oWork.mCust
                GPR.mCustName = oWork.mCustName
                GPR.mJi = oWork.mJi
                GPR.mJiName = oWork.mJiName
                GPR.mSa = oWork.mSa
                GPR.mSaName = oWork.mSaName

                GPR.f = oWork.f
                GPR.FpS전표 = oWork.fpS

                GPR.lb사원 = oWork.lb사원.Text

                GPR.lb부가세값 = oWork.lb부가세값.Text
                GPR.lb잔액값 = oWork.lb잔액값.Text
                GPR.lb전잔액값 = oWork.lb전잔액값.Text
                GPR.lb입금액값 = oWork.lb입금액값.Text
                GPR.lb출고액값 = oWork.lb출고액값.Text
                GPR.RSUMEXEA = oWork.RSUMEXEA


                GPR.p대표비고1 = oWork.tb비고1.Text
                GPR.p대표비고2 = oWork.tb비고2.Text

                ' Six global print settings are saved, forced to fixed values for this one F인쇄
                ' call, then put back, so the user's own settings for printing from other screens
                ' are left unchanged.
                Dim cfgFORMDIRECT_ As Integer = config.cfgFORMDIRECT
                Dim cfgFPJAN_ As Integer = config.cfgFPJAN
                Dim cfgKSINIT_ As Integer = config.cfgKSINIT
                Dim cfgGPR_YONGSU_ As Integer = config.cfgGPR_YONGSU
                Dim cfgDANGA_PR_ As Integer = config.cfgDANGA_PR
                Dim cfgCONWIN_GPR_ As Integer = config.cfgCONWIN_GPR
                config.cfgFORMDIRECT = 0 '설정은 양식디반으로
                config.cfgCONWIN_GPR = 1 '윈도우기반 로딩
                config.cfgFPJAN = 0
                config.cfgDANGA_PR = 0
                config.cfgKSINIT = 0 '전표탭
                config.cfgGPR_YONGSU = 0
                Try
                GPR.F인쇄()
                Finally
                config.cfgFORMDIRECT = cfgFORMDIRECT_
                config.cfgCONWIN_GPR = cfgCONWIN_GPR_
                config.cfgFPJAN = cfgFPJAN_
                config.cfgDANGA_PR = cfgDANGA_PR_
                config.cfgKSINIT = cfgKSINIT_ '전표탭
                config.cfgGPR_YONGSU = cfgGPR_YONGSU_
                End Try
            End If
            oWork.Dispose()

            ' Marks the handled row as deleted; the Update call then sends that delete to the
            ' database, so the slip is not printed again.
            ds.DefaultView(0).Delete()
            da.Update(ds)

            ' Shows the date and slip number of the last print, in red.
            lb최근인쇄내역.Text = "최근전표인쇄내역은 " & mdate & "일자 " & mJunNo
            lb최근인쇄내역.ForeColor = Color.Red
        End If
        Catch ex As Exception
            lb상태.Text = "<ERROR> " & ex.Message
        Finally
        cn.Close()

        Timer1.Enabled = True
        End Try
    End Sub

    Private Sub PDAprint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A cfgFCOLOR of 0 keeps the system colour; any other value uses the configured
        ' background.
        If config.cfgFCOLOR = 0 Then
            BackColor = SystemColors.Control
        Else
            BackColor = config.cfg가변창바탕색
        End If
        Timer1.Enabled = False
        Dim cn As OleDb.OleDbConnection = Nothing
        Try
            cn = New OleDb.OleDbConnection(config.ConnStr)
            Dim spCmd As OleDbCommand
            cn.Open()
            ' Creates the queue table when it is missing. Its MDate and MJunNo columns are the
            ' ones the tick reads back as mDate and mJunNo.
            If Not DBUtil.BeTable(cn, "printJun") Then
                Dim sqlcmd As String = "CREATE TABLE PrintJun (MDate Text(10),MJunNo Integer,MSTATE Integer)"
                spCmd = cn.CreateCommand
                spCmd.CommandText = sqlcmd
                spCmd.ExecuteNonQuery()

            End If
            cn.Close()

        Catch ex As Exception
            If cn IsNot Nothing Then cn.Close()
            lb상태.Text = "<ERROR>"
            MsgBox(" 인쇄전표 처리중 Error " & ex.Message, MsgBoxStyle.Critical, "PDA 전표인쇄")
            ' Leaving here skips re-enabling the timer, so after a failed table check nothing is
            ' polled.
            Exit Sub
        End Try
        Timer1.Enabled = True

    End Sub
End Class
