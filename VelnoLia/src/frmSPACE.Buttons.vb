Partial Public Class frmSPACE
  Inherits Form

  Private Sub cb프린터모델_SelectedIndexChanged(ByVal a As Object, ByVal b As EventArgs) Handles cb프린터모델.SelectedIndexChanged
    ' is로드완료 is False by default, so changing the printer model shows the message only after is로드완료 has
    ' been set to True.
    If Not is로드완료 Then Exit Sub
    MsgBox(Tx.m_vb_cFeXZg0INjuF)
  End Sub

  Private Sub ck공통폰트사용_CheckedChanged(ByVal a As Object, ByVal b As EventArgs) Handles ck공통폰트사용.CheckedChanged
    ' The font box is enabled only while the shared-font box is unchecked, so checking it turns
    ' the font choice off.
    cb폰트.Enabled = ck공통폰트사용.Checked = False
  End Sub

  Private Sub bt상세설명_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt상세설명.Click
    ' Opens the help window on the page that UtilWebService.url_Help returns for 30.
    Dim 설명 As New QNAhelp
    설명.url = UtilWebService.url_Help(30)
    설명.Show()
  End Sub

  Private Sub bt4등분거래명세표_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt4등분거래명세표.Click
    ' The layout work runs only when Tx.Usefflock returns True.
    If Tx.Usefflock(Tx.m_vb_An9ggHgVnOTS) Then
      Dim msg As String
      msg = Tx.m_vb_8qXcv8bprWCM
      ' For any cfgFWORK other than 15, only an information message is shown and no setting
      ' changes.
      If config.cfgFWORK <> 15 Then
        MsgBox(msg, MsgBoxStyle.Information, Tx.m_vb_g5qBJgeXJP13)
      Else
        msg = Tx.m_vb_qsJBy6fdLMpJ
        If MsgBox(msg, MsgBoxStyle.YesNo, Tx.m_vb_shYr0qaE6LnO) = MsgBoxResult.No Then Exit Sub

        util.cfg(Tx.m_vb_vYTbvXjQMZi9, Tx.m_vb_DZEFiNr3LM9i)
        util.cfg(Tx.m_vb_YiHpbnbH6kuc, Tx.m_vb_nPZhgpvRRS8p)

        ' Reuses the quarter-page form if F폼존재 finds one open, otherwise creates it, then shows it
        ' as a normal MDI child of the main form.
        Dim F As Form = menuGO.F폼존재(Tx.m_vb_yFxE8fKxYRL2, "")
        If F Is Nothing Then
          F = New frm거래표_4등분농수산
        End If
        F.MdiParent = config.n메인폼
        F.WindowState = FormWindowState.Normal
        F.Show()
        F.Focus()
      End If
    End If
  End Sub

  Private Sub bt축산업체용_Click(ByVal a As Object, ByVal b As EventArgs) Handles bt축산업체용.Click

    ' Unlike bt4등분거래명세표_Click, this preset exits when Tx.Usefflock returns True.
    If Tx.Usefflock(Tx.m_vb_66YDWZ4Iz1Ot) Then Exit Sub

    Dim msg As String
    msg = Tx.m_vb_bICFjx8v9u9c

    ' Answering No still writes one setting before leaving; only Yes applies the full preset.
    If MsgBox(msg, MsgBoxStyle.YesNo, Tx.m_vb_shYr0qaE6LnO) = MsgBoxResult.No Then
      util.cfg(Tx.m_vb_Q7LcJEwLmkHY, Tx.m_vb_soSaB6SvXSMh)
      Exit Sub
    End If

    util.cfg(Tx.m_vb_soj6QjUlSo04, Tx.m_vb_I8cFROqQg8Ga)
    util.cfg(Tx.m_vb_xEHHZHSQ7ysg, Tx.m_vb_juaCMsikAMOZ)

    config.cfgGITEM_EXT = 1
    util.cfg(Tx.m_vb_monvwEHUKNsM, Tx.m_vb_R8grTIrPNOBA)
    ' 영세사용 설정
    config.cfgTRA_ZERO = 3
    util.cfg(Tx.m_vb_3gSSiLTdO9yE, Tx.m_vb_mGeJAtb1nx9c)

    util.cfg(Tx.m_vb_SAKqvrZ4RuuY, Tx.m_vb_EUuaLTg9kzZg)
    util.cfg(Tx.m_vb_W58FsA8aKTMa, Tx.m_vb_5q02gDon01lG)
    util.cfg(Tx.m_vb_u4sj6Z1Hk8zp, Tx.m_vb_tLABVZDSP7LB)
    util.cfg(Tx.m_vb_zKPJ8NwUAvZU, Tx.m_vb_QeXJ3TIneUXN)
    util.cfg(Tx.m_vb_DAOUNPEf5BSc, Tx.m_vb_5mRD1qDRcVCZ)

    ' Numbers pass through CStr because util.cfg takes string values here.
    util.cfg(Tx.m_vb_9J09iT1EwrB5, CStr(1))
    util.cfg(Tx.m_vb_ki8lMHKULJR3, CStr(16))
    util.cfg(Tx.m_vb_7BZfMTmZRqIG, CStr(3))
    util.cfg(Tx.m_vb_JUfCsZ4cFQzD, CStr(50))
    util.cfg(Tx.m_vb_tOBJ9qY3rBXb, CStr(2))
    util.cfg(Tx.m_vb_cjQPg7ybcdGp, Tx.m_vb_jMHSFnVoCOzm)
    util.cfg(Tx.m_vb_yff9MYquYiVr, CStr(1))

    MsgBox(Tx.m_vb_4Ms6ZM4fpiVg, MsgBoxStyle.OkOnly)

    ' Closes the form only after the whole preset is written and confirmed.
    Me.Close()

  End Sub

End Class
