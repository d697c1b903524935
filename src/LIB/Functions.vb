Namespace Global.LIB

    Public Module Functions

        ''' <summary>
        ''' The default when the value is Nothing, DBNull or empty, else the value.
        ''' </summary>
        Public Function NZ(ByVal value As Object, ByVal defaultValue As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) OrElse value.ToString() = String.Empty Then Return defaultValue
            Return value
        End Function
    End Module
End Namespace
