Imports VelnoLia

''' <summary>
''' VATMULTI, the screen that issues tax invoices for many selected rows at once: before anything is issued,
''' F출력처리 checks every selected row in turn (amounts, date written, buyer e-mail), and a row whose buyer e-mail is
''' not an address asks whether to go on.
''' </summary>
Public Class WebLookupAndVatTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The screen with two selected rows, as the search leaves them: the first written today with the given e-mail text
    ''' (its fourth ";" part is the buyer's address), the second written tomorrow, which the date check stops at with its
    ''' own message. The columns are found by the names F출력처리 asks for.
    ''' </summary>
    Private Function 두줄선택(ByVal 이메일 As String) As VATMULTI
        Dim f As New VATMULTI
        ProgramStart.SetField(f, "fpu", ProgramStart.Columns(f.Fp, 2, "선택", "공급", "세", "계", "작성일자", "이메일"))
        For Each c In {(0, config.x서버시계, 이메일), (1, config.x서버시계.AddDays(1), "")}
            f.FpS.Cells(c.Item1, 0).Value = True
            f.FpS.Cells(c.Item1, 1).Text = "1000"
            f.FpS.Cells(c.Item1, 2).Text = "100"
            f.FpS.Cells(c.Item1, 3).Text = "1100"
            f.FpS.Cells(c.Item1, 4).Text = util.DTOC4(c.Item2, False)
            f.FpS.Cells(c.Item1, 5).Text = c.Item3
        Next
        Return f
    End Function

    ''' <summary>Runs the checks of the e-mail run (allYes), answering the e-mail question with the given button; the messages shown.</summary>
    Private Function 발행점검(ByVal f As VATMULTI, ByVal 답 As DialogResult) As List(Of String)
        Dim seen As Integer = ProgramStart.Messages.Count
        ProgramStart.Answers("이메일주소체크") = 답
        Try
            ProgramStart.Invoke(f, "F출력처리", True, False)
        Finally
            ProgramStart.Answers.Remove("이메일주소체크")
        End Try
        Return ProgramStart.Messages.Skip(seen).ToList
    End Function

    ''' <summary>
    ''' Asked whether to go on past a row whose buyer e-mail is not an address, Yes goes on to the next row's checks
    ''' (which stop at its date) and No stops the run there.
    ''' </summary>
    <Fact>
    Public Sub 이메일이_틀린_행에서_계속하면_진행하고_아니오면_멈춘다()
        Dim f = 두줄선택("영업부;홍길동;;주소아님")
        Try
            Dim 예 = 발행점검(f, DialogResult.Yes)
            Assert.Contains(예, Function(m) m.StartsWith("이메일주소체크: 공급받는자 이메일 주소가 아닙니다. 행 1"))
            Assert.Contains(예, Function(m) m.Contains("미래의 작성일"))
            Dim 아니오 = 발행점검(f, DialogResult.No)
            Assert.Contains(아니오, Function(m) m.StartsWith("이메일주소체크: "))
            Assert.DoesNotContain(아니오, Function(m) m.Contains("미래의 작성일"))
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>A row whose buyer has no e-mail text at all gets the same question.</summary>
    <Fact>
    Public Sub 이메일이_없는_행도_계속할지_묻는다()
        Dim f = 두줄선택("")
        Try
            Assert.Contains(발행점검(f, DialogResult.No), Function(m) m.StartsWith("이메일주소체크: 공급받는자 이메일 주소가 아닙니다. 행 1"))
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
