''' <summary>
''' Helpers for reaching the database files.
''' </summary>
Public Class clsDataTools

    ''' <summary>
    ''' The OLE DB connection string for an Access .mdb file (Jet 4.0 provider) with its database
    ''' password.
    ''' </summary>
    Public Function pBuild_Conn_String_Access(ByVal sDatabaseFile As String, ByVal sPassword As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDatabaseFile & ";Jet OLEDB:Database Password=" & sPassword & ";"
    End Function

End Class
