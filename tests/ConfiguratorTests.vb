Public Class ConfiguratorTests
    Inherits FormTest

    <Fact>
    Public Sub StartShowsTheStoredConnectionsOnTheConnectionsPage()
        Store("Main", "dsn=" & Dsn)
        Store("Sales", "Server=x;Database=Sales;User ID=sa;Password=")
        Using form As Configurator = OpenConfigurator()
            Assert.Same(form.navConString, form.KN.SelectedPage)
            Assert.Equal({"Main", "Sales"}, RowKeys(form.KDGV))
            Assert.NotNull(form.Icon)
            Assert.NotNull(form.navConString.ImageSmall)
            Assert.NotNull(form.navApplications.ImageSmall)
        End Using
    End Sub

    <Fact>
    Public Sub AStoreThatCantBeReadIsReportedAndTheWindowStillOpens()
        Directory.CreateDirectory(Path.GetDirectoryName(Serialisation.FileName))
        File.WriteAllText(Serialisation.FileName, "<Connections>")
        Dim message As String = Nothing
        WhenShown(Of ConfirmDialog)(Sub(dialog)
                                        message = dialog.lblMessage.Text
                                        dialog.btnOK.PerformClick()
                                    End Sub)
        Using form As Configurator = OpenConfigurator()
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
            TypeInto(form.KDGV, "ConKeyDataGridViewTextBoxColumn", form.KDGV.NewRowIndex, "Added")
            TypeInto(form.KDGV, "ConKeyDataGridViewTextBoxColumn", 0, "Renamed")
            TypeInto(form.KDGV, "ConStringDataGridViewTextBoxColumn", 0, "dsn=b")
            form.KN.SelectedPage = form.navApplications
            Assert.Equal({"Renamed", "Added"}, form.cbPBS.Items.Cast(Of String)())
        End Using
        Using form As Configurator = OpenConfigurator()
            Assert.Equal({"Renamed", "Added"}, RowKeys(form.KDGV))
            Assert.Equal("dsn=b", form.KDGV("ConStringDataGridViewTextBoxColumn", 0).Value)
        End Using
    End Sub
End Class
