' A Windows Forms window that lists stored connection strings in a grid and lets the user assign
' one of them to each of four applications. On load, the grid's binding source gets
' ConnectionList.GetConnectionList and the four application combos are filled. The combos are
' refilled each time the applications page is shown. Grid cell clicks build, ping or set as
' default the bound ConnectionStr, then reset bindings so the grid shows the change. Saving maps
' each combo's selected key back to its connection string and stores it, or deletes it, under a
' fixed application key. Header clicks and F3 swap the binding source's data for a sorted or
' filtered list fetched fresh from ConnectionList.
Imports System.Collections
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports [LIB]

Public Class Configurator


    Dim _serial As New Serialisation
    ''' <summary>
    ''' Snapshot of the connections, filled by LoadAppsCombo and read by LoadCon2Combo, so it must
    ''' be set before any combo is filled.
    ''' </summary>
    Dim _conList As ConnectionList

    Private Sub Configurator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        navConString.ImageSmall = My.Resources.connection.ToBitmap
        navApplications.ImageSmall = My.Resources.server.ToBitmap
        Me.Icon = My.Resources.install
        Try
            ' If loading the connections or the combos throws, the message is shown in a dialog
            ' and the form still opens on the connection page.
            ConnectionListBindingSource.DataSource = ConnectionList.GetConnectionList
            LoadAppsCombo()
            For Each col As DataGridViewColumn In KDGV.Columns
                ' Programmatic mode stops the grid from sorting by itself. Sorting is done only in
                ' ColumnHeaderMouseClick, which rebinds to an ordered list and sets the glyph.
                col.SortMode = DataGridViewColumnSortMode.Programmatic
            Next
        Catch ex As Exception
            ConfirmDialog.Confirm(ex.Message)
        End Try
        KN.SelectedPage = navConString
    End Sub



    Private Sub KDGV_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles KDGV.CellContentClick

        Dim conStr As ConnectionStr
        Try
            ' If the row lookup or the cast throws, for example for a header row index of -1, an
            ' empty ConnectionStr is used instead. The IsDefault guard below then sees an empty
            ' string and stops.
            conStr = CType(KDGV.Rows(e.RowIndex).DataBoundItem, ConnectionStr)

        Catch ex As Exception
            conStr = New ConnectionStr
        End Try
        Try
            ' The action depends on the clicked column's name. Clicks in any other column do
            ' nothing.
            Select Case KDGV.Columns(e.ColumnIndex).Name
                Case "Build"
                    ' The current string is read from the bound row again. A failure here is
                    ' caught by the outer handler and shown in the status bar.
                    Dim tmpstr As String = CType(KDGV.Rows(e.RowIndex).DataBoundItem, ConnectionStr)._conString
                    conStr._conString = ConnectionBuilder.BuildSQLConStr(tmpstr)
                    conStr.Save()
                    ' ResetBindings(False) rereads the item values without a schema change, so the
                    ' rebuilt string appears in the row.
                    ConnectionListBindingSource.ResetBindings(False)

                    myStatus.Text = "Connection Setup Created"
                Case "ConState"
                    ' The ping acts on the bound item itself, and the reset makes its updated
                    ' state visible in the grid.
                    CType(KDGV.Rows(e.RowIndex).DataBoundItem, ConnectionStr).Ping()
                    ConnectionListBindingSource.ResetBindings(False)
                Case "IsDefault"
                    If conStr Is Nothing OrElse String.IsNullOrEmpty(conStr.ConString) Then myStatus.Text = "Please setup connection first" : Exit Sub
                    conStr.SaveAsDefault()
                    ConnectionListBindingSource.ResetBindings(False)
                    myStatus.Text = "Connection is set to default"
            End Select

        Catch ex As Exception
            myStatus.Text = ex.Message
        End Try

    End Sub

    Private Sub LoadAppsCombo()
        Dim strPBS, strPSM, strPDU, strPic As String
        ' The snapshot is refetched so that connections added on the grid page show up in the
        ' combos.
        _conList = ConnectionList.GetConnectionList()

        ' Load the applications
        LoadCon2Combo(cbPBS)
        ' The combos are filled with ConKey strings, so their SelectedItem is a key, and btnSave
        ' maps it back to a connection by key.
        LoadCon2Combo(cbPSM)
        LoadCon2Combo(cbPIC)
        LoadCon2Combo(cbPDU)

        'select the correct connection for PBS
        strPBS = ConnectionStr.Get_PBS_Connection
        ' The stored string must equal a connection's raw _conString exactly. When nothing is
        ' stored or nothing matches, this code selects no item in the combo.
        If Not String.IsNullOrEmpty(strPBS) Then
            For Each con As ConnectionStr In _conList
                If con._conString = strPBS Then
                    cbPBS.SelectedItem = con.ConKey
                    Exit For
                End If
            Next
        End If

        'select the correct conneciton for PSM
        strPSM = ConnectionStr.Get_PSM_Connection
        If Not String.IsNullOrEmpty(strPSM) Then
            For Each con As ConnectionStr In _conList
                If con._conString = strPSM Then
                    cbPSM.SelectedItem = con.ConKey
                    Exit For
                End If
            Next
        End If

        'Ok know lets find a match for the PDU connection
        strPDU = ConnectionStr.Get_PDU_Connection
        If Not String.IsNullOrEmpty(strPDU) Then
            For Each con As ConnectionStr In _conList
                If con._conString = strPDU Then
                    cbPDU.SelectedItem = con.ConKey
                    Exit For
                End If
            Next
        End If

        'And Finely we will do the same for the PIC
        strPic = ConnectionStr.Get_PIC_Connection
        If Not String.IsNullOrEmpty(strPic) Then
            For Each con As ConnectionStr In _conList
                If con._conString = strPic Then
                    cbPIC.SelectedItem = con.ConKey
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub LoadCon2Combo(ByVal cb As ComboBox)
        Dim con As ConnectionStr
        cb.Items.Clear()
        ' Items are added in list order, and duplicate keys become separate entries.
        For Each con In _conList
            cb.Items.Add(con.ConKey)
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A fresh list is fetched, so the match uses current data rather than the _conList
        ' snapshot.
        Dim connections As ConnectionList = ConnectionList.GetConnectionList
        Dim strError As String = String.Empty

        Try
            ' Each application has its own Try, so a failure for one does not stop the others. The
            ' error messages are gathered, one per line.
            If Not cbPBS.SelectedItem Is Nothing Then
                For Each conx As ConnectionStr In connections
                    If conx.ConKey = cbPBS.SelectedItem.ToString Then
                        ' The string is stored under the fixed application key. If no connection
                        ' has the selected key, nothing is stored or deleted for this application.
                        ConnectionStr.StoreDefaultCon(conx._conString, "C1PBS")
                        Exit For
                    End If
                Next
            Else
                ' An empty selection removes the application's stored connection.
                ConnectionStr.DeleteAppsCon("C1PBS")
            End If
        Catch ex As Exception
            strError &= ex.Message & vbNewLine
        End Try

        Try
            If Not cbPSM.SelectedItem Is Nothing Then
                For Each conx As ConnectionStr In connections
                    If conx.ConKey = cbPSM.SelectedItem.ToString Then
                        ConnectionStr.StoreDefaultCon(conx._conString, "C1PSM")
                        Exit For
                    End If
                Next
            Else
                ConnectionStr.DeleteAppsCon("C1PSM")
            End If

        Catch ex As Exception
            strError &= ex.Message & vbNewLine
        End Try

        Try
            If Not cbPDU.SelectedItem Is Nothing Then
                For Each conx As ConnectionStr In connections
                    If conx.ConKey = cbPDU.SelectedItem.ToString Then
                        ConnectionStr.StoreDefaultCon(conx._conString, "C1PDU")
                        Exit For
                    End If
                Next
            Else
                ConnectionStr.DeleteAppsCon("C1PDU")
            End If
        Catch ex As Exception
            strError &= ex.Message & vbNewLine
        End Try

        Try
            If Not cbPIC.SelectedItem Is Nothing Then
                For Each conx As ConnectionStr In connections
                    If conx.ConKey = cbPIC.SelectedItem.ToString Then
                        ConnectionStr.StoreDefaultCon(conx._conString, "C1PIC")
                        Exit For
                    End If
                Next
            Else
                ConnectionStr.DeleteAppsCon("C1PIC")
            End If
        Catch ex As Exception
            strError &= ex.Message & vbNewLine
        End Try


        ' The success status is set even when errors occurred. The errors are then shown together
        ' in one dialog.
        myStatus.Text = "Application connections saved"
        If Not String.IsNullOrEmpty(strError) Then
            ConfirmDialog.Confirm(strError)
        End If
    End Sub

    Private Sub KDGV_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles KDGV.DataError
        ' Showing the message in the status bar replaces the grid's default error dialog.
        myStatus.Text = e.Exception.Message
    End Sub

    Private Sub btnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim aboutDlg As New infoDialog
        aboutDlg.ShowDialog()
    End Sub

    Private Sub KN_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KN.SelectedPageChanged
        ' The combos are reloaded each time the applications page becomes selected.
        If KN.SelectedPage.Equals(navApplications) Then
            LoadAppsCombo()
        End If

    End Sub

    Private Sub KDGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles KDGV.ColumnHeaderMouseClick
        Dim col As DataGridViewColumn
        Dim lst As List(Of ConnectionStr)
        Dim current_lst As IEnumerable(Of ConnectionStr)
        current_lst = CType(ConnectionListBindingSource.DataSource, IEnumerable(Of ConnectionStr))  ' this is important, otherwise creating new list will create a will recreate object and lost all other stuff we've created

        col = KDGV.Columns(e.ColumnIndex)
        lst = New List(Of ConnectionStr)

        If col.Name = ConKeyDataGridViewTextBoxColumn.Name Then
            ' The sort toggles: with no glyph or a descending glyph the list sorts ascending,
            ' otherwise descending. So the first click sorts ascending, the second descending and
            ' the third ascending again.
            If col.HeaderCell.SortGlyphDirection <> SortOrder.Ascending Then
                lst = (From itm As ConnectionStr In ConnectionList.GetConnectionList() Order By itm.ConKey Ascending).ToList
                ' for each column, we reset the datasource; because otherwise it will keep adding last column as well
                If lst.Count > current_lst.Count() Then
                    ConnectionListBindingSource.DataSource = Nothing
                End If
                ConnectionListBindingSource.DataSource = lst
                ConnectionListBindingSource.ResetBindings(False)
                ' The glyph is set by hand because programmatic columns do not set it themselves.
                ' It is also what the next click reads to decide the direction.
                col.HeaderCell.SortGlyphDirection = SortOrder.Ascending

            Else
                lst = (From itm As ConnectionStr In ConnectionList.GetConnectionList() Order By itm.ConKey Descending).ToList
                If lst.Count > current_lst.Count() Then
                    ConnectionListBindingSource.DataSource = Nothing
                End If
                ConnectionListBindingSource.DataSource = lst
                ConnectionListBindingSource.ResetBindings(False)
                col.HeaderCell.SortGlyphDirection = SortOrder.Descending

            End If
        ElseIf col.Name = ConStringDataGridViewTextBoxColumn.Name Then
            If col.HeaderCell.SortGlyphDirection <> SortOrder.Ascending Then
                lst = (From itm As ConnectionStr In ConnectionList.GetConnectionList Order By itm.ConString Ascending).ToList
                ' for each column, we reset the datasource; because otherwise it will keep adding last column as well
                If lst.Count > current_lst.Count() Then
                    ConnectionListBindingSource.DataSource = Nothing
                End If
                ConnectionListBindingSource.DataSource = lst
                ConnectionListBindingSource.ResetBindings(False)
                col.HeaderCell.SortGlyphDirection = SortOrder.Ascending
            Else
                lst = (From itm As ConnectionStr In ConnectionList.GetConnectionList Order By itm.ConString Descending).ToList
                If lst.Count > current_lst.Count() Then
                    ConnectionListBindingSource.DataSource = Nothing
                End If
                ConnectionListBindingSource.DataSource = lst
                ConnectionListBindingSource.ResetBindings(False)
                col.HeaderCell.SortGlyphDirection = SortOrder.Descending
            End If
        End If
    End Sub

    Private Sub KDGV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles KDGV.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim reg As String = ""
            Dim lst As List(Of ConnectionStr)
            reg = GetUserInputValue.GetStringMatchRegex("", String.Empty, "Seach in connection string", "")
            ' Contains is a plain, case-sensitive substring test, not a pattern match. An empty
            ' value matches every entry, since any string contains the empty string.
            lst = (From itm As ConnectionStr In ConnectionList.GetConnectionList Where itm.ConString.Contains(reg)).ToList
            ' The filtered list stays bound until a header click or another search replaces it.
            ConnectionListBindingSource.DataSource = Nothing
            ConnectionListBindingSource.DataSource = lst
        End If
    End Sub

    Private Sub btsAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsAbout.Click
        ' This handler does the same as btnAbout_Click: it opens infoDialog modally.
        Dim aboutDlg As New infoDialog
        aboutDlg.ShowDialog()
    End Sub
End Class
