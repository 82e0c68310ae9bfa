Option Strict Off
Option Explicit On

Partial Module ItemUT
    ''' <summary>
    ''' Clears the cell and sets the picture style, then loads an image from PHOTO if one is given,
    ''' or else from the first .jpg in sort order in the photo folder whose name is CODE2 or continues
    ''' it with a character that is not a letter or digit (A12 takes A12.jpg and A12-2.jpg, not
    ''' A120.jpg); if loading fails, the cell is left empty.
    ''' </summary>
    Public Sub PHOTO인식(ByVal fps As FarPoint.Win.Spread.SheetView, ByVal nRow As Integer, ByVal nCol As Integer, ByVal PHOTO As String, ByVal CODE2 As String)
        Dim pb As PictureBox
        Dim PHOTODIR As String = util.cfgRead("PHOTO", "", "").Trim
        ' The cell is cleared first so that a skipped or failed load leaves no old image behind.
        fps.Cells(nRow, nCol).Value = Nothing
        ' A value of 1 tiles the image and 2 draws it at normal size; any other value, including
        ' an unset one, stretches it.
        Dim nVal002 As Decimal = util.cfg숫자("전역", "IMG", "")
        If nVal002 = 1 Then
            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Tile
        ElseIf nVal002 = 2 Then
            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Normal
        Else
            util_Farpoint.ImgCell.Style = FarPoint.Win.RenderStyle.Stretch
        End If

        ' A non-empty PHOTO takes priority over the folder lookup, and it is passed through 임시인식
        ' before loading.
        If PHOTO.Trim.Length > 0 Then
            Try
                fps.Cells(nRow, nCol).CellType = util_Farpoint.ImgCell
                pb = New PictureBox
                pb.ImageLocation = 임시인식(PHOTO)
                pb.Load()
                fps.Cells(nRow, nCol).Value = pb.Image
            Catch ex As Exception
            End Try

        ElseIf PHOTODIR.Length > 0 And CODE2.Trim.Length > 0 Then
            ' Adds the trailing backslash that the directory path needs.
            If util.drRIGHT(PHOTODIR, 1) <> "\" Then PHOTODIR &= "\"

            Dim diTarget As New System.IO.DirectoryInfo(PHOTODIR)
            If diTarget.Exists Then
                Dim x As New ArrayList
                For Each fiDown As System.IO.FileInfo In diTarget.GetFiles(CODE2 & "*.jpg")
                    Dim sBase As String = System.IO.Path.GetFileNameWithoutExtension(fiDown.Name)
                    If sBase.StartsWith(CODE2, StringComparison.OrdinalIgnoreCase) AndAlso (sBase.Length = CODE2.Length OrElse Not Char.IsLetterOrDigit(sBase(CODE2.Length))) Then
                        x.Add(fiDown.FullName)
                    End If
                Next
                ' Sorting the full names makes the choice stable when several files match the code.
                x.Sort()
                If x.Count > 0 Then
                    ' The cell type is set before loading, so a failed load still leaves an empty
                    ' image cell.
                    fps.Cells(nRow, nCol).CellType = util_Farpoint.ImgCell
                    Try
                        pb = New PictureBox
                        pb.ImageLocation = x(0)
                        pb.Load()
                        fps.Cells(nRow, nCol).Value = pb.Image
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits the path on spaces, may prefix each piece with the 수정버전 setting, and returns only the
    ''' first resulting entry.
    ''' </summary>
    Private Function 임시인식(ByVal 경로 As String) As String
        Dim A1 As New ArrayList, A2() As String, I As Integer
        Dim 수정 As String = util.cfgRead("수정버전", "", "")
        A2 = util.drSPLIT(경로, " ", 0, 1000)
        A1 = New ArrayList
        For I = 0 To A2.Length - 1
            If util.drAT("upd", A2(I).ToLower, False) = 0 Then
                ' When 수정 contains a space, a space goes between it and the piece; otherwise the
                ' two are joined directly.
                If 수정.Length > 0 And util.drAT(" ", 수정, False) > 0 Then
                    A1.Add(수정 & " " & A2(I))
                ElseIf 수정.Length > 0 Then
                    A1.Add(수정 & A2(I))
                Else
                    A1.Add(A2(I))
                End If
            Else
                A1.Add(A2(I))
            End If
        Next
        ' Returns Nothing when the split yields no pieces.
        If A1.Count > 0 Then Return A1(0)
        Return Nothing
    End Function
End Module
