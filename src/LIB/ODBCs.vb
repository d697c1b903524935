Namespace Global.LIB

    ''' <summary>
    ''' The ODBC data sources of this machine, from the ODBC driver manager.
    ''' </summary>
    Public Class ODBCs
        Private Const SQL_HANDLE_ENV As Short = 1
        Private Const SQL_ATTR_ODBC_VERSION As Integer = 200
        Private Const SQL_OV_ODBC3 As Integer = 3
        Private Const SQL_FETCH_NEXT As Short = 1
        Private Const SQL_FETCH_FIRST As Short = 2

        ''' <summary>
        ''' Each call returns an ODBC return code, where 0 means success and 1 means success with
        ''' information.
        ''' </summary>
        Private Declare Function SQLAllocHandle Lib "odbc32.dll" (ByVal handleType As Short, ByVal inputHandle As IntPtr, ByRef outputHandle As IntPtr) As Short
        Private Declare Function SQLSetEnvAttr Lib "odbc32.dll" (ByVal environment As IntPtr, ByVal attribute As Integer, ByVal value As IntPtr, ByVal length As Integer) As Short
        Private Declare Function SQLDataSources Lib "odbc32.dll" (ByVal environment As IntPtr, ByVal direction As Short, ByVal serverName As Text.StringBuilder, ByVal serverNameLength As Short, ByRef serverNameSize As Short, ByVal description As Text.StringBuilder, ByVal descriptionLength As Short, ByRef descriptionSize As Short) As Short
        Private Declare Function SQLFreeHandle Lib "odbc32.dll" (ByVal handleType As Short, ByVal handle As IntPtr) As Short

        Public Shared Function GetDsn() As List(Of String)
            Dim names As New List(Of String)
            Dim environment As IntPtr
            ' A failed allocation gives an empty list; the Try starts after it, so no handle that
            ' was never allocated is freed.
            If SQLAllocHandle(SQL_HANDLE_ENV, IntPtr.Zero, environment) <> 0 Then Return names
            Try
                ' An ODBC 3 environment must have its version set before use; this call's own
                ' return code is not checked.
                SQLSetEnvAttr(environment, SQL_ATTR_ODBC_VERSION, New IntPtr(SQL_OV_ODBC3), 0)
                ' A name longer than the 256-character buffer comes back cut short with return
                ' code 1, which the loop still accepts, so the shortened name is listed.
                Dim name As New Text.StringBuilder(256), description As New Text.StringBuilder(256)
                Dim nameSize, descriptionSize As Short
                Dim direction As Short = SQL_FETCH_FIRST
                ' SQL_SUCCESS or SQL_SUCCESS_WITH_INFO; SQL_NO_DATA ends the list.
                While SQLDataSources(environment, direction, name, 256, nameSize, description, 256, descriptionSize) <= 1
                    names.Add(name.ToString())
                    ' The first call asks for the first source and every later one for the next;
                    ' with two sources the codes run 0, 0, then no-data ends the loop with two
                    ' names.
                    direction = SQL_FETCH_NEXT
                End While
            Finally
                SQLFreeHandle(SQL_HANDLE_ENV, environment)
            End Try
            Return names
        End Function
    End Class
End Namespace
