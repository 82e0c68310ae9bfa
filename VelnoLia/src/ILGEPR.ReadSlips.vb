Imports dc = VelnoLia.modDeclare
Partial Public Class ILGEPR
	Inherits System.Windows.Forms.Form
    Private a거래처코드목록() As Int32

    Dim dv거래처 As System.Data.DataView

    Private wcu As System.Data.OleDb.OleDbCommandBuilder



    ''' <summary>
    ''' Returns False only when the slip fill fails; a failure in a later fill is not caught here
    ''' and propagates. Each call replaces ds and every view.
    ''' </summary>
    Public Function F전표읽기(ByVal ParamConn As System.Data.OleDb.OleDbConnection, Optional ByVal is이익계산 As Boolean = True) As Boolean
        Dim ls이월월 As String = drLEFT(MDAY1, 2)
        Dim sql As String
        Dim swhere1 As String
        '세금계산서 출력조건
        If cfg숫자("세금계산서인쇄") <= 1 And ck견적발수주인쇄.Checked = False Then
            ' This filter is added only when the setting is at most 1 and the checkbox is
            ' unchecked.
            swhere1 = " and seen<>4 "
        Else
            swhere1 = ""
        End If
        sql = "YM='" & ls이월월 & "' "
        Dim e As Exception
        sql = "select * from 전표 a where " & sql & " and 일자<='" & drLEFT(MDAY1, 5) & "' " & wcd & " " & swhere1
        ds = New System.Data.DataSet
        ap = New System.Data.OleDb.OleDbDataAdapter(sql, ParamConn)
        Try
            ap.Fill(ds, "전표")
        Catch e
            ' Stops before any view is rebuilt, so the views from an earlier call remain while ds
            ' is already a new DataSet.
            MsgBox(e.Message)
            Return False
        End Try

        dv전표 = New System.Data.DataView(ds.Tables("전표"))
        dv전표.RowStateFilter = DataViewRowState.CurrentRows

        ' This is a second view over the same rows, sorted so Find can look up slips by 전표번호.
        dv전표번호순 = New System.Data.DataView(ds.Tables("전표"))
        dv전표번호순.RowStateFilter = DataViewRowState.CurrentRows
        dv전표번호순.Sort = "전표번호"


        '이익계산
        If is이익계산 Then oDatePrice = New CDatePrice(ParamConn, MDAY1, wcd)

        '거래처타이틀
        sql = "select * from 거래처"
        ' ap is reused, so after the call it holds the carry-over adapter, not the slip adapter.
        ap = New System.Data.OleDb.OleDbDataAdapter(sql, ParamConn)
        ap.Fill(ds, "거래처")

        dv거래처 = New System.Data.DataView(ds.Tables("거래처"))
        dv거래처.RowStateFilter = DataViewRowState.CurrentRows
        dv거래처.Sort = "거래처"

        '거래처이월
        a거래처코드목록 = F매입처계정목록(ParamConn)

        sql = "select * from 거래처이월 where YM=" & drLEFT(MDAY1, 2)
        ap = New System.Data.OleDb.OleDbDataAdapter(sql, ParamConn)
        ap.Fill(ds, "거래처이월")

        dv거래처이월 = New System.Data.DataView(ds.Tables("거래처이월"))
        dv거래처이월.RowStateFilter = DataViewRowState.CurrentRows
        dv거래처이월.Sort = "거래처"

        '월계
        sql = "select * from 월계 where YM like '" & drLEFT(YEAR4(MDAY1), 7) & "__'"
        ' Each underscore in the LIKE pattern matches exactly one character, so only YM values two
        ' characters longer than the prefix are loaded.
        ap월계 = New System.Data.OleDb.OleDbDataAdapter(sql, ParamConn)
        ' The builder lets ap월계.Update write changes to 월계 back to the database, which needs a key
        ' column among the selected columns.
        wcu = New System.Data.OleDb.OleDbCommandBuilder(ap월계)
        ap월계.Fill(ds, "월계")

        dv월계 = New System.Data.DataView(ds.Tables("월계"))
        dv월계.RowStateFilter = DataViewRowState.CurrentRows
        dv월계.Sort = "YM"
        Return True
    End Function

End Class
