' Stand-in for System.Data.Sql.SqlDataSourceEnumerator, whose GetDataSources throws
' NotImplementedException under Mono. It is compiled into the program, where its class takes the
' place of System.Data's. Like the real one, it asks the SQL Server Browser service: the byte 2,
' broadcast to UDP 1434; each server answers 5, a 2-byte length, then "Name;Value;" pairs for each
' of its instances, an instance ending in ";;".
Namespace Global.System.Data.Sql

    Public NotInheritable Class SqlDataSourceEnumerator

        Public Shared ReadOnly Property Instance As New SqlDataSourceEnumerator

        ''' <summary>
        ''' The servers that answer within a second: ServerName, InstanceName (blank for a default
        ''' instance), IsClustered and Version.
        ''' </summary>
        Public Function GetDataSources() As DataTable
            Dim table As New DataTable
            For Each column As String In {"ServerName", "InstanceName", "IsClustered", "Version"}
                table.Columns.Add(column)
            Next
            Using browser As New Net.Sockets.UdpClient With {.EnableBroadcast = True}
                browser.Client.ReceiveTimeout = 1000
                browser.Send({2}, 1, New Net.IPEndPoint(Net.IPAddress.Broadcast, 1434))
                Try
                    Do
                        Dim server As Net.IPEndPoint = Nothing
                        Dim answer() As Byte = browser.Receive(server)
                        If answer(0) <> 5 Then Continue Do
                        For Each group As String In Text.Encoding.ASCII.GetString(answer, 3, answer.Length - 3).Split(New String() {";;"}, StringSplitOptions.RemoveEmptyEntries)
                            Dim fields() As String = group.Split(";"c)
                            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                            For index As Integer = 0 To fields.Length - 2 Step 2
                                values(fields(index)) = fields(index + 1)
                            Next
                            table.Rows.Add(values("ServerName"), If(values("InstanceName") = "MSSQLSERVER", "", values("InstanceName")), values("IsClustered"), values("Version"))
                        Next
                    Loop
                Catch ex As Net.Sockets.SocketException
                    ' No more answers within the second.
                End Try
            End Using
            Return table
        End Function
    End Class
End Namespace
