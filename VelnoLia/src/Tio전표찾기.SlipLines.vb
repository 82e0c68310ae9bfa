#Region " IMPORTS "

Imports dzaccess.dataAdapter
Imports dznamesp
Imports dz_sql


#End Region


Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

#Region " 전표-APCG "

    '-----------------------------------------------------------------------
    '2008-11-28 화요일
    '-----------------------------------------------------------------------
    Private Function apcg(ByVal mday As String, ByVal junNo As Integer, ByVal sheetNo As Integer, ByVal srcNo As Integer, _
                             ByVal cn1 As OleDb.OleDbConnection, ByVal cn2 As OleDb.OleDbConnection, _
                           ByRef chkCount As Integer) As Boolean
        Dim r As Integer

        Dim bznox As String
        Dim memo As String, content As String
        Dim ma1 As String, ma4 As String, ma5 As String, ma6 As String, ma8 As String
        Dim bj1 As Integer, bj2 As Integer, js1 As Integer, js2 As Integer
        Dim mj3 As Decimal, mj4 As Decimal, mj5 As Decimal
        Dim ms1 As Decimal

        Dim sj1 As Integer

        Dim seq As Integer

        Dim ma7 As Integer, ma2 As Integer, ma3 As Integer, ma9 As Integer
        Dim da1 As OleDb.OleDbDataAdapter, cb As OleDb.OleDbCommandBuilder, dr1 As DataRow
        Dim acmd As OleDb.OleDbCommand, bcmd As OleDb.OleDbCommand, ccmd As OleDb.OleDbCommand
        Dim dt As DataTable, dt1 As DataTable, dt2 As DataTable, dt3 As DataTable, dt4 As DataTable, dt5 As DataTable, dt6 As DataTable, dt7 As DataTable, dt8 As DataTable

        bznox = "select * from 장려금파일  where mday like ? and mday=? and jun_no=" & junNo
        da1 = New OleDb.OleDbDataAdapter(bznox, cn1)
        da1.SelectCommand.Parameters.AddWithValue("@mday1", util.drLEFT(mday, 2) & "%")
        da1.SelectCommand.Parameters.AddWithValue("@mday2", mday)
        dt = New DataTable : da1.Fill(dt)
        ' Both filters apply to the same column: the LIKE pattern is the first two characters of
        ' mday plus "%", and the second condition is an exact match on mday. If no row matches,
        ' the method returns False before anything is written to either database or to chkCount.
        If dt.Rows.Count = 0 Then Return False

        ' The first pass only validates the rows, so a missing code stops the run before a voucher
        ' number is allocated or any row is written. A positive quantity with a blank matching
        ' code shows a message and returns False.
        For r = 0 To dt.Rows.Count - 1
            With dt.Rows(r)
                bj1 = .Item("m_qty1")
                bj2 = .Item("m_qty2")
                js1 = .Item("sj_qty1")
                js2 = .Item("sj_qty2")


                ' The source columns map to the locals in rotation: ma1 goes to ma4, ma4 to ma5,
                ' ma5 to ma6 and ma6 to ma1. The second pass uses the same mapping, so both must
                ' change together.
                ma4 = util.NullToStr(.Item("ma1"))
                ma5 = util.NullToStr(.Item("ma4"))
                ma6 = util.NullToStr(.Item("ma5"))
                ma1 = util.NullToStr(.Item("ma6"))
                If bj1 > 0 And ma4.Trim.Length = 0 Then MsgBox("매출차2번호를 찾을수 없습니다.", MsgBoxStyle.Critical, "전표번호 " & junNo & " / " & util.NullToStr(.Item("ma1"))) : Return False
                If bj2 > 0 And ma5.Trim.Length = 0 Then MsgBox("매출차3번호를 찾을수 없습니다.", MsgBoxStyle.Critical, "전표번호 " & junNo & " / " & util.NullToStr(.Item("ma4"))) : Return False
                If js1 > 0 And ma6.Trim.Length = 0 Then MsgBox("매출차관계번호를 찾을수 없습니다.", MsgBoxStyle.Critical, "전표번호 " & junNo & " / " & util.NullToStr(.Item("ma5"))) : Return False
                If js2 > 0 And ma1.Trim.Length = 0 Then MsgBox("거래처번호를 찾을수 없습니다.", MsgBoxStyle.Critical, "전표번호 " & junNo & " / " & util.NullToStr(.Item("ma6"))) : Return False
            End With
        Next



        Dim obj As New TIOSHEET
        Dim VB As New IL91_BIGO2
        Dim bg As New GTIT_BIGO
        Dim oms As OleDb.OleDbCommand


        ' acmd runs against the source connection cn1. bcmd does lookups and ccmd does inserts on
        ' the target connection cn2.
        acmd = cn1.CreateCommand
        bcmd = cn2.CreateCommand
        ccmd = cn2.CreateCommand
        bcmd.CommandText = "Select m_no from TMUJE where mcode='999999' "

        ' NullToNum turns a missing row into 0, so an id of 0 means "not found" here and in every
        ' lookup below.
        Dim m_no = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
        If m_no = 0 Then
            ' A fixed TMUJE row with code 999999 is created once if it is absent. Its m_no is
            ' stamped onto every partner row copied into TSANG further down.
            bcmd.CommandText = "Insert into TMUJE(mcode,mname,m_gubun) values('999999','관련무제','')"
            bcmd.ExecuteNonQuery()
            bcmd.CommandText = "Select m_no from TMUJE where mcode='999999' "
            m_no = CInt(bcmd.ExecuteScalar)
        End If


        ' OleDb text commands bind "?" placeholders by position, not by name. These sixteen
        ' parameters must stay in the same order as the column list in the TIO_jun insert.
        ccmd.Parameters.Add("@MDAY", OleDb.OleDbType.Integer)
        ccmd.Parameters.Add("@mjun", OleDb.OleDbType.Integer)
        ccmd.Parameters.Add("@SEQ", OleDb.OleDbType.VarChar, 8)
        ccmd.Parameters.Add("@m_no", OleDb.OleDbType.Integer)
        ccmd.Parameters.Add("@sj_no", OleDb.OleDbType.Integer)
        ccmd.Parameters.Add("@inco_no", OleDb.OleDbType.Integer)
        ccmd.Parameters.Add("@CONTENT", OleDb.OleDbType.VarChar, 255)
        ccmd.Parameters.Add("@amount", OleDb.OleDbType.[Decimal])
        ccmd.Parameters.Add("@amount2", OleDb.OleDbType.[Decimal])
        ccmd.Parameters.Add("@vat", OleDb.OleDbType.[Decimal])
        ccmd.Parameters.Add("@amount_vat", OleDb.OleDbType.[Decimal])
        ccmd.Parameters.Add("@jan1", OleDb.OleDbType.Integer)
        ccmd.Parameters.Add("@jan2", OleDb.OleDbType.Integer)
        ccmd.Parameters.Add("@inco_amount", OleDb.OleDbType.[Decimal])
        ccmd.Parameters.Add("@seq3", OleDb.OleDbType.VarChar, 255)
        ccmd.Parameters.Add("@q", OleDb.OleDbType.Integer)

        Dim mjun As Integer

        Try
            ' The voucher number is taken from the target before any line is written. The object
            ' also records the date and number, which the protect calls below operate with.
            mjun = obj.F신규번호(cn2, mday, "", "", True) ' GJUN_NO 에서 번호 할당
            obj.mDate = mday
            obj.mJunNo = mjun

            ' The protect call with False is paired with the True call in Finally, which runs on
            ' both the success and the error path. The Catch block also calls it with True, so on
            ' error it runs twice.
            obj.F전표보호(cn1, False)

            For r = 0 To dt.Rows.Count - 1
                With dt.Rows(r)
                    sj1 = .Item("sj1")
                    bj1 = .Item("m_qty1")
                    bj2 = .Item("m_qty2")
                    js1 = .Item("sj_qty1")
                    js2 = .Item("sj_qty2")
                    mj3 = .Item("amount")
                    mj4 = .Item("amount2")
                    ms1 = .Item("vat_amount")
                    mj5 = .Item("amount_vat")
                    memo = .Item("m1")
                    ma8 = util.NullToStr(.Item("ma7"))
                    ma4 = util.NullToStr(.Item("ma1")) '매출차2번호
                    ma5 = util.NullToStr(.Item("ma4")) '매출차3번호
                    ma6 = util.NullToStr(.Item("ma5")) '매출차관계번호
                    ma1 = util.NullToStr(.Item("ma6")) '거래처번호


                    ' Each of the four blocks below resolves a target id from a source code. If
                    ' the code is missing in the target, the block copies the source master row,
                    ' whose key is the row's quantity field (here bj1), into the target. It then
                    ' repeats the lookup and gives up if the id is still 0.
                    ma7 = 0
                    If bj1 > 0 Then
                        bcmd.CommandText = "Select cje from TCJE where cje2=?"
                        bcmd.Parameters.Clear() : bcmd.Parameters.AddWithValue("@cje2", ma4)
                        ma7 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                        If ma7 = 0 Then
                            ' If the source table has no row with that key, dt1.Rows(0) throws an
                            ' exception, and the Catch block reports it.
                            da1 = New OleDb.OleDbDataAdapter("select * from tcje where cje=" & bj1, cn1)
                            dt1 = New DataTable
                            da1.Fill(dt1)
                            ' The max-key row is loaded only so the table carries the target
                            ' schema. That schema lets OleDbCommandBuilder generate the INSERT
                            ' used by Update.
                            da1 = New OleDb.OleDbDataAdapter("select * from tcje where cje=(select max(cje) from tcje)", cn2)
                            dt2 = New DataTable
                            cb = New OleDb.OleDbCommandBuilder(da1)
                            da1.Fill(dt2)
                            dr1 = dt2.NewRow

                            ' Every source column is copied by name into the new row, so the
                            ' target table must have at least the same column names.
                            For k1 As Integer = 0 To dt1.Columns.Count - 1
                                Dim fName As String = dt1.Columns.Item(k1).ColumnName
                                dr1.Item(fName) = dt1.Rows(0).Item(fName)
                            Next k1
                            dt2.Rows.Add(dr1)
                            da1.Update(dt2)
                            ' The repeat lookup reuses the @cje2 value still bound at the earlier
                            ' Parameters.Clear line. For it to succeed, the copied row must carry
                            ' a cje2 equal to ma4.
                            bcmd.CommandText = "Select cje from TCJE where cje2=?"
                            ma7 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                            If ma7 = 0 Then
                                If seq > 0 Then 전표라인삭제(mday, mjun, cn2)
                                MsgBox("차변계정번호가 존재하지 않습니다._Error_no=11", MsgBoxStyle.Critical, "거래처에 설정되지 않았음")
                                Return False
                            End If
                        End If
                    End If


                    ' This block handles the account category. It uses ma5 as the code and bj2 as
                    ' the source key.
                    ma2 = 0
                    If bj2 > 0 Then
                        bcmd.CommandText = "Select cje_bun from TCJE_bun where CJE_BUN2=?"
                        bcmd.Parameters.Clear() : bcmd.Parameters.AddWithValue("@cje_bun2", ma5)
                        ma2 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                        If ma2 = 0 Then
                            da1 = New OleDb.OleDbDataAdapter("select * from tcje_bun where cje_bun=" & bj2, cn1)
                            dt4 = New DataTable
                            da1.Fill(dt4)
                            da1 = New OleDb.OleDbDataAdapter("select  * from tcje_bun where cje_bun=(select max(cje_bun) from tcje_bun)", cn2)
                            dt5 = New DataTable
                            cb = New OleDb.OleDbCommandBuilder(da1)
                            da1.Fill(dt5)
                            dr1 = dt5.NewRow

                            For k1 As Integer = 0 To dt4.Columns.Count - 1
                                Dim fName As String = dt4.Columns.Item(k1).ColumnName
                                dr1.Item(fName) = dt4.Rows(0).Item(fName)
                            Next k1
                            dt5.Rows.Add(dr1)
                            da1.Update(dt5)
                            bcmd.CommandText = "Select cje_bun from TCJE_bun where CJE_BUN2=?"
                            ma2 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                            If ma2 = 0 Then
                                If seq > 0 Then 전표라인삭제(mday, mjun, cn2)
                                MsgBox("계정분류번호가 존재하지 않습니다.", MsgBoxStyle.Critical, "계정분류 문제")
                                Return False
                            End If

                        End If
                    End If


                    ' This block handles the relation table. It uses ma1 as the code and js2 as
                    ' the source key, and its id is written as jan1.
                    ma9 = 0
                    If js2 > 0 Then
                        bcmd.CommandText = "Select gwan_no from TGWAN where gwan_no2=?"
                        bcmd.Parameters.Clear() : bcmd.Parameters.AddWithValue("@gwan_no2", ma1)
                        ma9 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                        If ma9 = 0 Then
                            da1 = New OleDb.OleDbDataAdapter("select * from tgwan where gwan_no=" & js2, cn1)
                            dt8 = New DataTable
                            da1.Fill(dt8)
                            da1 = New OleDb.OleDbDataAdapter("select * from tgwan where gwan_no=(select max(gwan_no) from tgwan)", cn2)
                            dt3 = New DataTable
                            cb = New OleDb.OleDbCommandBuilder(da1)
                            da1.Fill(dt3)
                            dr1 = dt3.NewRow

                            For k1 As Integer = 0 To dt8.Columns.Count - 1
                                Dim fName As String = dt8.Columns.Item(k1).ColumnName
                                dr1.Item(fName) = dt8.Rows(0).Item(fName)
                            Next k1
                            dt3.Rows.Add(dr1)
                            da1.Update(dt3)
                            bcmd.CommandText = "Select gwan_no from TGWAN where gwan_no2=?"
                            ma9 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                            If ma9 = 0 Then
                                If seq > 0 Then 전표라인삭제(mday, mjun, cn2)
                                MsgBox("계정관계번호가 존재하지 않습니다.", MsgBoxStyle.Critical, "계정관계 문제")
                                Return False
                            End If
                        End If
                    End If


                    ' This block handles the partner. The copied row comes from tSupply in the
                    ' source, not from TSANG.
                    ma3 = 0
                    If js1 > 0 Then
                        bcmd.CommandText = "Select sang_no from TSANG where sang_no2=?"
                        bcmd.Parameters.Clear() : bcmd.Parameters.AddWithValue("@sang_no2", ma6)
                        ma3 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                        If ma3 = 0 Then

                            da1 = New OleDb.OleDbDataAdapter("select * from tSupply where sang_no=" + js1.ToString, cn1)
                            dt7 = New DataTable
                            da1.Fill(dt7)
                            da1 = New OleDb.OleDbDataAdapter("select * from TSANG where sang_no=(select max(sang_no) from TSANG)", cn2)
                            dt6 = New DataTable
                            cb = New OleDb.OleDbCommandBuilder(da1)
                            da1.Fill(dt6)
                            dr1 = dt6.NewRow
                            For k1 As Integer = 0 To dt7.Columns.Count - 1
                                Dim fName As String = dt7.Columns.Item(k1).ColumnName
                                dr1.Item(fName) = dt7.Rows(0).Item(fName)
                            Next k1
                            ' The copied m_no is replaced with the placeholder TMUJE id found or
                            ' created above.
                            dr1.Item("m_no") = m_no
                            dt6.Rows.Add(dr1)
                            da1.Update(dt6)
                            bcmd.CommandText = "Select sang_no from TSANG where sang_no2=?"
                            ma3 = Convert.ToInt32(util.NullToNum((bcmd.ExecuteScalar)))
                            If ma3 = 0 Then
                                '거래처가 없는 경우
                                If seq > 0 Then 전표라인삭제(mday, mjun, cn2)
                                MsgBox("코드번호가 존재하지 않습니다.", MsgBoxStyle.Critical, "거래처 문제")
                                Return False
                            End If
                        End If
                    End If
                End With

                ' When the TIO/적요합침 setting reads 0, ma7 is appended to the memo. For example,
                ' memo "A" and ma7 "B" give "A B". Any other value keeps the memo alone.
                If util.cfg숫자("TIO", "적요합침", "") = 0 Then
                    content = memo & " " & ma8
                Else
                    content = memo
                End If

                '== 전표 저장 
                chkCount = chkCount + 1
                seq = seq + 1
                ccmd.Parameters("@MDAY").Value = mday
                ccmd.Parameters("@mjun").Value = mjun
                ccmd.Parameters("@SEQ").Value = seq
                ' m_no takes the source sj1 value as is. The ids resolved above fill sj_no,
                ' inco_no, jan1 and jan2. A resolved id stays 0 when its quantity was not
                ' positive.
                ccmd.Parameters("@m_no").Value = sj1
                ccmd.Parameters("@sj_no").Value = ma3
                ccmd.Parameters("@inco_no").Value = ma7
                ccmd.Parameters("@CONTENT").Value = content
                ccmd.Parameters("@amount").Value = mj3
                ccmd.Parameters("@amount2").Value = mj4
                ccmd.Parameters("@vat").Value = ms1
                ccmd.Parameters("@amount_vat").Value = mj5
                ccmd.Parameters("@jan1").Value = ma9
                ccmd.Parameters("@jan2").Value = ma2
                ccmd.Parameters("@inco_amount").Value = 0
                ' The memo is decoded into the VB object and stamped with the current time. The
                ' re-encoded result is stored in seq3.
                VB.Decoding(memo)
                VB.TimeStamp = util.TimeStamp()
                ccmd.Parameters("@seq3").Value = VB.Encoding()
                ccmd.Parameters("@q").Value = 0
                ' The target table name ends with the first two characters of mday; for example, a
                ' value starting "08" writes to TIO_jun08. The column list has sixteen entries to
                ' match the sixteen parameters.
                ccmd.CommandText = "Insert into TIO_jun" & util.drLEFT(mday, 2) & "(MDAY,mjun,seq,m_no,sj_no,inco_no,content,amount,amount2,vat,amount_vat," + _
                          "jan1,jan2,inco_amount,seq3,q) values(" & util.REPL("?,", 15) & "?)"

                ccmd.ExecuteNonQuery()

            Next

            ' The header insert reuses ccmd with its parameters still attached, but all its values
            ' are written straight into the SQL text. ma7 and ma9 hold whatever the last processed
            ' row resolved. bg is still the object created before the loop, with no fields set
            ' here.
            oms = ccmd
            oms.CommandText = "insert into TIOSHEET (MDAY,gubun_d,JUN_NO,inco_no,jan1,Gbigo) " & _
            "values(" & util.YEAR4(mday) & "," & sheetNo & "," & mjun & "," & ma7 & "," & ma9 & ",'" & bg.Encoding() & "')"

            oms.ExecuteNonQuery()

            ' A fresh object with only the transfer flag set is encoded. It replaces the whole
            ' bigo2 value of the source record srcNo, which marks that record as transferred.
            bg = New GTIT_BIGO
            bg.원격전표전송 = "Y"
            acmd.CommandText = "Update 장려금파일 set bigo2='" & bg.Encoding() & "' where mnumber=" & srcNo
            acmd.ExecuteNonQuery()

        Catch ex As Exception
            ' The statements run without a transaction, so lines or master rows written before the
            ' exception remain in the target. The method returns False after the message.
            obj.F전표보호(cn1, True)
            MsgBox("전표작성 오류-1:" + ex.Message, MsgBoxStyle.Critical, "중요")
            Return False
        Finally
            ' Finally also runs after the Return False in Catch, so protection is always switched
            ' back on.
            obj.F전표보호(cn1, True)
        End Try

        ' These follow-up steps run only when the whole voucher was written without an exception.
        ' The log entry is keyed by mday and the source junNo.
        ILUTIL.F일결산표시(cn2, mday, False)
        MainUt.MISUCHECK("", util.drLEFT(mday, 5), cn2)
        MainUt.F작업로그기록(cn1, mday & " " & junNo, "전표-TIO-APCG", False, "", 0, "전표체크")
        Return True
    End Function '전표-APCG

    ' Removes the lines of voucher mjun already written to the target day table.
    Private Sub 전표라인삭제(ByVal mday As String, ByVal mjun As Integer, ByVal cn2 As OleDb.OleDbConnection)
        Dim dcmd As OleDb.OleDbCommand = cn2.CreateCommand
        dcmd.CommandText = "Delete from TIO_jun" & util.drLEFT(mday, 2) & " where mday=? and mjun=?"
        dcmd.Parameters.Add("@MDAY", OleDb.OleDbType.Integer).Value = mday
        dcmd.Parameters.Add("@mjun", OleDb.OleDbType.Integer).Value = mjun
        dcmd.ExecuteNonQuery()
    End Sub

#End Region


End Class
