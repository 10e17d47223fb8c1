Namespace nsKitMan_v14_Data
''' <summary>
'''     New Kitchen Manager: v14_Data Access Layer
''' </summary>
''' <remarks></remarks>
Public Class clsv14Country
    Implements IDisposable

    Private Const tableName As String = "Country"

    Private fieldCountryID As clsData.tableFields
    Private fieldCountryName As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Must match the number of slots the constructor fills. ReDim takes it minus one as the upper
    ''' bound, so 2 gives indices 0 and 1.
    ''' </summary>
    Friend iFieldsCount As Short = 2

    Public ReadOnly Property Name() As String
        Get
            Return tableName
        End Get
    End Property

    Public ReadOnly Property Fields() As clsData.tableFields()
        Get
            Return arrayFields
        End Get
    End Property

    Public ReadOnly Property CountryID() As clsData.tableFields
        Get
            Return fieldCountryID
        End Get
    End Property

    Public ReadOnly Property CountryName() As clsData.tableFields
        Get
            Return fieldCountryName
        End Get
    End Property

    Public Sub New()
        fieldCountryID = New clsData.tableFields("Country ID", 0, OleDb.OleDbType.VarChar, True)
        fieldCountryName = New clsData.tableFields("Country Name", 0, OleDb.OleDbType.WChar, True)

        ReDim arrayFields(iFieldsCount - 1)
        ' Reads through the properties rather than the fields, so this only works because both
        ' descriptors were created just above.
        arrayFields(0) = CountryID
        arrayFields(1) = CountryName
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fieldCountryID = Nothing
        fieldCountryName = Nothing
    End Sub
End Class

End Namespace
