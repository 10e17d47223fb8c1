Imports System.Data.OleDb

''' <summary>
''' Links a table layout of the data dictionary to a database connection. The select command reads
''' the given fields from the table, each name bracketed, since names hold spaces and apostrophes.
''' </summary>
Public Class clsData

    ''' <summary>
    ''' One column of a table layout. Callers give its size, type and whether it is a key, but
    ''' only the name is read back: to build the select command and to read a row by column.
    ''' </summary>
    Public Class tableFields
        Private sFieldName As String

        Public Sub New(ByVal fieldName As String, ByVal fieldSize As Integer, ByVal fieldType As OleDbType, Optional ByVal keyFlag As Boolean = False)
            sFieldName = fieldName
        End Sub

        Public ReadOnly Property FieldName() As String
            Get
                Return sFieldName
            End Get
        End Property
    End Class

    Private oAdapter As OleDbDataAdapter

    Public Sub New(ByVal connection As OleDbConnection, ByVal tableName As String, ByVal fields() As tableFields)
        Dim saNames(UBound(fields)) As String
        Dim i As Integer

        For i = 0 To UBound(fields)
            saNames(i) = "[" & fields(i).FieldName & "]"
        Next
        oAdapter = New OleDbDataAdapter("SELECT " & String.Join(", ", saNames) & " FROM [" & tableName & "]", connection)
    End Sub

    ''' <summary>
    ''' The adapter on the connection given to New; Fill reads the fields from the table.
    ''' </summary>
    Public ReadOnly Property AdapterObject() As OleDbDataAdapter
        Get
            Return oAdapter
        End Get
    End Property

End Class
