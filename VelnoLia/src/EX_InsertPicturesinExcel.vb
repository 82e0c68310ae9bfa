Imports System
Imports System.Drawing

Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports dz
Imports Excel


Public Class EX_InsertPicturesinExcel
    ''' <summary>
    ''' Builds one 1000x200 bitmap with the barcode in the top 100 pixels and the text drawn from
    ''' y=100 down, then saves the workbook to a temporary path and copies it back over the source
    ''' file.
    ''' </summary>
    Public Sub Barcode(ByVal p엑셀원본파일 As String, ByVal p바코드 As String)
        Dim old파일 As String = XDIR & "0000.png"
        Dim new파일 As String = XDIR & "0001.png"

        Dim image As Bitmap = New Bitmap(1000, 200)
        Dim graphics As Graphics = Graphics.FromImage(image)
        Dim font As Font = New Font("굴림", 50, FontStyle.Regular, GraphicsUnit.Point)

        ' Gets the bitmap's Graphics and the band from 0,0 to 1000x100, the same Graphics the text
        ' is drawn with next.
        BarCodeFunctions.Print128(p바코드, graphics, 0, 0, 1000, 100, False, Nothing, "Arial", ".", ".")

        graphics.DrawString(p바코드, font, Brushes.Black, 40, 100)
        image.Save(new파일, System.Drawing.Imaging.ImageFormat.Png)
        font.Dispose() : graphics.Dispose() : image.Dispose()

        Try
            ' File.Delete does not throw on a missing file, so only a locked or inaccessible file
            ' stops the method, and it stops before Excel starts.
            IO.File.Delete(old파일)
        Catch ex As Exception
            MsgBox("지울수 없습니다.")
            Exit Sub
        End Try

        ' The picture is placed at the top-left at 100x30 points, so the 1000x200 image is scaled
        ' down.
        F그림넣어저장(p엑셀원본파일, new파일, 0, 0, 100, 30, old파일)

        Try
            ' The source is deleted first because File.Copy without overwrite throws when the
            ' target exists.
            IO.File.Delete(p엑셀원본파일)
            IO.File.Copy(old파일, p엑셀원본파일)
        Catch ex As Exception
            MsgBox("지울수 없습니다.")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same open, insert, save and copy-back order as Barcode, with a fixed picture at
    ''' 50,50 sized 300x45.
    ''' </summary>
    Public Sub go(ByVal c파일 As String)
        Dim 파일 As String = XDIR & "0000.xls"
        Try
            IO.File.Delete(파일)
        Catch ex As Exception
            MsgBox("지울수 없습니다.")
            Exit Sub
        End Try

        F그림넣어저장(c파일, "D:\A0.jpg", 50, 50, 300, 45, 파일)

        Try
            IO.File.Delete(c파일)
            IO.File.Copy(파일, c파일)
        Catch ex As Exception
            MsgBox("지울수 없습니다.")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Opens the workbook, puts the picture on its first sheet, not linked but saved with the
    ''' sheet, and saves the workbook under p저장파일. Excel is quit and its objects released also
    ''' when a step throws; the error then goes to the caller.
    ''' </summary>
    Private Sub F그림넣어저장(ByVal p엑셀파일 As String, ByVal p그림파일 As String, ByVal pLeft As Single, ByVal pTop As Single,
                            ByVal pWidth As Single, ByVal pHeight As Single, ByVal p저장파일 As String)
        Dim xls As New Excel.Application
        Dim book As Excel.Workbook = Nothing
        Dim sheet As Excel.Worksheet = Nothing
        Try
            book = xls.Workbooks.Open(p엑셀파일)
            sheet = book.Worksheets(1)
            sheet.Shapes.AddPicture(p그림파일, Office.MsoTriState.msoFalse, Office.MsoTriState.msoCTrue, pLeft, pTop, pWidth, pHeight)
            sheet.SaveAs(p저장파일)
            book.Close()
        Catch
            If book IsNot Nothing Then book.Close(False)
            Throw
        Finally
            xls.Quit()

            ' Releases the COM references after Quit so the Excel process can exit.
            F개체해제(xls) : F개체해제(book) : F개체해제(sheet)
        End Try
    End Sub

    Private Sub F개체해제(ByVal a As Object)

        Try
            ' ReleaseComObject throws when a is not a COM object; that error is swallowed, and
            ' GC.Collect runs either way.
            ReleaseComObject(a)
            a = Nothing
        Catch ex As Exception
            a = Nothing
        Finally
            GC.Collect()
        End Try

    End Sub

    Shared Function GetPhoto(ByVal filePath As String) As Byte()
        Dim photo As Byte()
        Dim stream As New IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read)
        Dim reader As New IO.BinaryReader(stream)

        ' One ReadBytes call sized by the stream length returns the whole file; CInt throws for
        ' files of 2 GB or more.
        photo = reader.ReadBytes(CInt(stream.Length))

        reader.Close()
        stream.Close()
        Return photo
    End Function

End Class
