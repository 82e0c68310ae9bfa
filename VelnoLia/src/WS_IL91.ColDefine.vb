' Builds the column-name list and the matching list of ? placeholders for an INSERT from
' mCommand's parameters, so both come out in the same order and count.
Imports System.Data.OleDb

Partial Class WS_IL91
    ' INSERT 의 컬럼목록과 자리표(?) : mCommand 에 담긴 파라미터 순서대로
    Private ReadOnly Property ColDefine As cColDefine
        Get
            ' Each read wraps the current collection by reference, so parameters added later are
            ' included; with no parameters, both functions return empty strings.
            Return New cColDefine(mCommand.Parameters)
        End Get
    End Property

    Private Class cColDefine
        Private ReadOnly mParams As OleDbParameterCollection

        Public Sub New(ByVal params As OleDbParameterCollection)
            mParams = params
        End Sub

        '컬럼이름들 : a, b, c
        Public Function InsertColumnsNoPlus() As String
            Dim names As New List(Of String)
            For Each p As OleDbParameter In mParams
                names.Add(p.ParameterName)
            Next
            Return String.Join(", ", names)
        End Function

        '자리표들 : ?, ?, ?
        Public Function InsertColumnsOnlyPlus() As String
            Dim marks As New List(Of String)
            For Each p As OleDbParameter In mParams
                marks.Add("?")
            Next
            Return String.Join(", ", marks)
        End Function
    End Class
End Class
