Imports VelnoLia.util
Imports System.IO
Imports System.data.OleDb
Imports OpenNETCF.Desktop.Communication

Partial Public Class PDA
    Inherits System.Windows.Forms.Form

    Dim airj As RAPI
    Dim airy, aisf As String
    Dim airv, airw, airx As String  '클라이언트 설정: 설정키, 기본값, 읽은값
    Dim aisg As Boolean

    Private Sub btPDA전표작성_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPDA전표작성.Click
        ' ASCAN returning -1 means cfgFWORK is not one of the listed codes, so only those work
        ' codes may build vouchers.
        If ASCAN({6, 44, 56, 57, 58}, cfgFWORK) = -1 Then
            SIGN("구매자인 경우만 사용가능합니다.", 2, "알림", True, False, True)
            Exit Sub
        End If
        ' OrElse short-circuits, so airj.Connected is read only after aiss() returns True.
        If NOT aiss() OrElse NOT airj.Connected Then
            MsgBox("PDA에 USB 선이 연결되어 있는지 확인하여 주십시요", MsgBoxStyle.Critical, "PDA에 연결할수가 없습니다")
            Exit Sub
        End If

        Dim c0 As String = airy & "pdaa채.asc"
        Dim aist As String

        ' The program is looked for under two device roots in turn, and the first root holding the
        ' exe wins; otherwise both paths fall back to the airy folder.
        If airj.DeviceFileExists("\HardDisk\My Documents\pdaa채.exe") Then
            aisf = "\HardDisk\My Documents\pdaa채.exe"
            aist = "\HardDisk\My Documents\pdaa채.asc"
        ElseIf airj.DeviceFileExists("\Disk\My Documents\pdaa채.exe") Then
            aisf = "\Disk\My Documents\pdaa채.exe"
            aist = "\Disk\My Documents\pdaa채.asc"
        Else
            aisf = airy & "pdaa채.exe"
            aist = airy & "pdaa채.asc"
        End If

        ' Both the program and its .asc file must exist at the chosen location before anything is
        ' deleted or copied.
        If NOT airj.DeviceFileExists(aisf) Or NOT airj.DeviceFileExists(aist) Then
            MsgBox("PDA의 My Documents에 pdaa채.exe 파일이 있는지 확인하여 주시요", MsgBoxStyle.Critical, "PDA에 pdaa채.exe를 찾을 수 없습니다.")
            Exit Sub
        End If
        ' c0 must exist on the device, and it is deleted before the copy so that step fails early
        ' if the device file cannot be removed.
        If NOT airj.DeviceFileExists(c0) Then
            MsgBox("먼저 맥주소를 읽어 놓아 주십시요.", MsgBoxStyle.Critical, "맥주소가 존재하지 않습니다.")
            Exit Sub
        End If

        Try
            airj.DeleteDeviceFile(c0)
        Catch ex As Exception
            MsgBox("PDA 파일을 삭제할 수 없습니다.", MsgBoxStyle.Critical, "PDA")
            Exit Sub
        End Try

        Dim aisz As String
        Try
            ' The third argument overwrites any earlier copies in XDIR, so stale files from a
            ' previous run do not survive a successful copy.
            airj.CopyFileFromDevice(XDIR & "pdaa채.exe", aisf, True)
            airj.CopyFileFromDevice(XDIR & "pdaa채.asc", aist, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "PDA")
            Exit Sub
        End Try

        ' The copy calls can return without an exception, so both files are checked again on the
        ' PC side.
        If Not IO.File.Exists(XDIR & "pdaa채.exe") _
        OrElse Not IO.File.Exists(XDIR & "pdaa채.asc") Then
            MsgBox("파일 복사에 실패하였습니다")
            Exit Sub
        End If

        Try
            ' Only the first line of the copied .asc is read and decoded. Any exception here,
            ' including one from the database work in PDA인증, gives the same generic failure
            ' message.
            Dim a1 = New System.IO.FileStream(XDIR & "pdaa채.asc", System.IO.FileMode.Open)
            Dim a2 = New System.IO.StreamReader(a1)
            aisz = F암호풀기(a2.ReadLine())
            a2.Close()
            If Not PDA인증(aisz) Then
                MsgBox("PDA 인증에 실패했습니다. 이 프로그램을 빠저 나갑니다.")
                Exit Sub
            End If
        Catch ee As Exception
            MsgBox("PDA 인증에 실패하였습니다")
            Exit Sub
        End Try

        ' F진행현황끝(True) and the voucher conversion run only after authentication has passed.
        F진행현황끝(True)
        F전표변환()


    End Sub

    ''' <summary>
    ''' Returns True only when a database row for this company, matched on the decoded device
    ''' string, is inside its validity window and its stored user and password equal the encrypted
    ''' values rebuilt from that row; the last-use date is written for that row.
    ''' </summary>
    Function PDA인증(ByVal c맥내용 As String) As Boolean
        Dim dpda월, dpda월1, dpda내용 As String
        dpda월1 = SUBS(DTOC(x가상시계, False, 0), 8, 1)
        dpda내용 = SUBS(xCPU, 1, x가상시계.Month) & dpda월1 & SUBS(xCPU, x가상시계.Month + 1, 10000000)

        dpda내용 = SUBS(c맥내용, 1, x가상시계.Month) & SUBS(c맥내용, x가상시계.Month + 2, 10000000)
        ' The code character sits just after the first Month characters. In March (Month 3),
        ' position 4 is the code and positions 1–3 plus 5 onward form the lookup string.
        dpda월 = SUBS(c맥내용, x가상시계.Month + 1, 1)
		
        If dpda월 <> dpda월1 Then
            MsgBox("이 프로그램과 컴퓨터에 설정된 날짜가 다릅니다. 날짜를 확인하세요 ", MsgBoxStyle.Critical, "알림")
            PDA인증 = False
            Exit Function
        End If
		
        Dim AutoConn As New OleDbConnection(HostConnStr)
        ' OleDb binds ? placeholders by position, so the parameters below must be added in this
        ' order; the trailing % makes this a prefix match.
        Dim AutoAdapter As New OleDbDataAdapter("select * from pdaa채 where pda맥주소 like ? and com = ?", AutoConn)
        AutoAdapter.SelectCommand.Parameters.AddWithValue("pda맥주소", dpda내용 & "%")
        AutoAdapter.SelectCommand.Parameters.AddWithValue("com", svCOMPNO)
        Dim AutoBuilder As OleDbCommandBuilder
        ' The builder generates the UPDATE used by AutoAdapter.Update, which needs a key column
        ' among the selected columns.
        AutoBuilder = New OleDbCommandBuilder(AutoAdapter)
        Dim AutoTable As New DataTable
        AutoAdapter.Fill(AutoTable)
        Dim ii As Integer
        Dim ij As Integer = -1
        For ii = 0 To AutoTable.Rows.Count - 1
            Dim Drs As DataRow = AutoTable.Rows(ii)
            ' An expired row ends the search, so later rows are not tried.
            If Drs("인증일") < DTOC4(x가상시계, False) Then
                MsgBox("인증받은 날짜가 지났습니다. 오늘날짜가 맞는지  확인하세요", MsgBoxStyle.Information, "알려드림")
                Exit For
            End If
            ' Expiry within the next 10 days only warns; the row can still pass.
            If Drs("인증일") < DTOC4(x가상시계.AddDays(10), False) Then
                MsgBox("~ 님 PDA인증 날짜가 " & Drs("인증일") & " 까지입니다. 그전에 다시 인증을 받아주십시요", MsgBoxStyle.Information, "알려드림")
            End If
            ' Rows whose window does not contain today are skipped and the next row is tried.
            If DTOC4(x가상시계, False) >= Drs("인증시작일") AndAlso DTOC4(x가상시계, False) <= Drs("인증일") Then
                If Drs("PDA사용자") <> F암호걸기(AutoTable.Rows(ii)("거래처코드") & ASPACE(AutoTable.Rows(ii)("근태관리번호"), 1) & drSTR(AutoTable.Rows(ii)("PDA일련번호"), 3), False) Then
                    MsgBox("이 PDA는 정식으로 인증 받지 않았습니다: " & xCPU, MsgBoxStyle.Critical, "인증 안된 PDA")
                    Exit For
                ElseIf Drs("PDA비밀번호") <> F암호걸기(AutoTable.Rows(ii)("거래처코드") & AutoTable.Rows(ii)("사업자번호") & AutoTable.Rows(ii)("성명"), False) Then
                    MsgBox("이 PDA의 비밀번호가 틀립니다: " & xCPU, MsgBoxStyle.Critical, "비밀번호 틀림")
                    Exit For
                Else
                    ' A failed save of the last-use date is ignored, so authentication still
                    ' succeeds.
                    Drs("마지막사용일") = x가상시계
                    Try
                        AutoAdapter.Update(AutoTable)
                    Catch ee As Exception
                    End Try
                    ij = ii
                    Exit For
                End If
            End If
        Next

        ' With no rows the loop never ran, so this message replaces the generic failure.
        If AutoTable.Rows.Count = 0 Then
            MsgBox("이 PDA는 언락 되지 않았습니다. 아홉 아홉에 문의 하십시요. PDA: " & xCPU, MsgBoxStyle.Critical, "언락 되지 않음")
            PDA인증 = False
            Exit Function
        End If

        If ij = -1 Then
            PDA인증 = False
            Exit Function
        Else
            PDA인증 = True
            Exit Function
        End If

    End Function

End Class
