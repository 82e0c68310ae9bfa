Imports System.Reflection
Imports VelnoLia

''' <summary>
''' The long-term care history window (J_History) and the card screen's lookups (J_LandefenCard1906), on the test's
''' own tables.
''' </summary>
Public Class CardHistoryTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    Private Const NP As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Private Shared Function Invoke(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, NP).Invoke(o, args)
    End Function

    ''' <summary>All records of the business are listed, each with its transfer status in the 전송상태 column.</summary>
    <Fact>
    Public Sub 이력은_전송상태를_제열에_보인다()
        Dim db = ProgramStart.Database
        ProgramStart.Run(db, "CREATE TABLE IF NOT EXISTS tblLongtermCareHistory (autokey INTEGER PRIMARY KEY, ProXcode TEXT, history TEXT, KangComy TEXT, KangMemType TEXT, KangUnm TEXT, KangKjno TEXT, KangHp TEXT, KangRate TEXT, KangChk TEXT, KangUcode TEXT)")
        ProgramStart.Run(db, "INSERT INTO tblLongtermCareHistory (ProXcode, history, KangComy, KangMemType, KangUnm, KangKjno, KangHp, KangRate, KangChk, KangUcode) VALUES ('48072', '2024.05.15', '20240515', '1Y', '김하나', '400101-2', '010-1', '3', '', 'U1')")
        Dim f As New J_History
        Try
            Invoke(f, "J_History_Load", Nothing, EventArgs.Empty)
            f.사업자번호Autokey = 48072
            Invoke(f, "btn모든내역_LinkClicked", Nothing, Nothing)
            Dim s = f.fp_Sheet1
            Assert.Equal(1, s.RowCount)
            Assert.Equal("김하나", s.Cells(0, 2).Text)
            Assert.Equal("[U1", s.Cells(0, 7).Text)
            Assert.Equal("전송상태", s.Columns(8).Label)
            Assert.Equal("가능", s.Cells(0, 8).Text)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
