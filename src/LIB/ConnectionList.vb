Namespace Global.LIB

    ''' <summary>
    ''' The stored connections, in the order of the store.
    ''' </summary>
    Public Class ConnectionList
        Inherits List(Of ConnectionStr)

        ''' <summary>
        ''' Reads the store afresh.
        ''' </summary>
        Public Shared Function GetConnectionList() As ConnectionList
            Dim list As New ConnectionList
            ConnectionStr._defaultKey = String.Empty
            For Each element As XElement In New Serialisation().Load().Elements("Connection")
                list.Add(New ConnectionStr(element))
            Next
            Return list
        End Function
    End Class
End Namespace
