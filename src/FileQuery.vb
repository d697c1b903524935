' Lets the user pick a save path for a host-supplied text box, by clicking the link label or
' pressing F5 in that box, and writes the chosen path back into it. FileText must be set before
' either handler runs, since both read FileTextBox.
Imports ComponentFactory.Krypton.Toolkit
Imports System
Imports System.Windows.Forms
Imports System.IO

Public Class FileQuery
    Private WithEvents FileTextBox As System.Windows.Forms.TextBox
    Private FileMode As Byte
  

    Property FileText() As System.Windows.Forms.TextBox
        Get
            Return FileTextBox
        End Get
        Set(ByVal value As System.Windows.Forms.TextBox)
            ' Because FileTextBox is declared WithEvents, assigning it here attaches the F5
            ' KeyDown handler to the new box.
            FileTextBox = value

        End Set
    End Property

    Private Sub KryptonLinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel1.LinkClicked

        Dim dir As String

        If String.IsNullOrEmpty(FileTextBox.Text.TrimEnd) Then

            dir = My.Computer.FileSystem.CurrentDirectory

        Else
            dir = Path.GetFullPath(FileTextBox.Text.TrimEnd)
            ' A chosen file name opens the dialog in that file's folder.
            If Not Directory.Exists(dir) Then dir = Path.GetDirectoryName(dir)
        End If

        Using temp As New System.Windows.Forms.SaveFileDialog()

            temp.InitialDirectory = dir

            If temp.ShowDialog() = DialogResult.OK Then
                FileTextBox.Text = temp.FileName
            End If
        End Using

    End Sub

    Private Sub FileTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FileTextBox.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' The link handler uses neither sender nor event args, so passing Nothing is harmless.
            KryptonLinkLabel1_LinkClicked(Nothing, Nothing)

        End If
    End Sub
End Class
