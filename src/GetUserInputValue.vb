' Shows a modal prompt and returns the entered text, optionally requiring it to match a regular
' expression. GetStringMatchRegex fills the private fields and the default text before ShowDialog,
' so Load can use them for the caption. Both buttons route through RouteCommand, which closes the
' dialog only on cancel or on input that passes the pattern.
Imports ComponentFactory.Krypton.Toolkit

Public Class GetUserInputValue

    Private _regex As String = String.Empty
    Private _tips As String = String.Empty
    Private _question As String = String.Empty

    Private Sub GetUserInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Return
        ' Clicking OK first sets the form's result to No, and RouteCommand then overrides it with
        ' OK or None; None keeps the dialog open.
        btnOK.DialogResult = DialogResult.No
        Me.CancelButton = btnCancel
        Me.AcceptButton = btnOK
        TextBox1.Select()
        Me.Icon = Nothing
        Me.Text = _question
    End Sub
    

    Public Shared Function GetStringMatchRegex(ByVal RegexRule As String, Optional ByVal Tips As String = "", Optional ByVal question As String = "", Optional ByVal defaultValue As String = "") As String
        Using dlg As New GetUserInputValue()
            dlg._question = question
            dlg._regex = RegexRule
            dlg._tips = Tips
            dlg.TextBox1.Text = defaultValue
            Dim _Value As String = String.Empty
            Dim r As DialogResult = dlg.ShowDialog()
            If r = DialogResult.OK Then
                _Value = dlg.TextBox1.Text
            End If
            ' A cancelled or closed dialog returns an empty string, the same as an accepted empty
            ' input.
            Return _Value
        End Using
    End Function


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        RouteCommand(CType(sender, KryptonButton).Name)
    End Sub

    Private Function InputIsValid() As Boolean
        ' IsMatch succeeds on a match anywhere in the text unless the pattern is anchored, so "\d"
        ' accepts "a1".
        If System.Text.RegularExpressions.Regex.IsMatch(TextBox1.Text, _regex) Then
            ErrorProvider1.SetError(TextBox1, "")
            Return True
        Else
            If String.IsNullOrEmpty(_tips) Then
                ErrorProvider1.SetError(TextBox1, String.Format("Value you entered is not valid. the valid pattern is '{0}'", _regex))
            Else
                ErrorProvider1.SetError(TextBox1, _tips)
            End If
            Return False
         End If
    End Function

    
    Private Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case btnOK.Name
                    ' An empty pattern skips validation, so any text is accepted.
                    If String.IsNullOrEmpty(_regex) OrElse InputIsValid() Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        Me.DialogResult = Windows.Forms.DialogResult.None
                    End If
                Case btnCancel.Name
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Select
        Catch ex As System.Exception
            TextLogger.Log(Me.Name)
            TextLogger.Log(ex)
            ' A bad pattern keeps the dialog open with its error, instead of closing as a cancel.
            ErrorProvider1.SetError(TextBox1, ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.None
        End Try
    End Sub
End Class
