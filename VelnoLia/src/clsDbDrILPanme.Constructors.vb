Partial Public Class clsDbDrILPanme

    ''' <summary>
    ''' For the queries alone (ILDataTable, ILSelectDT, SetFromToDate): no sale rows are held.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Holds the rows of the sale to be saved (mILDt) for BeforeSave, SavePanmeData and
    ''' Delete입금전표.
    ''' </summary>
    Public Sub New(ByVal Dt As DataTable)
        mILDt = Dt
    End Sub

End Class
