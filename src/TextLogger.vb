' Collects timestamped log lines in one shared StringBuilder and writes them to disk only when
' Flush runs. Each Log overload appends one or two lines prefixed with the current time. Flush
' appends the buffered text to a daily file under the user's Documents folder and then starts a
' new buffer. The exception overload flushes straight away.
Imports System.Text

Imports System.IO

Public Class TextLogger
    Private Shared _content As StringBuilder = Nothing
    Private Shared _fileName As String = "Log.txt"

    ''' <summary>
    ''' Creates the buffer on first use, so Log and Text work before any Flush has run.
    ''' </summary>
    Private Shared Function Content() As StringBuilder
        If _content Is Nothing Then
            _content = New StringBuilder
        End If
        Return _content
    End Function

    Public Shared Sub Flush(Optional ByVal ProductCode As String = "Lanletec")
        Dim C = Text()
        ' An empty buffer creates no directory and no file.
        If String.IsNullOrEmpty(C) Then Exit Sub

        If String.IsNullOrEmpty(ProductCode) Then ProductCode = "Lanletec"
        With My.Computer.FileSystem
            Dim LogFilePath As String = .CombinePath(.SpecialDirectories.MyDocuments, ProductCode & "\Log")
            If Not .DirectoryExists(LogFilePath) Then
                .CreateDirectory(LogFilePath)
            End If
            ' ToSunDate gives yyyyMMdd, so each day gets its own file, and WriteAllText with True
            ' appends to it.
            LogFilePath = .CombinePath(LogFilePath, ToSunDate(Today) & "_" & _fileName)
            .WriteAllText(LogFilePath, C, True)
        End With
        ' The buffer is reset only after the write succeeds, so if the write throws, the lines are
        ' kept for the next Flush.
        _content = New StringBuilder
    End Sub

    Public Shared Function Text() As String
        Return Content.ToString
    End Function

    Public Shared Sub Log(ByVal msg As String)
        Content.AppendLine(Now.ToString & ": " & msg)
    End Sub

    Public Shared Sub Log(ByVal format As String, ByVal ParamArray [params] As Object())
        Content.AppendLine(Now.ToString & ": " & String.Format(format, [params]))
    End Sub

    Public Shared Sub Log(ByVal ex As Exception)
        Content.AppendLine(Now.ToString & ": " & ex.Message)
        Content.AppendLine(Now.ToString & ": " & ex.StackTrace)
        ' This always flushes with the default "Lanletec" product code.
        Flush()
    End Sub
End Class
