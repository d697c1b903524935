Namespace Global.LIB

    ''' <summary>
    ''' A dialog that shows a message until the user closes it.
    ''' </summary>
    Public Class ConfirmDialog
        Inherits Form

        Friend ReadOnly lblMessage As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(12)}
        Friend ReadOnly btnOK As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

        ''' <summary>
        ''' Private, so dialogs come only from Confirm. Docking runs from the last-added control, so
        ''' the button claims the bottom before the label fills the rest.
        ''' </summary>
        Private Sub New()
            Controls.Add(lblMessage)
            Controls.Add(btnOK)
            AcceptButton = btnOK
            Text = Application.ProductName
            StartPosition = FormStartPosition.CenterParent
        End Sub

        Public Shared Sub Confirm(ByVal message As String)
            Using dlg As New ConfirmDialog
                dlg.lblMessage.Text = message
                ' Blocks until the dialog closes; its result is ignored, and Using disposes the
                ' form, which ShowDialog leaves alive.
                dlg.ShowDialog()
            End Using
        End Sub
    End Class
End Namespace
