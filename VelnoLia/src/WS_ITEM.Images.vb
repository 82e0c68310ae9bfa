Imports dr.dev
Imports dr.util
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing


Partial Public Class WS_ITEM
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

    Private Sub 품목사진보기(ByVal a As Object, ByVal b As EventArgs) Handles ctm품목사진보기.Click


        If lstItem.RowCount = 0 Then Exit Sub
        Dim iRow As Integer

        iRow = lstItem.ActiveRowIndex
        ' Reads the code from the active row's 품목코드 column. An empty cell converts to 0, which
        ' stops here with a message.
        Now품목코드 = CInt(lstItem.Cells(iRow, fpu품목.pos("품목코드", True, True)).Value)

        If Now품목코드 = 0 Then
            MsgBox("품목자료가 없습니다.")
            Exit Sub
        End If

        Dim sPhoto As String
        Dim sPhotoName As String
        Dim nStart As Integer
        Dim al As ArrayList

        sPhoto = CStr(ItemUT.ItemRead("사진명", Now품목코드, False, False))
        sPhotoName = CStr(ItemUT.ItemRead("품번", Now품목코드, False, False))
        Dim sc As String = util.cfgRead("사진경로", "", "")
        Dim slink As String = util.cfgRead("http경로", "", "")

        al = New ArrayList

        ' Stored photo names take priority. The folder is searched only when no photo names are
        ' stored and a part number exists.
        If sPhoto.Trim.Length > 0 Or sPhotoName.Trim.Length = 0 Then
            '사진명이 있거나, 품번이 없으면...
            Try
                ' A match on either marker jumps past list building. This leaves al empty, so the
                ' whole sPhoto string opens below as a single image.
                If drAT("São", sPhoto, False) > 0 Then GoTo ok

                If drAT("post", sPhoto.ToLower, False) > 0 Then
                    GoTo ok
                End If

                If slink.Length > 0 Then
                    Dim ar() As String
                    Dim i As Integer
                    ' Entries are separated by ",.,", and each one without "http" gets the
                    ' configured prefix. With prefix P, the list "a.jpg,.,b.jpg" becomes "Pa.jpg"
                    ' and "Pb.jpg".
                    ar = drSPLIT(sPhoto, ",.,", 0, 1000)
                    al = New ArrayList
                    For i = 0 To ar.Length - 1
                        If drAT("http", ar(i).ToLower, False) = 0 Then
                            al.Add(slink + ar(i))
                        Else
                            al.Add(ar(i))
                        End If

                    Next
                End If

ok:
            Catch ex As Exception

            End Try

            ' nStart is only ever set to 0, so the viewer always opens at the first image.
            If al.Count > 0 Then
                nStart = 0
            End If

        ElseIf sc.Trim.Length > 0 Then
            '사진경로가 있으면

            If drRIGHT(sc, 1) <> "\" Then
                sc = sc + "\"
            End If
            Dim dirs As System.IO.DirectoryInfo
            dirs = New System.IO.DirectoryInfo(sc)
            If dirs.Exists Then
                Dim item As System.IO.FileInfo

                al = New ArrayList
                Try
                    ' Takes every file whose name is the trimmed part number, or continues it with
                    ' a character that is not a letter or digit. Part A12 finds A12.jpg and
                    ' A12-2.png, but not A120.jpg. Sorting by full path orders
                    ' them by name, and an error keeps whatever was already collected.
                    Dim sKey As String = sPhotoName.Trim
                    For Each item In dirs.GetFiles(sKey + "*.*")
                        Dim sBase As String = System.IO.Path.GetFileNameWithoutExtension(item.Name)
                        If sBase.StartsWith(sKey, StringComparison.OrdinalIgnoreCase) AndAlso (sBase.Length = sKey.Length OrElse Not Char.IsLetterOrDigit(sBase(sKey.Length))) Then
                            al.Add(item.FullName)
                        End If
                    Next
                    al.Sort()
                Catch ex As Exception
                End Try
                If al.Count > 0 Then
                    nStart = 0
                End If

            End If

        Else
            ' Reached when no photo names are stored, a part number exists, but no folder is
            ' configured.
            SIGN("품목정보가 없습니다.", 1, "확인", True, False, True)
            Exit Sub
        End If


        Dim zi As ZoomImage
        ' A non-empty list wins; otherwise the raw sPhoto text is shown as one image. When both
        ' are empty, as when the folder is missing or holds no matching file, the not-found
        ' message appears.
        If al.Count > 0 Then
            zi = New ZoomImage(al, nStart)
            zi.ShowDialog()
        ElseIf sPhoto.Length > 0 Then
            zi = New ZoomImage(sPhoto)
            zi.Text = sPhoto
            zi.ShowDialog()
        Else
            SIGN("품목정보가 없습니다.", 1, "확인", True, False, True)
        End If
    End Sub

    Private Sub 클라우드이미지관리(ByVal a As Object, ByVal b As EventArgs) Handles ctm클라우드이미지관리.Click
        ' No row or item code is passed along.
        menuGO.클라우드이미지관리()

    End Sub
End Class
