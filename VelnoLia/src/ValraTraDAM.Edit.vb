Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class ValraTraDAM
    Inherits System.Windows.Forms.Form

    Private i항목번호 As Integer
    Private al항목번호 As ArrayList

    Private Sub bt항목추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt항목추가.Click '명함추가
        If cZZZZZ.dZbwI("13400") = False Then : Exit Sub
        End If

        Dim groupi As New MemberGtNew("CHAIN_LINK", 0)
        ' DbAppend returns the new entry number; zero or less means nothing was added, so the
        ' handler stops before touching the database.
        i항목번호 = groupi.DbAppend("")
        If i항목번호 <= 0 Then : Exit Sub
        End If

        Dim ocmm As OleDbCommand
        Dim ocnt As New OleDbConnection(Config.ConnStr)
        ocnt.Open()
        ocmm = ocnt.CreateCommand
        ocmm.CommandText = "Update CHAIN_LINK Set 거래처번호 = ?, 거래처명 = ?, 항목번호 = ?"
        ocmm.Parameters.AddWithValue("@거래처번호", dt거래처.Rows(0).Item("거래처번호"))
        ocmm.Parameters.AddWithValue("@거래처명", dt거래처.Rows(0).Item("거래처명"))
        ocmm.Parameters.AddWithValue("@항목번호", i항목번호)
        ocmm.ExecuteNonQuery()
        ocnt.Close()

        groupi = New MemberGtNew("CHAIN_CUST", i항목번호)
        ' This reads dt거래처.Rows(0), so dt거래처 must hold at least one row before this button is
        ' used.
        groupi.CHAIN_CUST항목추가 = CInt(dt거래처.Rows(0).Item("항목번호"))
        groupi.MinimizeBox = False
        groupi.ShowDialog()
        If groupi.DialogResult = Windows.Forms.DialogResult.OK Then
            groupi.Dispose()
            DB불러오기()
        Else
            ' A cancelled dialog would leave the appended entry behind, so it is removed again
            ' with p추가취소 set.
            Dim ogrp As New XBROW
            ogrp.p추가취소 = True
            Dim bgrp As Boolean = ogrp.F명함삭제(i항목번호)
        End If


    End Sub

    Private Sub bt수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정.Click '명함수정
        If cZZZZZ.dZbwI("13404") = True Then
            Exit Sub
        End If

        Dim 변경행 As Integer
        변경행 = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then
            Exit Sub
        End If
        ' Entries start at grid row 9, so active row 11 maps to al항목번호 item 2; rows before 9 or past
        ' the end of the list are rejected.
        If 변경행 - 9 < 0 Or 변경행 - 9 > al항목번호.Count - 1 Then
            MsgBox("입력항목이 존재하지 않습니다")
            Exit Sub
        End If
        ' An entry number of zero in al항목번호 is treated as no entry.
        i항목번호 = CInt(al항목번호.Item(변경행 - 9))
        If i항목번호 = 0 Then : MsgBox("입력항목이 존재하지 않습니다") : Exit Sub
        End If

        Dim groupi As New MemberGtNew("CHAIN_LINK", i항목번호)
        groupi.MinimizeBox = False
        groupi.ShowDialog()
        If groupi.DialogResult = Windows.Forms.DialogResult.OK Then
            groupi.Dispose()
            DB불러오기()
        End If

    End Sub

    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click '명함삭제
        If cZZZZZ.dZbwI("13408") = True Then
            Exit Sub
        End If

        Dim 변경행 As Integer
        변경행 = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then
            Exit Sub
        End If
        If 변경행 - 9 < 0 Or 변경행 - 9 > al항목번호.Count - 1 Then
            MsgBox("입력항목이 존재하지 않습니다")
            Exit Sub
        End If
        i항목번호 = CInt(al항목번호.Item(변경행 - 9))
        If i항목번호 = 0 Then : MsgBox("입력항목이 존재하지 않습니다") : Exit Sub
        End If


        Dim ogrp As New XBROW   '삭제
        ' Column 6 of the active row supplies the entry name used by the delete.
        ogrp.Now항목명 = CStr(fpS.Cells(변경행, 6).Value)
        Dim bgrp As Boolean = ogrp.F명함삭제(i항목번호)

        ' The list is refreshed only when the delete reports success.
        If bgrp = True Then : DB불러오기()
        End If


    End Sub

End Class
