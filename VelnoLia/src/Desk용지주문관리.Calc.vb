Imports System.Data.OleDb

Partial Public Class Desk용지주문관리
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Returns True when the deposit was already matched or has just been posted, and False when a
  ''' check or prompt stops it, leaving the reason in m_입금매칭결과. Every Return path closes cn first.
  ''' </summary>
  Private Function F입금자동매칭(ByVal conn As OleDbConnection) As Boolean
    Dim cn As OleDbConnection
    Dim 고객코드 As Integer
    Dim 입금일 As String
    Dim 전표번호, 행번호 As Integer
    Dim 거래처명, 대표명, 예금자명 As String
    Dim da As OleDbDataAdapter
    Dim cmd As OleDbCommand
    Dim cb As OleDbCommandBuilder
    Dim dt As DataTable
    Dim i As Integer
    Dim 테이블명 As String
    Dim cnt As Integer
    Dim bigo As IL91_BIGO2
    Dim sql As String
    Dim fs As TIOSHEET
    Dim 번호 As String
    Dim 행 As Integer
    Dim fg As GuraeGet
    Dim MS As String

    입금일 = util.SUBS(ibd.입금일자4자리DOT, 3, 10000000)
    고객코드 = ibd.V고객코드
    bigo = New IL91_BIGO2
    거래처명 = read거래처정보("거래처명")
    대표명 = read거래처정보("대표")
    예금자명 = read거래처정보("예금주")
    ' All queries here run on the local connection cn; the caller's conn is used only by F사용자정보변경 after
    ' cn is closed.
    cn = New OleDbConnection(config.ConnStr) : cn.Open()
    Try
      '전표에서 찾기 
      If ibd.dNo > 0 Then
        sql = "SELECT * FROM SA39 WHERE 전표번호=? AND 일련번호=" & ibd.dNo
        da = New OleDbDataAdapter(sql, cn)
        ' The key is the first two characters of 입금일, then "0000", then the whole 입금일; the SA38
        ' duplicate check below builds the same key, so both must change together.
        da.SelectCommand.Parameters.AddWithValue("전표번호", util.drLEFT(입금일, 2) & "0000" & 입금일)
        dt = New DataTable : da.Fill(dt)
        If dt.Rows.Count > 0 Then
          cn.Close() : m_입금매칭결과 = "자동매칭 " & util.YEAR4(입금일) & "일자 " & ibd.dNo : Return True
        End If
      End If
      '전표 검색
      dt = New DataTable
      ' The current server year is read first, then the previous one, and both fill the same table;
      ' Rows(0) is the newest row of the current year if it has any.
      For i = config.x서버시계.Year To config.x서버시계.Year - 1 Step -1
        sql = "SELECT * FROM SA39 WHERE 전표번호=" & util.cYY(i) _
            & " AND 거래처코드=" & config.x가수금거래처 _
            & " AND 적요=? ORDER BY transDate DESC"
        da = New OleDbDataAdapter(sql, cn)
        ' A missing 예금주 is sent as an empty string, so the parameter is never Nothing.
        da.SelectCommand.Parameters.AddWithValue("적요", If(ibd.예금주, ""))
        da.Fill(dt)
      Next
      If dt.Rows.Count > 0 Then
        With dt.Rows(0)
          ' Only the first match is offered. Yes opens TIOSHEET modally and then carries on to
          ' posting; No aborts.
          If MsgBox("[" & .Item("전표번호") & "-" & .Item("일련번호") _
                    & "]번 전표의 예금주에 대하여" & vbLf & "정리처리 하시겠슴", MsgBoxStyle.YesNo, ibd.예금주) = MsgBoxResult.Yes Then
            번호 = .Item("전표번호")
            행 = .Item("일련번호")
            fs = New TIOSHEET(번호, 행)
            fs.ShowDialog()
          Else
            cn.Close() : m_입금매칭결과 = "예금주/입금일자 불일치" : Return False
          End If
        End With
      End If
      '전표
      If 거래처명 = "" Then
        If MsgBox("자동 신규등록하시겠습니까", MsgBoxStyle.YesNo, "불일치") = MsgBoxResult.No Then
          cn.Close() : m_입금매칭결과 = "신규거래처 등록불발" : Return False
        End If
        고객코드 = 57482
        write거래처정보("거래처명", "신규")
      Else
        sql = "SELECT * FROM SA01GA WHERE 거래처명=?"
        da = New OleDbDataAdapter(sql, cn)
        da.SelectCommand.Parameters.AddWithValue("거래처명", 거래처명)
        ' The command builder lets da.Update write edited rows back to SA01GA.
        cb = New OleDbCommandBuilder(da)
        dt = New DataTable : da.Fill(dt)
        ' No customer has this name, so GuraeGet.DbAppend creates one and its returned code goes
        ' into ibd.V고객코드. That row is then re-read, filled from the 거래처정보 fields and saved.
        If dt.Rows.Count = 0 Then
          fg = New GuraeGet("gurae", 0, 0, 0)
          ibd.V고객코드 = fg.DbAppend(예금자명, "", "", "", "", "", "", 0)
          sql = "SELECT * FROM SA01GA WHERE 거래처코드=" & ibd.V고객코드
          da = New OleDbDataAdapter(sql, cn)
          cb = New OleDbCommandBuilder(da)
          dt = New DataTable : da.Fill(dt)
          If dt.Rows.Count > 0 Then
            With dt.Rows(0)
              .Item("거래처명") = read거래처정보("거래처명")
              .Item("계좌번호") = read거래처정보("계좌번호")
              .Item("은행명") = read거래처정보("은행명")
              .Item("통화") = read거래처정보("통화")
              .Item("계좌구분") = read거래처정보("계좌구분")
              .Item("예금주") = read거래처정보("예금주")
              .Item("대표") = 대표명
              .Item("거래처구분") = read거래처정보("거래처구분")
            End With
            da.Update(dt)
            MsgBox("등록되었습니다.", MsgBoxStyle.YesNo, 거래처명 & "-" & 예금자명)
          Else
            ' The new code found no row, so nothing is posted.
            cn.Close() : m_입금매칭결과 = "신규등록불발" : Return False
          End If
        Else
          ibd.V고객코드 = dt.Rows(0).Item("거래처코드")
          ' A Yes is needed only when the stored 대표 differs or 대표명 is empty. If the user answers No,
          ' posting goes on without the check. After Yes, the dialog must close with OK and show 대표명
          ' exactly.
          If (dt.Rows(0).Item("대표").ToString.Trim <> 대표명 Or 대표명 = "") AndAlso _
             MsgBox("(" & dt.Rows(0).Item("대표").ToString & ")" & vbLf _
                    & "대체 입금일경우 강제 정리처리합니다." & vbLf _
                    & "ｸﾚｼﾞｯﾄ의 경우 '지로'에서 다르게 나타날수 있습니다", _
                    MsgBoxStyle.YesNo, 거래처명 & "-" & 예금자명) = MsgBoxResult.Yes Then
            fg = New GuraeGet("gurae", ibd.V고객코드, 0, 0)
            fg.MinimizeBox = False : fg.ShowDialog()
            If fg.DialogResult = Windows.Forms.DialogResult.OK AndAlso fg.tb대표.Text.Trim = 대표명 Then
              '계속
            Else
              cn.Close() : m_입금매칭결과 = "별칭이 등록되지 않았슴" : Return False
            End If
          End If
        End If
        ' The code is shown in the sheet before the zero check, so a failed lookup leaves 0 there.
        fpAIS.Cells(1, 5).Text = ibd.V고객코드
        If 거래처명 <> "" And ibd.V고객코드 = 0 Then
          MsgBox("동일 거래처가 존재하지 않습니다.", MsgBoxStyle.Information, 거래처명 & "-" & 예금자명)
          cn.Close() : m_입금매칭결과 = "거래처없슴. 강제로 지로분리 바람 : " & 거래처명 & "-" & 예금자명
          Return False
        End If
        고객코드 = ibd.V고객코드
      End If
      ' These guards apply to both the new-customer and the matched-customer paths.
      If config.cfg영업고정코드 = 0 Then cn.Close() : m_입금매칭결과 = "영업장 코드 없슴" : Return False
      If 입금일 = "" Then cn.Close() : m_입금매칭결과 = "입금일자 없슴" : Return False
      If 고객코드 = 0 Then cn.Close() : m_입금매칭결과 = "입금자 미상" : Return False
      '전표에서 찾기 
      sql = "SELECT * FROM SA38 WHERE 전표번호=?" _
          & " AND 에스크로=" & 전표번호 _
          & " AND 거래처코드=" & 고객코드 _
          & " AND 적요=" & 고객코드 _
          & " ORDER BY 전표번호 DESC"
      da = New OleDbDataAdapter(sql, cn)
      da.SelectCommand.Parameters.AddWithValue("전표번호", util.drLEFT(입금일, 2) & "0000" & 입금일)
      dt = New DataTable : da.Fill(dt)
      cnt = dt.Rows.Count
      ' Existing SA38 rows for this day and customer are listed. Answering No aborts; Yes posts
      ' anyway.
      If cnt > 0 Then
        MS = ""
        For i = 0 To dt.Rows.Count - 1
          MS &= String.Concat("[" & read거래처정보("거래처명"), "]") & dt.Rows(i).Item("적요") & " " & vbLf
        Next
        If MsgBox(MS & vbLf & "↑ 위 내역이 존재함" & vbLf & "그래도 입력하시겠슴", MsgBoxStyle.YesNo, "입금전표 존재 " & util.YEAR4(입금일)) = MsgBoxResult.No Then
          cn.Close() : m_입금매칭결과 = "전표 TS있슴.재검토 요함" : Return False
        End If
      End If
      '전표입력          
      전표번호 = ILUTIL.F신규번호(cn, 입금일)
      ibd.dNo = 전표번호
      테이블명 = "SA" & util.drLEFT(입금일, 2)
      cmd = cn.CreateCommand
      ' OLE DB binds ? markers by position, so only the order of these 18 parameters matters, and it
      ' must follow the INSERT column list.
      With cmd
        .Parameters.Clear()
        .Parameters.Add("1", OleDbType.Integer)
        .Parameters.Add("2", OleDbType.Integer)
        .Parameters.Add("3", OleDbType.VarWChar, 8)
        .Parameters.Add("4", OleDbType.Integer)
        .Parameters.Add("5", OleDbType.Integer)
        .Parameters.Add("6", OleDbType.Integer)
        .Parameters.Add("7", OleDbType.VarWChar, 255)
        .Parameters.Add("8", OleDbType.Decimal)
        .Parameters.Add("9", OleDbType.Decimal)
        .Parameters.Add("10", OleDbType.Decimal)
        .Parameters.Add("11", OleDbType.Decimal)
        .Parameters.Add("12", OleDbType.Integer)
        .Parameters.Add("13", OleDbType.Integer)
        .Parameters.Add("14", OleDbType.Decimal)
        .Parameters.Add("15", OleDbType.Integer)
        .Parameters.Add("16", OleDbType.VarWChar, 255)
        .Parameters.Add("17", OleDbType.VarWChar, 255)
        .Parameters.Add("18", OleDbType.Integer)
      End With
      sql = "INSERT INTO " & 테이블명 & "(전표번호,일련번호,거래일자,순번,거래처코드,계정과목코드,적요내용,차변금액,대변금액,공급가액,부가세,사업장코드,발생처코드,부서코드,예산편성코드,수정사항,거래처명2,사원코드) VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
      cmd.CommandText = sql
      ' m_공급가합계 and m_세액합계 start at zero here and add up the supply amount and tax of the item rows.
      m_공급가합계 = 0 : m_세액합계 = 0
      If 거래처명 <> "" Then
        ' One row is written per entry of ibe, taking 순번, 차변, 대변 and 사원코드 from m_순번목록, m_단가목록, m_수량목록 and m_금액목록
        ' at the same index.
        For i = 0 To ibe.Count - 1
          cmd.Parameters(0).Value = 전표번호
          행번호 += 1 : cmd.Parameters(1).Value = 행번호
          cmd.Parameters(2).Value = 입금일
          cmd.Parameters(3).Value = m_순번목록(i)
          cmd.Parameters(4).Value = 고객코드
          cmd.Parameters(5).Value = 3
          cmd.Parameters(6).Value = ibd.예금주 & " " & 입금일 & " " & ibd.입금액.ToString
          cmd.Parameters(7).Value = m_단가목록(i)
          cmd.Parameters(8).Value = m_수량목록(i)
          ' 공급가액 is m_수량목록 times m_단가목록 and 부가세 is a tenth of it; for example m_수량목록 3 and m_단가목록 2000 give 6000
          ' and 600.
          cmd.Parameters(9).Value = m_수량목록(i) * m_단가목록(i)
          cmd.Parameters(10).Value = m_수량목록(i) * m_단가목록(i) * 0.1
          m_공급가합계 += cmd.Parameters(9).Value : m_세액합계 += cmd.Parameters(10).Value
          cmd.Parameters(11).Value = config.cfg영업고정코드
          cmd.Parameters(12).Value = 0
          cmd.Parameters(13).Value = 0
          cmd.Parameters(14).Value = 0
          bigo = New IL91_BIGO2 : bigo.Decoding("") : bigo.TimeStamp = util.TimeStamp()
          cmd.Parameters(15).Value = bigo.Encoding
          cmd.Parameters(16).Value = ""
          cmd.Parameters(17).Value = m_금액목록(i)
          cmd.ExecuteNonQuery()
        Next
        ' The command is reused for the closing deposit row. Only the values set here change; the
        ' rest keep the last item row's values, including its 사원코드 and time stamp.
        행번호 += 1 : cmd.Parameters(1).Value = 행번호
        cmd.Parameters(3).Value = 0 '순번
        cmd.Parameters(5).Value = config.xKIND.대입
        cmd.Parameters(7).Value = 16
        cmd.Parameters(8).Value = 12
        cmd.Parameters(9).Value = config.x계좌거래처
        cmd.Parameters(10).Value = ibd.입금액
        cmd.Parameters(11).Value = 0
        cmd.ExecuteNonQuery()
      Else
        cmd.Parameters(0).Value = 전표번호
        cmd.Parameters(1).Value = 행번호 + 1
        cmd.Parameters(2).Value = 입금일
        cmd.Parameters(3).Value = 0 '순번
        cmd.Parameters(4).Value = 고객코드
        cmd.Parameters(5).Value = config.xKIND.대입
        cmd.Parameters(6).Value = ibd.예금주 & " " & 입금일 & " " & ibd.입금액.ToString
        cmd.Parameters(7).Value = 16
        cmd.Parameters(8).Value = 12
        cmd.Parameters(9).Value = config.x계좌거래처
        cmd.Parameters(10).Value = ibd.입금액
        cmd.Parameters(11).Value = 0
        cmd.Parameters(12).Value = config.cfg영업고정코드
        cmd.Parameters(13).Value = 0
        cmd.Parameters(14).Value = 0
        bigo = New IL91_BIGO2 : bigo.Decoding("") : bigo.TimeStamp = util.TimeStamp()
        cmd.Parameters(15).Value = bigo.Encoding
        cmd.Parameters(16).Value = ""
        cmd.Parameters(17).Value = 0
        cmd.ExecuteNonQuery()
      End If
      '계좌추가등록
      If ibd.ID1 = "" Then
        MsgBox("ID_1가 없슴")
      Else
        ' The Appliantion_ID row for ibd.ID1 gets the new voucher number and a 지로 summary. The
        ' refresh flag is raised only when that row exists.
        sql = "SELECT * FROM Appliantion_ID WHERE id=?"
        da = New OleDbDataAdapter(sql, cn)
        da.SelectCommand.Parameters.AddWithValue("id", ibd.ID1)
        cb = New OleDbCommandBuilder(da)
        dt = New DataTable : da.Fill(dt)
        If dt.Rows.Count > 0 Then
          dt.Rows(0).Item("거래번호") = 전표번호
          ' The summary holds the deposit date, the virtual clock's date and time, the payer, sheet
          ' cell (8,1), the amount and xID, separated by slashes.
          dt.Rows(0).Item("지로") = 입금일 & " " & util.DTOC(config.x가상시계, False, 0) _
              & " " & Format(config.x가상시계, "HH:mm:ss") _
              & " / " & 예금자명 & " / " & fpAIS.Cells(8, 1).Text _
              & " / " & ibd.입금액 & " / " & config.xID
          da.Update(dt)
          config.OCommMsgBank.계좌조회갱신요청 = True
        End If
      End If
    Finally
      cn.Close()
    End Try
    ' F사용자정보변경 then runs on the caller's conn with the new voucher number and customer code.
    F사용자정보변경(conn, "예금번호", 전표번호, False)
    F사용자정보변경(conn, "V고객코드", 고객코드, False)
    m_입금매칭결과 = "입금처리 " & 예금자명 & " " & util.YEAR4(입금일) & "-" & 전표번호
    Return True
  End Function
End Class
