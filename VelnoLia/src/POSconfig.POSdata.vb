Partial Public Class POSprint

    ''' <summary>
    ''' The work kinds (InWorkKind) whose invoice goes to mJi instead of mCust. The numbers are the
    ''' ones TIOSHEET tests for the same rule (22, 23, 28 and 31, TIOSHEET.Save and TIOSHEET.TaxClose); which name goes
    ''' with which number follows the order in which both lists are written.
    ''' </summary>
    Friend NotInheritable Class POSdata
        Friend Enum eTio As Integer
            온라인대리 = 22
            중간거래 = 23
            PC외상 = 28
            온라인대리품수 = 31
        End Enum
    End Class

End Class
