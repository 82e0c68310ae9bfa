''' <summary>
''' Loads and saves print units for the price levels as one comma-separated setting, with each text
''' box holding one field by its position. Load splits the stored setting into the boxes and sets
''' the radio buttons from the saved rounding option. Save joins the boxes back together, stores the
''' result locally, then either shares it with all PCs or removes the shared copy. Every close also
''' stores the rounding choice.
''' </summary>
Public Class AutoInpr
    Dim tbs As TextBox()
    Dim prnUnitsKey As String = p_prn_units

    ''' <summary>
    ''' Closing with a Cancel result asks the user to confirm, and answering No keeps the form open.
    ''' The cancel button sets No instead, so it closes without asking.
    ''' </summary>
    Private Sub AutoInpr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (Me.DialogResult = Windows.Forms.DialogResult.Cancel) Then
            If MsgBox(g.CF_DELETE_NO, MsgBoxStyle.YesNo, "경고") = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If

        If rd올림.Checked Then
            util.cfg(p_rndOpt, rndOpt.올림)
        ElseIf rd절사.Checked Then
            util.cfg(p_rndOpt, rndOpt.버림)
        Else
            util.cfg(p_rndOpt, rndOpt.반올림)
        End If
    End Sub

    Private Sub AutoInpr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Array position is the field index in the stored setting, so this order must stay the
        ' same in Load and Save.
        tbs = New TextBox(25) {tb입고가, tb출고A가, tb출고B가, tb소비가, tb출고C가, tb출고D가, tb출고E가, tb출고F가, tb출고G가, tb출고H가, tb출고I가, tb출고J가, tb출고K가, tb출고L가, tb출고M가, tb출고N가, tb출고O가, tb출고P가, tb출고Q가, tb출고R가, tb출고S가, tb출고T가, tb출고U가, tb출고V가, tb출고W가, tb절사자릿수}

        If config.ini.dv.Find(prnUnitsKey) > -1 Then
            ck모든PC.Checked = True
        End If

        units = util.cfgRead(prnUnitsKey, "", "")
        Dim sr() As String = util.drSPLIT(units, ",", 26, 1000)

        For idx As Integer = 0 To tbs.Length - 1
            tbs(idx).Text = util.drVAL(sr(idx), True)
        Next

        Dim rndType As String = util.cfgRead(p_rndOpt, "", "")
        If rndType = rndOpt.올림 Then
            rd올림.Checked = True
        ElseIf rndType = rndOpt.버림 Then
            rd절사.Checked = True
        Else
            rd반올림.Checked = True
        End If
    End Sub

    Dim units As String = ""

    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim stmp As String = ""
        For idx As Integer = 0 To tbs.Length - 1
            ' With 26 boxes the result ends in a trailing comma, for example "1,10,...,10,".
            stmp += tbs(idx).Text.Trim + ","
        Next
        util.cfg(prnUnitsKey, stmp)

        If ck모든PC.Checked Then
            Initial.svWrite(prnUnitsKey, stmp, False, "")
        Else
            Initial.svRemove(prnUnitsKey, False)
        End If

        ' Reloads the shared settings so the new units take effect.
        config.ini.F공통처리초기화읽기("", True)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub
End Class
