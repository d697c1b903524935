Namespace Global.LIB

    ''' <summary>
    ''' Texts in the current UI culture.
    ''' </summary>
    Public Class SatProxy

        ''' <summary>
        ''' The text's translation in the project's resources for the current UI culture, else the
        ''' text itself.
        ''' </summary>
        Public Shared Function Resstr(ByVal text As String) As String
            Return If(Global.TellaDex.My.Resources.ResourceManager.GetString(text, Globalization.CultureInfo.CurrentUICulture), text)
        End Function
    End Class
End Namespace
