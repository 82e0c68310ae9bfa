Partial Public Class ItemGet

    ''' <summary>
    ''' The 24 price boxes that the automatic unit-price rule fills, at the rate indexes 1 to 24 of a자동계산식
    ''' (the order AutoInpr stores them in; index 0 is 입고가, 25 the digit setting).
    ''' </summary>
    Private ReadOnly Property _자동단가TB As TextBox()
        Get
            Return New TextBox() {tb입고가, tb출고A가, tb출고B가, tb소비가, tb출고C가, tb출고D가, tb출고E가, tb출고F가, tb출고G가, tb출고H가, tb출고I가, tb출고J가, tb출고K가, tb출고L가, tb출고M가, tb출고N가, tb출고O가, tb출고P가, tb출고Q가, tb출고R가, tb출고S가, tb출고T가, tb출고U가, tb출고V가, tb출고W가}
        End Get
    End Property

    ''' <summary>
    ''' The part-code list of 사료,농약 (combo index 3). No piece holds its pairs, so it offers only the
    ''' blank entry.
    ''' </summary>
    Private Sub xux()
        xsx = New ArrayList
        xsx.Add(New String() {"", ""})
    End Sub

    ''' <summary>
    ''' After the prices are shown, the margin labels follow them.
    ''' </summary>
    Private Sub xvx()
        TBDC율입력()
    End Sub

    ''' <summary>
    ''' Load's refresh of the weight fields and the option name: nothing in the pieces says more.
    ''' </summary>
    Private Sub xvu(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub xup(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Relayed_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The product card filled the boxes: the item counts as edited. Cancel leaves it as it was.
    ''' </summary>
    Private Sub EndEdit(ByVal sender As Object, ByVal e As System.EventArgs)
        입력값_TextChanged(sender, e)
    End Sub

    Private Sub SqlEdit(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub sbItemSerialData(ByVal s대분류명 As String)
    End Sub

    ''' <summary>
    ''' The cloud download finished: its marker goes, and the photos listed in lb품목사진 are shown again.
    ''' </summary>
    Private Sub 다운로드완료_사진업로드포함()
        System.IO.File.Delete(config.XDIR & "\다운로드완료_사진업로드포함.zd")
        xve()
    End Sub

End Class
