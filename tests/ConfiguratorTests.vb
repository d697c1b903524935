''' <summary>
''' Drives the Configurator form through the FormTest helpers. Each test seeds connections with
''' Store, opens the form, acts on its grid, navigation pages or buttons, and checks the grid,
''' combos, status text or stored list afterwards. A modal dialog is answered by a handler queued
''' with WhenShown before the action that opens it, because that action blocks until the dialog
''' closes. Grid input goes through the grid's own mouse and key handling rather than setting cell
''' values, so the form's edit and commit logic runs as it would for a user.
''' </summary>
Public Class ConfiguratorTests
    Inherits FormTest

    <Fact>
    Public Sub StartShowsTheStoredConnectionsOnTheConnectionsPage()
        ' Main points at the DSN that FormTest's shared constructor writes to odbc.ini, while
        ' Sales uses server-style syntax with an empty password; the grid lists both keys in the
        ' order they were stored.
        Store("Main", "dsn=" & Dsn)
        Store("Sales", "Server=x;Database=Sales;User ID=sa;Password=")
        Using form As Configurator = OpenConfigurator()
            ' The connections page must already be selected right after Show, with no navigation
            ' by the test.
            Assert.Same(form.navConString, form.KN.SelectedPage)
            Assert.Equal({"Main", "Sales"}, RowKeys(form.KDGV))
            Assert.NotNull(form.Icon)
            Assert.NotNull(form.navConString.ImageSmall)
            Assert.NotNull(form.navApplications.ImageSmall)
        End Using
    End Sub

    <Fact>
    Public Sub AStoreThatCantBeReadIsReportedAndTheWindowStillOpens()
        ' An unclosed root element makes the store unreadable as XML; creating the folder first
        ' keeps the write from failing on a missing path.
        Directory.CreateDirectory(Path.GetDirectoryName(Serialisation.FileName))
        File.WriteAllText(Serialisation.FileName, "<Connections>")
        Dim message As String = Nothing
        ' The handler is queued before the form opens because the read error is reported modally
        ' while the form loads; clicking OK lets loading continue.
        WhenShown(Of ConfirmDialog)(Sub(dialog)
                                        message = dialog.lblMessage.Text
                                        dialog.btnOK.PerformClick()
                                    End Sub)
        Using form As Configurator = OpenConfigurator()
            ' The parser's own wording has to reach the dialog's message.
            Assert.Contains("Unexpected end of file", message)
            Assert.Same(form.navConString, form.KN.SelectedPage)
        End Using
    End Sub
End Class

Public Class GridEditTests
    Inherits FormTest

    <Fact>
    Public Sub KeysAndStringsTypedIntoTheGridAreKept()
        Store("Old", "dsn=a")
        Using form As Configurator = OpenConfigurator()
            ' Typing into the new row's key cell starts a row, and the Tab that TypeThenTab sends
            ' moves to that row's string cell, so the next call types the string without a click.
            TypeInto(form.KDGV, "ConKeyDataGridViewTextBoxColumn", form.KDGV.NewRowIndex, "Added")
            TypeThenTab(form.KDGV, "dsn=c")
            ' Row 0 is the stored Old row; renaming it and changing its string edits it in place,
            ' so the order stays Renamed then Added.
            TypeInto(form.KDGV, "ConKeyDataGridViewTextBoxColumn", 0, "Renamed")
            TypeInto(form.KDGV, "ConStringDataGridViewTextBoxColumn", 0, "dsn=b")
            ' Switching to the applications page refills the combos from the edited list without
            ' any explicit save.
            form.KN.SelectedPage = form.navApplications
            Assert.Equal({"Renamed", "Added"}, form.cbPBS.Items.Cast(Of String)())
        End Using
        ' A second form reads the store afresh, so matching keys and strings here show the edits
        ' were stored by the time the first form was disposed.
        Using form As Configurator = OpenConfigurator()
            Assert.Equal({"Renamed", "Added"}, RowKeys(form.KDGV))
            Assert.Equal({"dsn=b", "dsn=c"}, {form.KDGV("ConStringDataGridViewTextBoxColumn", 0).Value, form.KDGV("ConStringDataGridViewTextBoxColumn", 1).Value})
        End Using
    End Sub

    <Fact>
    Public Sub EnteringTheNewRowAndLeavingItWithoutTypingAddsNoRow()
        Store("Old", "dsn=a")
        Using form As Configurator = OpenConfigurator()
            ClickAt(form.KDGV, "ConKeyDataGridViewTextBoxColumn", form.KDGV.NewRowIndex)
            ClickAt(form.KDGV, "ConKeyDataGridViewTextBoxColumn", 0)
            ' Entering the new row and leaving it without typing must not commit it: the grid
            ' still shows one data row plus its new row, and the binding source holds only the
            ' stored connection.
            Assert.Equal(2, form.KDGV.Rows.Count)
            Assert.Equal(1, form.ConnectionListBindingSource.Count)
        End Using
    End Sub
