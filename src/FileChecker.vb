''' <summary>
''' Records database and table pairs as "database|table" strings in a list and reports whether a
''' pair was added; adding a pair twice stores it twice, and Clear forgets all pairs.
''' </summary>
Public Class FileChecker
    Dim _list As New List(Of String)

    Private Function GetKey(ByVal database As String, ByVal table As String) As String
        Return String.Format("{0}|{1}", database, table)
    End Function

    Public Sub Add(ByVal database As String, ByVal table As String)
        _list.Add(GetKey(database, table))
    End Sub

    Public Sub Clear()
        _list.Clear()
    End Sub

    Public Function IsExists(ByVal database As String, ByVal table As String) As Boolean
        Return _list.Contains(GetKey(database, table))
    End Function
End Class
