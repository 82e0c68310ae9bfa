Imports System.Data.SqlClient
Imports System.Web
Imports Microsoft.Win32


Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills xsx only by appending literal pairs. It reads no input and has no branches, so every
    ''' call yields the same list in the same order.
    ''' </summary>
    Private Sub xuu()

        ' A new ArrayList replaces any earlier one, so calling this twice leaves one copy of the
        ' table rather than doubling it.
        xsx = New System.Collections.ArrayList
        ' ArrayList stores each array as Object, so a reader must cast an entry back to String()
        ' before indexing element 0 or 1.
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"㈩", ""})
        xsx.Add(New String() {"〇", ""})
        xsx.Add(New String() {"㎰", ""})
        xsx.Add(New String() {"㎞", ""})
        xsx.Add(New String() {"㎡", ""})
        xsx.Add(New String() {"㏄", ""})
        xsx.Add(New String() {"㎤", ""})
        xsx.Add(New String() {"㏊", ""})
        xsx.Add(New String() {"㎈", ""})
        xsx.Add(New String() {"㎉", ""})
        xsx.Add(New String() {"㎊", ""})
        xsx.Add(New String() {"㎎", ""})
        xsx.Add(New String() {"㎏", ""})
        xsx.Add(New String() {"㎷", ""})
        xsx.Add(New String() {"％", ""})
        ' This entry and the next are the only ones whose second element is an underscore.
        xsx.Add(New String() {"％･", "_"})
        xsx.Add(New String() {"％", "_"})
        xsx.Add(New String() {"㎨", ""})
        xsx.Add(New String() {"㎸", ""})
        xsx.Add(New String() {"㎿", ""})
        xsx.Add(New String() {"㎹", ""})
        xsx.Add(New String() {"㌩", ""})
        xsx.Add(New String() {"㎳", ""})
        ' ArrayList keeps repeated first elements such as this one as separate entries, each at
        ' its own position.
        xsx.Add(New String() {"㎰", ""})
        xsx.Add(New String() {"㎵", ""})
        xsx.Add(New String() {"㎛", ""})
        xsx.Add(New String() {"㎘", ""})
        xsx.Add(New String() {"㎱", ""})
        xsx.Add(New String() {"㎑", ""})
        xsx.Add(New String() {"㎲", ""})
        xsx.Add(New String() {"㎍", ""})
        xsx.Add(New String() {"㎧", ""})
        xsx.Add(New String() {"㏋", ""})
        xsx.Add(New String() {"㌦", ""})
        xsx.Add(New String() {"㌧", ""})
        xsx.Add(New String() {"㌢", ""})
        xsx.Add(New String() {"㍱", ""})
        xsx.Add(New String() {"㍼", ""})
        xsx.Add(New String() {"㍻", ""})
        xsx.Add(New String() {"㎜", ""})
        xsx.Add(New String() {"㏌", ""})
        xsx.Add(New String() {"㏍", ""})
        xsx.Add(New String() {"㌍", ""})
        xsx.Add(New String() {"㌔", ""})
        xsx.Add(New String() {"㌶", ""})
        xsx.Add(New String() {"㍑", ""})
        xsx.Add(New String() {"㍗", ""})
        xsx.Add(New String() {"㌍", ""})
        xsx.Add(New String() {"㌘", ""})
        xsx.Add(New String() {"㌣", ""})
        xsx.Add(New String() {"㌃", ""})
        xsx.Add(New String() {"㌶", ""})
        xsx.Add(New String() {"㍍", ""})
        xsx.Add(New String() {"㌻", ""})
        xsx.Add(New String() {"㌘", ""})
        xsx.Add(New String() {"㌦", ""})
        xsx.Add(New String() {"㌣", ""})
        xsx.Add(New String() {"㌫", ""})
        xsx.Add(New String() {"㍍", ""})
        xsx.Add(New String() {"㌣", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        xsx.Add(New String() {"", ""})
        ' This is the last Add, so xsx ends with 85 entries, at indexes 0 to 84.
        xsx.Add(New String() {"", ""})
    End Sub

End Class
