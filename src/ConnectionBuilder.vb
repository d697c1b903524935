' Shows a dialog where the user builds either a SQL Server connection string or an ODBC DSN
' string, one per navigator page, and hands the result back through BuildSQLConStr. That shared
' function creates the form, fills its fields from any existing string, shows it modally and
' returns MyConStr's output on OK. MyConStr reads whichever page is selected, and the test button
' and closing path both use it, so the string tested is the string returned. The _net field holds
' the chosen network library, kept in step with the combo through the NetworkLibrary property.
Imports [LIB]
Imports System.Text.RegularExpressions

Public Class ConnectionBuilder

    ''' <summary>
    ''' Starts as Net.na, which MyConStr treats as "add no Net= clause".
    ''' </summary>
    Private _net As Net = Net.na
    ''' <summary>
    ''' Private, so only code in this class can create the form; BuildSQLConStr is the one place
    ''' that does.
    ''' </summary>
    Private Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'set the combo
        cbNet.Text = "Default"
        ' Each display text here except "Default" matches a case in the NetworkLibrary setter;
        ' "Default" falls to Case Else and gives Net.na.
        cbNet.Items.Add("Default")
        cbNet.Items.Add("TCP/IP")
        cbNet.Items.Add("Name Pipes")
        cbNet.Items.Add("IPX/SPX")
        cbNet.Items.Add("Banyan Vines")
        cbNet.Items.Add("Via")
        cbNet.Items.Add("multiprotocol RPC")
        ' Lets the OK button close the modal dialog with DialogResult.OK, the value BuildSQLConStr
        ' checks.
        btnOK.DialogResult = Windows.Forms.DialogResult.OK

        'Populate ODBC Combobox
        For Each str As String In ODBCs.GetDsn
            ' The DSN names come from ODBCs.GetDsn, read once when the form is built.
            ODBCComboBox.Items.Add(str)
        Next
        Me.Icon = My.Resources.connection
    End Sub

#Region "Button test click"
    Private Sub btnTest_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnTest.Click

        ' Checks run in order server, user, database and stop at the first empty one; a field that
        ' passes has its error mark cleared. Password may be empty.
        If KryptonNavigator1.SelectedPage.Equals(SQLPage) Then
            If String.IsNullOrEmpty(cbServer.Text) Then
                Me.ErrorProvider1.SetError(cbServer, "ServerName is required")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(cbServer, "")
            End If
            If String.IsNullOrEmpty(txtUid.Text) Then
                Me.ErrorProvider1.SetError(txtUid, "User Id is required")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(txtUid, "")
            End If
            If String.IsNullOrEmpty(cbDatabase.Text) Then
                Me.ErrorProvider1.SetError(cbDatabase, "Database Name is required")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(cbDatabase, "")
            End If

            Try
                Dim Obj As New ConnectionStr With {._conString = MyConStr()}
                ' Whatever Ping returns, or the exception text, is appended to the status box
                ' instead of being raised.
                ShowStatus(Obj.Ping())
            Catch ex As Exception
                ShowStatus(ex.Message)

            End Try
        Else
            ' Only the DSN is required on the ODBC page; user and password may be empty.
            If String.IsNullOrEmpty(ODBCComboBox.Text) Then
                Me.ErrorProvider1.SetError(ODBCComboBox, "DSN Name is required")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(ODBCComboBox, "")
            End If
            Try
                ' The string tested is the one that OK returns.
                Dim Obj As New ConnectionStr With {._conString = MyConStr()}
                ShowStatus(Obj.Ping())
            Catch ex As Exception
                ShowStatus(ex.Message)

            End Try
        End If

    End Sub
#End Region

#Region "Buld Con str"

    ''' <summary>
    ''' Builds the string for the selected page and also updates _net through NetworkLibrary, so
    ''' calling it changes form state.
    ''' </summary>
    Private Function MyConStr() As String
        If KryptonNavigator1.SelectedPage.Equals(SQLPage) Then
            Dim Res As String
            'server 
            Res = String.Format("Server={0};Database={1};User ID={2};Password={3}", cbServer.Text.Trim(), cbDatabase.Text.Trim(), txtUid.Text.Trim(), txtPassword.Text.Trim())
            'timeout
            If txtTimeout.Text.Trim() <> "" Then
                ' Keeps only the first run of digits, e.g. "15 sec" gives ";Connect Timeout=15".
                Res = Res & ";Connect Timeout=" & Regex.Match(NZ(txtTimeout.Text.Trim(), 30), "[0-9]+").Value
            End If
            'Net
            If cbNet.Text <> "Default" Then
                ' Routes the combo text through the setter, e.g. "TCP/IP" sets dbmssocn and adds
                ' ";Net=dbmssocn", the enum member's name.
                Me.NetworkLibrary = cbNet.Text
                If _net <> Net.na Then
                    Res = Res & ";Net=" & _net.ToString()
                End If
            End If
            Return Res
        Else
            Dim Res As String
            Res = String.Format("dsn={0};uid={1};pwd={2};", ODBCComboBox.Text.Trim(), ODBCUIDTextBox.Text.Trim(), ODBCPWDTextBox.Text.Trim())
            ' Empty parts are removed, e.g. DSN "Sales" with no user or password gives
            ' "dsn=Sales;uid=;pwd=;" then "dsn=Sales;".
            Res = Res.Replace("pwd=;", String.Empty)
            Res = Res.Replace("uid=;", String.Empty)
            Return Res
        End If

    End Function

#End Region

#Region "Drop fill"
    Private Sub cbDatabase_DropDown(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cbDatabase.DropDown


        ' Listing databases needs a server and user to log in with; the database box itself may
        ' still be empty.
        If String.IsNullOrEmpty(cbServer.Text) Then
            Me.ErrorProvider1.SetError(cbServer, "ServerName is required")
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(cbServer, "")
        End If
        If String.IsNullOrEmpty(txtUid.Text) Then
            Me.ErrorProvider1.SetError(txtUid, "User Id is required")
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(txtUid, "")
        End If
        Try
            ' Unlike MyConStr, a Connect Timeout clause is always added here, and no Net clause
            ' is.
            Dim con As String = String.Format("Server={0};Database={1};User ID={2};Password={3};Connect Timeout={4}", cbServer.Text.Trim(), cbDatabase.Text.Trim(), txtUid.Text.Trim(), txtPassword.Text.Trim(), Regex.Match(NZ(txtTimeout.Text.Trim(), 30), "[0-9]+").Value)
            ' Each opening lists the databases of the server named now, not those of an earlier one.
            cbDatabase.Items.Clear()
            Using conn As New SqlClient.SqlConnection(con)
                conn.Open()
                ' The SqlClient "Databases" schema collection has one row per database, named in
                ' its database_name column.
                Dim dtTable As DataTable = conn.GetSchema("Databases")
                Dim dbname As String
                For Each row In dtTable.Rows
                    dbname = row("database_name").ToString()
                    If Not cbDatabase.Items.Contains(dbname) Then cbDatabase.Items.Add(dbname)
                Next
            End Using

        Catch ex As Exception
            ShowStatus(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Items are never cleared here, so each opening only adds servers not found before.
    ''' </summary>
    Private Sub cbServer_DropDown(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cbServer.DropDown

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dt As System.Data.DataTable
            Dim row As System.Data.DataRow
            Dim servername, instancename, instance As String

            ' Asks the network for visible SQL Server instances, which can take a while, hence the
            ' wait cursor.
            dt = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources

            For Each row In dt.Rows
                servername = row("ServerName").ToString
                instancename = row("InstanceName").ToString

                ' A default instance is listed by server name alone; a named one as
                ' "server\instance", the form a Server= value takes.
                If instancename = "" Then
                    If Not cbServer.Items.Contains(servername) Then
                        cbServer.Items.Add(servername)
                    End If
                Else
                    instance = servername & "\" & instancename
                    If Not cbServer.Items.Contains(instance) Then
                        cbServer.Items.Add(instance)
                    End If
                End If
            Next

        Catch ex As Exception
            ShowStatus(ex.Message)
        Finally
            ' Runs in Finally so the cursor is restored even when enumeration fails.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub


#End Region

#Region "Net "
    ''' <summary>
    ''' Maps between the combo's display text and the _net value; any value without a mapping reads
    ''' back as an empty string.
    ''' </summary>
    Public Property NetworkLibrary() As String
        Get
            Select Case _net
                Case Net.dbmssocn
                    Return "TCP/IP"
                Case Net.dbnmpntw
                    Return "Name Pipes"
                Case Net.dbmsspxn
                    Return "IPX/SPX"
                Case Net.Dbmsvinn
                    Return "Banyan Vines"
                Case Net.dbmsgnet
                    Return "Via"
                Case Net.dbmsrpcn
                    Return "multiprotocol RPC"
                Case Else
                    Return String.Empty
            End Select

        End Get
        Set(ByVal value As String)
            ' Unknown text, including "Default", resets _net to Net.na.
            Select Case value
                Case "TCP/IP"
                    _net = Net.dbmssocn
                Case "Name Pipes"
                    _net = Net.dbnmpntw
                Case "IPX/SPX"
                    _net = Net.dbmsspxn
                Case "Banyan Vines"
                    _net = Net.Dbmsvinn
                Case "Via"
                    _net = Net.dbmsgnet
                Case "multiprotocol RPC"
                    _net = Net.dbmsrpcn
                Case Else
                    _net = Net.na
            End Select
        End Set
    End Property
#End Region

#Region "Show infotmation"
    ''' <summary>
    ''' Throws if the user cancels, so callers get either a string or an exception, never an empty
    ''' result for a cancel.
    ''' </summary>
    Public Shared Function BuildSQLConStr(Optional ByVal ExistingConStr As String = "") As String
        Using oForm As New ConnectionBuilder
            ' A leading "dsn=" in any case selects the ODBC page; each key's value runs up to the
            ' next ";", and a missing key leaves its box empty, e.g. "DSN=Sales;uid=bob" gives DSN
            ' Sales, user bob, no password.
            If ExistingConStr.StartsWith("dsn=", StringComparison.OrdinalIgnoreCase) Then
                oForm.ODBCComboBox.Text = Regex.Match(ExistingConStr, "(?<=dsn\=)[^\;]+", RegexOptions.IgnoreCase).Value
                oForm.ODBCUIDTextBox.Text = Regex.Match(ExistingConStr, "(?<=uid\=)[^\;]+", RegexOptions.IgnoreCase).Value
                oForm.ODBCPWDTextBox.Text = Regex.Match(ExistingConStr, "(?<=pwd\=)[^\;]+", RegexOptions.IgnoreCase).Value
                oForm.KryptonNavigator1.SelectedPage = oForm.ODBCPage
            Else
                Dim _NetName, _Time As String
                _NetName = String.Empty
                _Time = String.Empty
                ConnectionStr.BreakDownConString(ExistingConStr, oForm.cbServer.Text, oForm.cbDatabase.Text, oForm.txtUid.Text, oForm.txtPassword.Text, _NetName, _Time)
                ' The Net value read back is matched against the enum member names, the same form
                ' MyConStr writes.
                Select Case _NetName
                    Case Net.dbmsgnet.ToString
                        oForm._net = Net.dbmsgnet
                    Case Net.dbmsrpcn.ToString
                        oForm._net = Net.dbmsrpcn
                    Case Net.dbmssocn.ToString
                        oForm._net = Net.dbmssocn
                    Case Net.dbmsspxn.ToString
                        oForm._net = Net.dbmsspxn
                    Case Net.Dbmsvinn.ToString
                        oForm._net = Net.Dbmsvinn
                    Case Net.dbnmpntw.ToString
                        oForm._net = Net.dbnmpntw
                    Case Else
                        oForm._net = Net.na
                End Select

                ' Selects the display text matching _net so the combo shows what was parsed.
                oForm.cbNet.SelectedItem = oForm.NetworkLibrary
                oForm.txtTimeout.Text = _Time
                oForm.KryptonNavigator1.SelectedPage = oForm.SQLPage
            End If


            Dim res As DialogResult = oForm.ShowDialog
            If res = Windows.Forms.DialogResult.OK Then
                ' Runs the test so its result is logged in the status box, but the string is
                ' returned whatever that result is.
                oForm.btnTest.PerformClick()
                Return oForm.MyConStr
            Else
                Throw New Exception("No Connection String is set")
            End If
        End Using

    End Function

    ''' <summary>
    ''' Appends rather than replaces, so messages from several tests and drop-downs pile up in
    ''' order.
    ''' </summary>
    Private Sub ShowStatus(ByVal str As Object)
        txtStatus.Text += str + Environment.NewLine
        txtStatus.Focus()
        txtStatus.ScrollToCaret()
    End Sub

#End Region


    ''' <summary>
    ''' Moves focus to the first field of the newly shown page.
    ''' </summary>
    Private Sub KryptonNavigator1_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonNavigator1.SelectedPageChanged

        If KryptonNavigator1.SelectedPage.Equals(SQLPage) Then
            cbServer.Focus()
        Else
            ODBCComboBox.Focus()
        End If

    End Sub
End Class
