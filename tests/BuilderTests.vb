Public Class BuilderTests
    Inherits FormTest

    ''' <summary>
    ''' Opens the builder from the first row's Build cell and answers it with answer.
    ''' </summary>
    Private Function Build(ByVal conString As String, ByVal answer As Action(Of ConnectionBuilder)) As Configurator
        ' The string is stored before the configurator opens so that it loads as row 0, and the
        ' answer is registered before the click because the builder shows during ClickCell. The
        ' caller disposes the returned form.
        Store("Main", conString)
        WhenShown(answer)
        Dim form As Configurator = OpenConfigurator()
        ClickCell(form.KDGV, "Build", 0)
        Return form
    End Function

    <Fact>
    Public Sub OkWritesTheBuiltStringIntoTheRowFromTheSqlPage()
        Dim filled As String = Nothing
        Using form As Configurator = Build("Server=old;Database=Sales;User ID=sa;Password=secret;Connect Timeout=7",
                                           Sub(builder)
                                               ' All loaded values are joined with "|" so that one
                                               ' assertion checks that the string was parsed onto
                                               ' the SQL page, timeout included.
                                               filled = String.Join("|", builder.KryptonNavigator1.SelectedPage.Name, builder.cbServer.Text, builder.cbDatabase.Text, builder.txtUid.Text, builder.txtPassword.Text, builder.txtTimeout.Text)
                                               builder.cbServer.Text = SqlServer
                                               builder.btnOK.PerformClick()
                                           End Sub)
            ' Only the server changes, so the built string is the original with Server replaced
            ' and every other pair in the same order.
            Dim built As String = String.Format("Server={0};Database=Sales;User ID=sa;Password=secret;Connect Timeout=7", SqlServer)
            Assert.Equal("SQLPage|old|Sales|sa|secret|7", filled)
            Assert.Equal("Connection Setup Created", form.myStatus.Text)
            Assert.Equal(built, form.KDGV("ConStringDataGridViewTextBoxColumn", 0).Value)
            Assert.Equal(built, ConnectionList.GetConnectionList()(0).ConString)
        End Using
    End Sub

    <Fact>
    Public Sub BuildOnTheNewRowKeepsTheBuiltRowForTheKeyTypedAfter()
        ' The stored row takes index 0, so the new row clicked next is index 1.
        Store("Old", "dsn=a")
        WhenShown(Sub(builder As ConnectionBuilder)
                      builder.KryptonNavigator1.SelectedPage = builder.ODBCPage
                      builder.ODBCComboBox.Text = Dsn
                      builder.btnOK.PerformClick()
                  End Sub)
        Using form As Configurator = OpenConfigurator()
            ClickAt(form.KDGV, "Build", form.KDGV.NewRowIndex)
            ' A second Build on that row, now an ordinary row, must not add another: three rows
            ' remain, namely the stored one, the built one and the new-row placeholder.
            ClickCell(form.KDGV, "Build", 1)
            Assert.Equal(3, form.KDGV.Rows.Count)
            Assert.Equal("dsn=TellaDexTest;", form.KDGV("ConStringDataGridViewTextBoxColumn", 1).Value)
            TypeInto(form.KDGV, "ConKeyDataGridViewTextBoxColumn", 1, "Built")
        End Using
        ' This is checked after the form is disposed, and the built string must be found under the
        ' key typed after building, not under an empty key.
        Assert.Equal("dsn=TellaDexTest;", ConnectionList.GetConnectionList().Single(Function(con) con.ConKey = "Built").ConString)
    End Sub

    <Fact>
    Public Sub AnOdbcRowOpensOnTheOdbcPageAndClosingLeavesTheRow()
        Dim filled As String = Nothing
        Using form As Configurator = Build("dsn=Sales;uid=sa", Sub(builder)
                                                                   ' The password box stays empty because the string
                                                                   ' has no password pair.
                                                                   filled = String.Join("|", builder.KryptonNavigator1.SelectedPage.Name, builder.ODBCComboBox.Text, builder.ODBCUIDTextBox.Text, builder.ODBCPWDTextBox.Text)
                                                                   builder.Close()
                                                               End Sub)
            Assert.Equal("ODBCPage|Sales|sa|", filled)
            ' Closing without OK leaves both the status and the stored string untouched.
            Assert.Equal("No Connection String is set", form.myStatus.Text)
            Assert.Equal("dsn=Sales;uid=sa", ConnectionList.GetConnectionList()(0).ConString)
        End Using
    End Sub

    <Fact>
    Public Sub TestFlagsEachEmptyBoxThenShowsThePing()
        Dim errors As New List(Of String)
        Dim status As String = Nothing
        Using form As Configurator = Build("", Sub(builder)
                                                   ' Each click of Test with the current box empty
                                                   ' records that box's error, and filling it with "x"
                                                   ' lets the next click reach the next check. The
                                                   ' expected list therefore fixes the order server,
                                                   ' user, database.
                                                   For Each box As Control In {builder.cbServer, builder.txtUid, builder.cbDatabase}
                                                       builder.btnTest.PerformClick()
                                                       errors.Add(builder.ErrorProvider1.GetError(box))
                                                       box.Text = "x"
                                                   Next
                                                   builder.KryptonNavigator1.SelectedPage = builder.ODBCPage
                                                   builder.btnTest.PerformClick()
                                                   errors.Add(builder.ErrorProvider1.GetError(builder.ODBCComboBox))
                                                   ' With a DSN filled in, the ODBC page's test
                                                   ' succeeds and writes "Connected" plus a new line to
                                                   ' the status.
                                                   builder.ODBCComboBox.Text = Dsn
                                                   builder.btnTest.PerformClick()
                                                   status = builder.txtStatus.Text
                                                   builder.Close()
                                               End Sub)
        End Using
        Assert.Equal({"ServerName is required", "User Id is required", "Database Name is required", "DSN Name is required"}, errors)
        Assert.Equal("Connected" & Environment.NewLine, status)
    End Sub

    <Fact>
    Public Sub TestPingsTheSqlServerAndShowsALoginError()
        Dim status As String = Nothing
        Using form As Configurator = Build(String.Format("Server={0};Database=Sales;User ID=sa;Password=secret", SqlServer),
                                           Sub(builder)
                                               builder.btnTest.PerformClick()
                                               builder.txtPassword.Text = "wrong"
                                               ' The second test, run with a wrong password, has to
                                               ' fail.
                                               builder.btnTest.PerformClick()
                                               status = builder.txtStatus.Text
                                               builder.Close()
                                           End Sub)
        End Using
        ' StartsWith shows that the status keeps the first result and appends the second, and the
        ' rest of the server's message is left unchecked.
        Assert.StartsWith("Connected" & Environment.NewLine & "Login failed for user 'sa'.", status)
    End Sub

    <Fact>
    Public Sub TheDatabaseDropDownListsTheServersDatabases()
        Dim databases As String() = Nothing
        Using form As Configurator = Build(String.Format("Server={0};Database=;User ID=sa;Password=secret", SqlServer),
                                           Sub(builder)
                                               ' Raising OnDropDown makes the box fill its items
                                               ' from the server named in the string, even though
                                               ' the string's Database is empty.
                                               Raise(builder.cbDatabase, "OnDropDown", EventArgs.Empty)
                                               databases = builder.cbDatabase.Items.Cast(Of String)().ToArray()
                                               builder.Close()
                                           End Sub)
        End Using
        Assert.Equal({"master", "Sales"}, databases)
    End Sub

    <Fact>
    Public Sub TheServerDropDownListsTheServersThatAnswerAndTheirDatabases()
        ' The instance is listed as machine\instance, which is how the Browser answer names it.
        Dim standIn As String = Environment.MachineName & "\SQLSTANDIN"
        Dim servers As String() = Nothing
        Dim databases As String() = Nothing
        Using form As Configurator = Build("Server=;Database=;User ID=sa;Password=secret",
                                           Sub(builder)
                                               Raise(builder.cbServer, "OnDropDown", EventArgs.Empty)
                                               servers = builder.cbServer.Items.Cast(Of String)().ToArray()
                                               ' Selecting the listed server must be enough for the
                                               ' database drop-down to reach it by instance name
                                               ' rather than by port.
                                               builder.cbServer.SelectedItem = standIn
                                               Raise(builder.cbDatabase, "OnDropDown", EventArgs.Empty)
                                               databases = builder.cbDatabase.Items.Cast(Of String)().ToArray()
                                               builder.Close()
                                           End Sub)
        End Using
        ' Contains is used because other servers answering the broadcast may also be listed.
        Assert.Contains(standIn, servers)
        Assert.Equal({"master", "Sales"}, databases)
    End Sub

    <Fact>
    Public Sub TheDsnDropDownListsTheOdbcDataSources()
        Dim dsns As String() = Nothing
        Using form As Configurator = Build("dsn=x", Sub(builder)
                                                        ' The DSN list is read without raising a drop-down,
                                                        ' so it has to be filled when the builder opens.
                                                        ' Other data sources may exist as well, hence
                                                        ' Contains.
                                                        dsns = builder.ODBCComboBox.Items.Cast(Of String)().ToArray()
                                                        builder.Close()
                                                    End Sub)
        End Using
        Assert.Contains(Dsn, dsns)
    End Sub
End Class
