Imports System
Imports System.Data.oledb
Imports System.Windows.Forms 
Imports System.Security.Cryptography

Imports System.Drawing
Imports System.Drawing.Imaging


Imports VelnoLia.LormeLiaUT
Imports VelnoLia.UtilDr
Imports VelnoLia.Util2
Imports VelnoLia.util
Imports VelnoLia.VatUtil
Imports VelnoLia.config


Imports VelnoLia.Usql
Imports VelnoLia.Com

Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Module MainUt



    '======================================================================================================================
    '전자계산서약관동의체크
    '20180102 전계약관동의체크 버그처리
    Function F전자계산서약관동의체크(ByVal autokey As Integer) As Boolean
        Dim Encodes As String = util.cfgRead(MemberDiv, "", "")
        Dim hello As String = ""
        ' The contract dialog opens with its WORK mode set to CONTRACT_0COND_CASH. Consent is
        ' recorded only when the dialog returns OK; any other result falls through to the final
        ' Return False.
        Dim ofrom As New Contract
        ofrom.WORK = CONTRACT_0COND_CASH
        Dim q2 As String
        If ofrom.ShowDialog = DialogResult.OK Then

            Try
                ' The consent token joins several parts with hyphens: the virtual clock as
                ' yyMMddHHmmss, a slice of VER_NO, VER_NO_SUB right-padded to two characters, xID,
                ' xCPU and the local IP. For example, a clock of 2018-01-02 09:30:15 starts it
                ' with "180102093015-". If building it throws, the message is shown, hello stays
                ' empty and the flow still continues.
                hello = Format(x가상시계, "yyMMddHHmmss") & "-" & _
                        util.SUBS(VER_NO, 6, 8) & util.RSPACE(VER_NO_SUB, 2) & "-" & _
                        xID & "-" & xCPU & "-" & util.IPAddress()
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, CONTRACT_1BUNHO_ERROR)
            End Try

            ' User registration runs before anything is sent to the server, passing the full
            ' version string joined with a hyphen.
            Initial.F사용자등록(VER_NO & "-" & VER_NO_SUB & "", License_이관미지원)

            ' The dates come from the server's GETDATE. Style 120 in CHAR(10) gives yyyy-mm-dd,
            ' and style 121 in CHAR(23) adds the time down to milliseconds. Single quotes inside
            ' the token are doubled so it can sit in a SQL string literal.
            q2 = "insert into MemberSTAT(MEMBERDIV,DT1,DT2,EVENT5) select " & _
                    "'CONTRACT',CONVERT(CHAR(10),GETDATE(),120)," & _
                    "CONVERT(CHAR(23),GETDATE(),121),'" & _
                    Replace(hello, "'", "''") & "" & autokey
            Dim sur As String = ""
            ' The statement runs on the vendor's server through the web service, not on the local
            ' connection. On failure a network error is shown and False is returned before
            ' anything is saved locally.
            If UtilWebService.NoneQryHome(q2, sur) = False Then
                MsgBox(CONTRACT_2_NETWORK_WARNING, vbCritical, CONTRACT_3_NETWORK_ERROR)
                Return False
            End If
            ' The token is written to local config only after the server insert succeeded, so a
            ' stored token implies the remote record exists.
            util.cfg(CONTRACT_4_DONGIUS, hello)
            Return True
        End If
        Return False
    End Function

    '======================================================================================================================
    Function F프레임워크체크() As Boolean
        Dim rtn As Boolean = False
        Dim sFolder() As String
        ' When p프레임워크 equals CONSTS_2NO the folder check is skipped entirely and True is returned.
        If p프레임워크 = CONSTS_2NO Then : Return True : End If
        Try
            ' The 32-bit Framework folder is listed first. Framework64 is tried only if listing
            ' that throws. If both throw, False is returned without opening any help window.
            sFolder = IO.Directory.GetDirectories("C:\Windows\Microsoft.NET\Framework\")
        Catch ex As Exception
            Try
                sFolder = IO.Directory.GetDirectories("C:\Windows\Microsoft.NET\Framework64\")
            Catch ex2 As Exception
                Return False
            End Try
        End Try

        Dim i As Integer, k As QNAhelp
        For i = 0 To sFolder.GetUpperBound(0)
            ' Folder names are lowercased before searching, so "V3.5" also matches. A folder such
            ' as "v4.0.30319" matches neither marker, so a machine with only that folder fails the
            ' check.
            If util.drAT("v2.0", sFolder(i).ToLower, False) > 0 Or util.drAT("v3.5", sFolder(i).ToLower, False) > 0 Then
                rtn = True : Exit For
            End If
        Next
        ' With no matching folder, a help window is opened non-modally at help page 1362, and the
        ' caller receives False at once.
        If rtn = False Then
            k = New QNAhelp
            k.url = UtilWebService.url_Help(1362)
            k.Show()
            Return False
        End If
        Return True
    End Function

    '======================================================================================================================
    Sub F강제종료()
        Dim q As String
        ' Answering No returns before any database connection is opened.
        If MsgBox(MSG_MAINUT_4_FORCE, vbYesNo, CONFIRM_CONFIG) = vbNo Then Exit Sub
        Try
            Dim conn As New OleDbConnection(ConnStr)
            Dim cmd As OleDbCommand

            ' One connection and one command carry every statement here, with a command timeout of
            ' 1000 seconds.
            conn.Open() : cmd = conn.CreateCommand() : cmd.CommandTimeout = 1000
            q = "update option1 set ver1='0'" '----------공급받는자 미리보기사용 0여부-------------------
            cmd.CommandText = q
            cmd.ExecuteNonQuery()

            q = "UPDATE MEMBERSTAT SET EVENT2='',EVENT4='','','','',''" & _
                  ",EVENT1='NOEXIT' WHERE AUTOKEY=?"
            cmd.CommandText = q
            ' OLE DB binds parameters by position to the "?" placeholder, so the name "@AUTOKEY"
            ' is only a label. A null xCPU is sent as an empty string.
            cmd.Parameters.AddWithValue("@AUTOKEY", If(xCPU, ""))
            cmd.ExecuteNonQuery()
            ' The forced logout is written to the work log on the same open connection, before it
            ' is closed.
            Call F작업로그기록(conn, "", T44강제종료, False, "", 0, "4-0")

            conn.Close()

            MsgBox(CONSTS_24Close & vbCrLf & vbCrLf & MSG_MAINUT_6_FORCE, vbInformation, CONFIRM_CONFIG)

        Catch ex As Exception
            ' No transaction wraps these statements, so any statement that already ran stays
            ' applied when a later step throws. The error is reported with code "5-0" and a
            ' message box follows.
            util.F에러리포트(MSG_MAINUT_7_FORCE & ex.Message, "5-0", False)
            MsgBox(MSG_MAINUT_8_FORCE)
        End Try
    End Sub

    '======================================================================================================================
    Function F도장파일() As String
        Dim i As System.Drawing.Image
        Dim RtnStr As String
        ' The seal is read using the supplier number from sv공급자대체, then saved under the startup
        ' folder as PRINTSTAMP. The path is returned whether or not the save worked, since save
        ' errors are ignored, including when no image was loaded.
        F도장읽기(i, VatUtil.sv공급자대체("", "", "", False, 0))
        RtnStr = ""
        RtnStr = Application.StartupPath & PRINTSTAMP
        Try
            i.Save(RtnStr)
        Catch ex As Exception

        End Try
        Return RtnStr
    End Function

    '======================================================================================================================
    Function F도장파일(ByVal p사용사업자번호 As String) As String
        Dim rtn As String
        rtn = ""
        ' The button is never shown. F복수공급자컨트롤제어 sets its Enabled state, and that state is read
        ' here to tell whether multiple suppliers are in use.
        Dim ctl버튼 As New Button

        F복수공급자컨트롤제어(ctl버튼)
        If ctl버튼.Enabled = True AndAlso p사용사업자번호 <> "" Then     '복수사업자사용
            ' Hyphens and spaces are stripped, so "123-45-67890" becomes "1234567890" and the file
            ' sought is PRINTSTAMP_P & "1234567890.bmp".
            p사용사업자번호 = util.STRT(p사용사업자번호, "-", "")
            p사용사업자번호 = util.STRT(p사용사업자번호, " ", "")
            If IO.File.Exists(Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".bmp") Then
                rtn = Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".bmp"
            ElseIf IO.File.Exists(Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".bmp") Then
                rtn = Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".bmp"
            Else
                Return ""
            End If
        ElseIf IO.File.Exists(Application.StartupPath & PRINTSTAMP) Then '복수사업자미사용
            rtn = Application.StartupPath & PRINTSTAMP
        ElseIf IO.File.Exists(Application.StartupPath & PRINTSTAMP_J) Then
            rtn = Application.StartupPath & PRINTSTAMP_J
        ElseIf IO.File.Exists(Application.StartupPath & PRINTSTAMP_H) Then
            rtn = Application.StartupPath & PRINTSTAMP_H
        ElseIf IO.File.Exists(Application.StartupPath & STATIC_STAMP) Then
            rtn = Application.StartupPath & STATIC_STAMP
        Else
            Return ""
        End If

        Return rtn
    End Function

    '======================================================================================================================
    Public Sub F도장읽기(ByRef i도장 As System.Drawing.Image, ByVal p사용사업자번호 As String)
        ' In demo mode the demo business number replaces whatever the caller passed.
        If x데모용 = True Then
            p사용사업자번호 = sv데모실사업번호
        End If
        Dim F, 도장번호 As String, conn As New OleDbConnection(ConnStr)
        ' The whole ETC2 table is loaded and sorted on p1도장 so that DefaultView.Find can locate a
        ' row by that key. If loading fails, util.SIGN reports it and DT stays empty, which sends
        ' both branches to the file fallbacks.
        Dim Adapter As New OleDbDataAdapter("select * from ETC2", conn)
        Dim DT As New DataTable, i As Integer

        Try
            Adapter.Fill(DT)
            DT.DefaultView.Sort = "p1도장"
        Catch ex As Exception
            util.SIGN(CONFIRM_GWANRI2_FIXEDPOINTERROR2, 2, "", False, False, True)
        End Try

        Dim ctl버튼 As New Button
        F복수공급자컨트롤제어(ctl버튼)
        If ctl버튼.Enabled = True AndAlso p사용사업자번호 IsNot Nothing Then     '복수사업자사용
            p사용사업자번호 = util.STRT(p사용사업자번호, "-", "")
            p사용사업자번호 = util.STRT(p사용사업자번호, " ", "")
            ' The lookup key is the literal prefix "p1도장" followed by the cleaned number, for
            ' example "p1도장1234567890". An empty table skips Find and uses -1.
            If DT.Rows.Count > 0 Then
                도장번호 = "p1도장" & p사용사업자번호
                i = DT.DefaultView.Find(도장번호)
            Else
                i = -1
            End If
            If i > -1 Then
                Try
                    ' The bytes in p3도장bmp are decoded as a bitmap. On success is도장사용 becomes True
                    ' and the routine returns without looking at files. A decode error clears the
                    ' image and also returns, because control then skips past the file block.
                    Dim ByteArrayData() As Byte = CType(DT.DefaultView(i).Item("p3도장bmp"), Byte())
                    Dim ms As New IO.MemoryStream(ByteArrayData)
                    i도장 = System.Drawing.Bitmap.FromStream(ms)
                    is도장사용 = True
                    Exit Sub
                Catch ex As System.Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, F & " : 읽기중 오류")
                    i도장 = Nothing
                End Try
            Else
                ' For a supplier's own file, the lowercase ".bmp" name is checked before the
                ' uppercase ".BMP" name.
                If IO.File.Exists(Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".bmp") Then
                    F = Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".bmp"
                Else
                    If IO.File.Exists(Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".BMP") Then             '1.0.3442.29869
                        F = Application.StartupPath & PRINTSTAMP_P & p사용사업자번호 & ".BMP"                                '1.0.3442.29869
                    Else                                                                                                    '1.0.3442.29869
                        i도장 = Nothing
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' The single-supplier branch ignores the argument and uses svCOMPNO instead, cleaned
            ' the same way.
            p사용사업자번호 = util.STRT(svCOMPNO, "-", "")
            p사용사업자번호 = util.STRT(p사용사업자번호, " ", "")
            If DT.Rows.Count > 0 Then
                도장번호 = "p1도장" & p사용사업자번호
                i = DT.DefaultView.Find(도장번호)
            Else
                i = -1
            End If
            If i > -1 Then
                Try
                    Dim ByteArrayData() As Byte = CType(DT.DefaultView(i).Item("p3도장bmp"), Byte())
                    Dim ms As New IO.MemoryStream(ByteArrayData)
                    i도장 = System.Drawing.Bitmap.FromStream(ms)
                    is도장사용 = True
                    Exit Sub
                Catch ex As System.Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, 도장번호 & " : 읽기중 오류")
                    i도장 = Nothing
                End Try
            Else
                If IO.File.Exists(Application.StartupPath & PRINTSTAMP) Then
                    F = Application.StartupPath & PRINTSTAMP
                ElseIf IO.File.Exists(Application.StartupPath & PRINTSTAMP_J) Then
                    F = Application.StartupPath & PRINTSTAMP_J
                ElseIf IO.File.Exists(Application.StartupPath & PRINTSTAMP_H) Then
                    F = Application.StartupPath & PRINTSTAMP_H
                ElseIf IO.File.Exists(Application.StartupPath & STATIC_STAMP) Then
                    F = Application.StartupPath & STATIC_STAMP
                Else
                    i도장 = Nothing
                    Exit Sub
                End If
            End If
        End If

        Try
            ' This is reached only when a file path was chosen above. Bitmap.FromFile keeps the
            ' file locked for as long as the image lives.
            i도장 = System.Drawing.Bitmap.FromFile(F)
            is도장사용 = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, F & " : 읽기중 오류")
            i도장 = Nothing
            Exit Sub
        End Try

    End Sub

    '----------------거래처별 품목별 특별할인율
    Function p24거래처_품목별특별단가(ByVal conn As OleDbConnection, ByVal cust As Integer, ByVal itemcode As Integer) As Decimal
        Dim DR2 As OleDbDataAdapter, DT As DataTable, rtn As Decimal, q As String
        DT = New DataTable
        ' The query appends the item field comparison, ispdivide='N' and the customer's clkey to
        ' the prefix held in p24거래처_품목별특별단가_재활용.
        q = p24거래처_품목별특별단가_재활용 & Fld.Name & "='" & itemcode & "' and ispdivide='N'" &
            " and clkey=" & cust & ""
        DR2 = New OleDbDataAdapter(q, conn) : DT = New DataTable : DR2.Fill(DT)

        If DT.Rows.Count > 0 Then
            ' A customer-specific row takes precedence, and a nonzero 매출율 is returned directly as
            ' the price.
            If DT.Rows(0)("매출율") <> 0 Then
                rtn = DT.Rows(0)("매출율")
            Else
                rtn = ItemUT.ItemReadFast(conn, Fld.ItemUnitPrice, itemcode, False, False) * DT.Rows(0)("매출율") / 100
            End If
        Else
            ' Without a customer row, the spjangcode row whose title1 equals the item code
            ' supplies subcat as 매출율.
            q = "select subcat as '매출율' from spjangcode" & _
                " where title1=N'" & itemcode & "' and ispdivide='N'"
            DR2 = New OleDbDataAdapter(q, conn) : DT = New DataTable : DR2.Fill(DT)
            If DT.Rows.Count > 0 Then
                If DT.Rows(0)("매출율") <> 0 Then
                    rtn = DT.Rows(0)("매출율")
                Else
                    rtn = ItemUT.ItemReadFast(conn, Fld.ItemUnitPrice, itemcode, False, False) * DT.Rows(0)("매출율") / 100
                End If
            End If
        End If
        ' When neither query finds a row, rtn keeps its Decimal default of 0.
        Return rtn
    End Function


End Module '클래스끝
