''' <summary>
''' The base of the tests that drive the forms: each test has a store of its own; the ODBC DSN and
''' the SQL Server stand-in are shared. A modal dialog is answered from a timer that its loop runs.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Const Dsn As String = "TellaDexTest"
    Protected Shared ReadOnly SqlServer As String
    Private ReadOnly _timers As New List(Of Timer)
    Private _failure As Exception

    Shared Sub New()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        File.WriteAllText(Path.Combine(folder, "odbc.ini"), String.Format("[{0}]{1}Driver=SQLite3{1}Database={2}{1}", Dsn, vbLf, Path.Combine(folder, "test.db")))
        Environment.SetEnvironmentVariable("ODBCINI", Path.Combine(folder, "odbc.ini"))
        Dim free As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, System.Net.IPEndPoint).Port
        free.Stop()
        Dim server As New Threading.Thread(Sub() SqlServerStandIn.Main({port.ToString(), "sa=secret", "master,Sales"})) With {.IsBackground = True}
        server.Start()
        SqlServer = "127.0.0.1," & port
    End Sub

    Protected Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName)
        AddHandler Application.ThreadException, AddressOf Failed
    End Sub

    ' An exception that the message loop catches fails the test, instead of showing its dialog.
    Private Sub Failed(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        _failure = e.Exception
    End Sub

    Protected Shared Sub Store(ByVal key As String, ByVal conString As String)
        Dim con As New ConnectionStr With {.ConKey = key, .ConString = conString}
    End Sub

    Protected Shared Function OpenConfigurator() As Configurator
        Dim form As New Configurator
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Calls answer with the first visible form of type T, and of that title if one is given, once
    ''' one shows; a failed answer closes the form and fails the test.
    ''' </summary>
    Protected Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T), Optional ByVal title As String = Nothing)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(form) form.Visible AndAlso (title Is Nothing OrElse form.Text = title))
                                   If shown Is Nothing Then Exit Sub
                                   timer.Stop()
                                   Try
                                       answer(shown)
                                   Catch ex As Exception
                                       _failure = ex
                                       shown.Close()
                                   End Try
                               End Sub
        _timers.Add(timer)
        timer.Start()
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On... method.
    ''' </summary>
    Protected Shared Sub Raise(ByVal control As Object, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    Protected Shared Sub ClickCell(ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer)
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(grid.Columns(column).Index, row))
    End Sub

    ''' <summary>
    ''' Clicks a cell, then types text and Tab as the message loop hands on a user's keys: the first
    ''' key starts the edit, the characters go to the editing box, Tab to the grid's key handling.
    ''' </summary>
    Protected Shared Sub TypeInto(ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer, ByVal text As String)
        ClickAt(grid, column, row)
        TypeThenTab(grid, text)
    End Sub

    Protected Shared Sub ClickAt(ByVal grid As DataGridView, ByVal column As String, ByVal row As Integer)
        Dim cell As Rectangle = grid.GetCellDisplayRectangle(grid.Columns(column).Index, row, False)
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)
        Raise(grid, "OnMouseDown", click)
        Raise(grid, "OnMouseUp", click)
    End Sub

    Protected Shared Sub TypeThenTab(ByVal grid As DataGridView, ByVal text As String)
        Const WM_KEYDOWN As Integer = &H100, WM_CHAR As Integer = &H102
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        wndProc.Invoke(grid, {Message.Create(grid.Handle, WM_KEYDOWN, New IntPtr(AscW(Char.ToUpper(text(0)))), IntPtr.Zero)})
        For Each character As Char In text
            wndProc.Invoke(grid.EditingControl, {Message.Create(grid.EditingControl.Handle, WM_CHAR, New IntPtr(AscW(character)), IntPtr.Zero)})
        Next
        grid.EditingControl.PreProcessMessage(Message.Create(grid.EditingControl.Handle, WM_KEYDOWN, New IntPtr(Keys.Tab), IntPtr.Zero))
    End Sub

    Protected Shared Function RowKeys(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(row) Not row.IsNewRow).Select(Function(row) CStr(row.Cells("ConKeyDataGridViewTextBoxColumn").Value)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Failed
        For Each timer As Timer In _timers
            timer.Dispose()
        Next
        If _failure IsNot Nothing Then Throw New Exception("A dialog's answer or the message loop failed", _failure)
    End Sub
End Class
