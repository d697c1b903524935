Namespace Global.LIB

    ''' <summary>
    ''' One stored connection. Setting ConKey or ConString, as the grid does, stores the change;
    ''' the field _conString is set without storing it, until Save.
    ''' </summary>
    Public Class ConnectionStr

        Public _conString As String = String.Empty
        Private _conKey As String = String.Empty
        ' The key that the store holds this connection under, so that a changed key renames it.
        Private _storedKey As String = String.Empty
        ' An empty link cell can't be clicked, so the state holds a text before the first ping.
        Private _conState As String = "Test"
        Friend Shared _defaultKey As String = String.Empty

        Public Sub New()
        End Sub

        Friend Sub New(ByVal element As XElement)
            _conKey = CStr(element.Attribute("Key"))
            _storedKey = _conKey
            _conString = element.Value
            If CStr(element.Attribute("Default")) = "true" Then _defaultKey = _conKey
        End Sub

        Public Property ConKey() As String
            Get
                Return _conKey
            End Get
            Set(ByVal value As String)
                _conKey = value
                Save()
            End Set
        End Property

        Public Property ConString() As String
            Get
                Return _conString
            End Get
            Set(ByVal value As String)
                _conString = value
                Save()
            End Set
        End Property

        Public ReadOnly Property ConState() As String
            Get
                Return _conState
            End Get
        End Property

        Public ReadOnly Property IsDefault() As Boolean
            Get
                Return _storedKey <> String.Empty AndAlso _storedKey = _defaultKey
            End Get
        End Property

        ''' <summary>
        ''' Opens the connection, ODBC for a "dsn=" string, else SQL Server, and keeps the result.
        ''' </summary>
        Public Function Ping() As String
            Try
                If _conString.StartsWith("dsn=", StringComparison.OrdinalIgnoreCase) Then
                    Using con As New Odbc.OdbcConnection(_conString)
                        con.Open()
                    End Using
                Else
                    Using con As New SqlClient.SqlConnection(_conString)
                        con.Open()
                    End Using
                End If
                _conState = "Connected"
            Catch ex As Exception
                _conState = ex.Message
            End Try
            Return _conState
        End Function

        Private Shared Function FindConnection(ByVal store As XElement, ByVal key As String) As XElement
            Return store.Elements("Connection").FirstOrDefault(Function(element) CStr(element.Attribute("Key")) = key)
        End Function

        ''' <summary>
        ''' Stores this key with this string. A connection without a key is not stored.
        ''' </summary>
        Public Sub Save()
            If String.IsNullOrEmpty(_conKey) Then Exit Sub
            Dim serial As New Serialisation
            Dim store As XElement = serial.Load()
            Dim element As XElement = FindConnection(store, If(_storedKey = String.Empty, _conKey, _storedKey))
            If element Is Nothing Then
                element = New XElement("Connection")
                store.Add(element)
            End If
            element.SetAttributeValue("Key", _conKey)
            element.Value = _conString
            serial.Save(store)
            If _storedKey <> String.Empty AndAlso _storedKey = _defaultKey Then _defaultKey = _conKey
            _storedKey = _conKey
        End Sub

        ''' <summary>
        ''' Makes this connection the one default.
        ''' </summary>
        Public Sub SaveAsDefault()
            Dim serial As New Serialisation
            Dim store As XElement = serial.Load()
            For Each element As XElement In store.Elements("Connection")
                element.SetAttributeValue("Default", If(CStr(element.Attribute("Key")) = _storedKey, "true", Nothing))
            Next
            serial.Save(store)
            _defaultKey = _storedKey
        End Sub

#Region "Applications"
        Public Shared Function Get_PBS_Connection() As String
            Return GetAppsCon("C1PBS")
        End Function

        Public Shared Function Get_PSM_Connection() As String
            Return GetAppsCon("C1PSM")
        End Function

        Public Shared Function Get_PDU_Connection() As String
            Return GetAppsCon("C1PDU")
        End Function

        Public Shared Function Get_PIC_Connection() As String
            Return GetAppsCon("C1PIC")
        End Function

        ''' <summary>
        ''' The string stored for the application, empty when none is.
        ''' </summary>
        Private Shared Function GetAppsCon(ByVal appKey As String) As String
            Return If(CStr(New Serialisation().Load().Element(appKey)), String.Empty)
        End Function

        Public Shared Sub StoreDefaultCon(ByVal conString As String, ByVal appKey As String)
            Dim serial As New Serialisation
            serial.Save(serial.Load().InsertUpdate(New XElement(appKey, conString)))
        End Sub

        Public Shared Sub DeleteAppsCon(ByVal appKey As String)
            Dim serial As New Serialisation
            Dim store As XElement = serial.Load()
            store.Elements(appKey).Remove()
            serial.Save(store)
        End Sub
#End Region

        ''' <summary>
        ''' Splits a SQL Server string, as ConnectionBuilder writes it, into its values. A key that
        ''' the string lacks leaves its value as it was.
        ''' </summary>
        Public Shared Sub BreakDownConString(ByVal conString As String, ByRef server As String, ByRef database As String, ByRef uid As String, ByRef password As String, ByRef netName As String, ByRef timeout As String)
            For Each pair As String In conString.Split(";"c)
                Dim parts() As String = pair.Split(New Char() {"="c}, 2)
                If parts.Length < 2 Then Continue For
                Dim value As String = parts(1).Trim()
                Select Case parts(0).Trim().ToLowerInvariant()
                    Case "server"
                        server = value
                    Case "database"
                        database = value
                    Case "user id"
                        uid = value
                    Case "password"
                        password = value
                    Case "net"
                        netName = value
                    Case "connect timeout"
                        timeout = value
                End Select
            Next
        End Sub
    End Class
End Namespace
