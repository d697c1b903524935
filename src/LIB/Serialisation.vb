Namespace Global.LIB

    ''' <summary>
    ''' The store of the connections and of the applications' assignments: one XML file, under the
    ''' product folder in the user's application data.
    ''' </summary>
    Public Class Serialisation

        Public Shared ReadOnly Property FileName As String
            Get
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Lanletec", "Connections.xml")
            End Get
        End Property

        ''' <summary>
        ''' The store, empty while its file does not exist yet.
        ''' </summary>
        Public Function Load() As XElement
            If Not File.Exists(FileName) Then Return New XElement("Connections")
            Return XElement.Load(FileName)
        End Function

        Public Sub Save(ByVal store As XElement)
            Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            store.Save(FileName)
        End Sub
    End Class
End Namespace