End Class

Public Class RowTests
    Inherits FormTest

    <Fact>
    Public Sub TestPingsTheRowsStringAndShowsTheResult()
        Store("Lite", "dsn=" & Dsn)
        Using form As Configurator = OpenConfigurator()
            ' Before any click the state cell shows the Test caption; clicking it tests the
            ' DSN-backed string and replaces the caption with the result.
            Assert.Equal("Test", form.KDGV("ConState", 0).Value)
            ClickCell(form.KDGV, "ConState", 0)
            Assert.Equal("Connected", form.KDGV("ConState", 0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub DefaultMakesTheRowTheOneDefaultOnceItHasAString()
        Store("A", "dsn=a")
        Store("B", "dsn=b")
        Store("Empty", "")
        Using form As Configurator = OpenConfigurator()
            ' Rows 0 and 1 both have strings, so clicking them in turn moves the default from A to
            ' B; row 2 has an empty string and is refused with the setup message, leaving B as the
            ' single default.
            ClickCell(form.KDGV, "IsDefault", 0)
            ClickCell(form.KDGV, "IsDefault", 1)
            Assert.Equal("Connection is set to default", form.myStatus.Text)
            ClickCell(form.KDGV, "IsDefault", 2)
            Assert.Equal("Please setup connection first", form.myStatus.Text)
            Assert.Equal({False, True, False}, form.KDGV.Rows.Cast(Of DataGridViewRow)().Where(Function(row) Not row.IsNewRow).Select(Function(row) CBool(row.Cells("IsDefault").Value)))
        End Using
        ' After the form closes the stored list is read directly, so the default was saved, not
        ' only shown.
        Assert.Equal({"B"}, ConnectionList.GetConnectionList().Where(Function(con) con.IsDefault).Select(Function(con) con.ConKey))
    End Sub

    <Fact>
    Public Sub HeaderClicksSortOneWayThenTheOther()
        ' Keys and strings are stored in opposite orders so each column sorts differently: by key
        ' a, b, c; by string 1, 2, 3, which gives c, a, b.
        Store("b", "3")
        Store("a", "2")
        Store("c", "1")
        Using form As Configurator = OpenConfigurator()
            ' Header clicks are raised through OnColumnHeaderMouseClick with row index -1, the
            ' header row.
            Dim click As Action(Of String) = Sub(column) Raise(form.KDGV, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(form.KDGV.Columns(column).Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            click("ConKeyDataGridViewTextBoxColumn")
            Assert.Equal({"a", "b", "c"}, RowKeys(form.KDGV))
            ' A second click on the same header reverses the order.
            click("ConKeyDataGridViewTextBoxColumn")
            Assert.Equal({"c", "b", "a"}, RowKeys(form.KDGV))
            ' A different column starts ascending again, not descending.
            click("ConStringDataGridViewTextBoxColumn")
            Assert.Equal({"c", "a", "b"}, RowKeys(form.KDGV))
        End Using
    End Sub

    <Fact>
    Public Sub F3KeepsTheRowsWhoseStringContainsTheText()
        ' Only One and Three contain Sales, Three as part of Sales2, so the filter is a contains
        ' test rather than equality.
        Store("One", "Server=x;Database=Sales")
        Store("Two", "dsn=Stock")
        Store("Three", "Server=y;Database=Sales2")
        ' F3 opens the input dialog modally; the queued answer types the search text and confirms
        ' it.
        WhenShown(Of GetUserInputValue)(Sub(dialog)
                                            dialog.TextBox1.Text = "Sales"
                                            dialog.btnOK.PerformClick()
                                        End Sub)
        Using form As Configurator = OpenConfigurator()
            ' F3 from a row below the first.
            form.KDGV.CurrentCell = form.KDGV.Rows(2).Cells("ConKeyDataGridViewTextBoxColumn")
            Raise(form.KDGV, "OnKeyDown", New KeyEventArgs(Keys.F3))
            Assert.Equal({"One", "Three"}, RowKeys(form.KDGV))
            ' A sort from the filtered list's second row lists every connection again.
            form.KDGV.CurrentCell = form.KDGV.Rows(1).Cells("ConKeyDataGridViewTextBoxColumn")
            Raise(form.KDGV, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(form.KDGV.Columns("ConKeyDataGridViewTextBoxColumn").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
            ' The order is alphabetical by key: One, Three, Two, since h sorts before w.
            Assert.Equal({"One", "Three", "Two"}, RowKeys(form.KDGV))
        End Using
    End Sub
End Class

Public Class ApplicationsTests
    Inherits FormTest

    <Fact>
    Public Sub TheCombosShowEachApplicationsConnectionAndSaveStoresThem()
        Store("A", "dsn=a")
        Store("B", "dsn=b")
        ' Storing dsn=b under C1PSM is what makes cbPSM preselect B, the key with that string;
        ' cbPBS has nothing stored and stays unselected.
        ConnectionStr.StoreDefaultCon("dsn=b", "C1PSM")
        Using form As Configurator = OpenConfigurator()
            form.KN.SelectedPage = form.navApplications
            Assert.Equal({"A", "B"}, form.cbPIC.Items.Cast(Of String)())
            Assert.Null(form.cbPBS.SelectedItem)
            Assert.Equal("B", form.cbPSM.SelectedItem)
            form.cbPBS.SelectedItem = "A"
            form.cbPDU.SelectedItem = "B"
            ' Clearing cbPSM with index -1 saves an empty string for that application, as the
            ' final check shows.
            form.cbPSM.SelectedIndex = -1
            form.btnSave.PerformClick()
            Assert.Equal("Application connections saved", form.myStatus.Text)
        End Using
        ' The order here is PBS, PSM, PDU, PIC, not the order the combos were set in; PIC was
        ' never chosen and stays empty.
        Assert.Equal({"dsn=a", "", "dsn=b", ""}, {ConnectionStr.Get_PBS_Connection, ConnectionStr.Get_PSM_Connection, ConnectionStr.Get_PDU_Connection, ConnectionStr.Get_PIC_Connection})
    End Sub
End Class

Public Class AboutTests
    Inherits FormTest

    ''' <summary>
    ''' Searches the control tree depth first for the button whose Tag is the very object given,
    ''' comparing by reference, and returns Nothing if no descendant matches.
    ''' </summary>
    Private Shared Function ButtonOf(ByVal control As Control, ByVal spec As Object) As Button
        For Each child As Control In control.Controls
            If child.Tag Is spec Then Return CType(child, Button)
            Dim found As Button = ButtonOf(child, spec)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub BothAboutButtonsOpenTheAboutDialogAndAKeyOrItsButtonClosesIt()
        Dim texts As New List(Of String)
        Using form As Configurator = OpenConfigurator()
            ' Each handler is queued just before its button is clicked, since the click returns
            ' only after the modal dialog closes; the first closes it with Space, the second with
            ' its own button.
            WhenShown(Of infoDialog)(Sub(dialog)
                                         texts.Add(dialog.lbHeader.Text)
                                         Raise(dialog, "OnKeyDown", New KeyEventArgs(Keys.Space))
                                     End Sub)
            ButtonOf(form, form.btnAbout).PerformClick()
            WhenShown(Of infoDialog)(Sub(dialog)
                                         texts.Add(dialog.txtEnviromentInfo.Text)
                                         ButtonOf(dialog, dialog.ButtonSpecAny1).PerformClick()
                                     End Sub)
            ButtonOf(form, form.btsAbout).PerformClick()
        End Using
        Assert.Equal("TellaDex 1.0.0.0", texts(0))
        ' Only labels and the machine name are checked, since the other values differ from machine
        ' to machine.
        For Each line As String In {"Product: TellaDex", "Version:  1.0.0.0", "Computer Name:  " & Environment.MachineName, "Network is Available:  ", "Operating System:  ", "Available Memory/Total Physical Memory:  ", "Available Virtual Memory/Total Virtual Memory:  "}
            Assert.Contains(line, texts(1))
        Next
    End Sub
End Class
