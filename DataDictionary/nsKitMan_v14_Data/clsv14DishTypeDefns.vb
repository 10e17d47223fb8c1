Namespace nsKitMan_v14_Data
''' <summary>
'''     New Kitchen Manager: v14_Data Access Layer
''' </summary>
''' <remarks></remarks>
Public Class clsv14DishTypeDefns
    Implements IDisposable

    ''' <summary>
    ''' The name contains a space and an apostrophe. SQL text must delimit it as an identifier, and
    ''' any quoted string literal carrying it must escape the apostrophe.
    ''' </summary>
    Private Const tableName As String = "Dish Type Def'ns"

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Must equal the two slots filled in the constructor; ReDim takes it minus one as the upper
    ''' bound.
    ''' </summary>
    Friend iFieldsCount As Short = 2

    Private fieldDishTypeID As clsData.tableFields
    Private fieldDishTypeName As clsData.tableFields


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

    Public ReadOnly Property DishTypeID() As clsData.tableFields
        Get
            Return fieldDishTypeID
        End Get
    End Property

    Public ReadOnly Property DishTypeName() As clsData.tableFields
        Get
            Return fieldDishTypeName
        End Get
    End Property

    Public Sub New()
        fieldDishTypeID = New clsData.tableFields("Dish Type ID", 0, OleDb.OleDbType.Integer, True)
        ' VarWChar with 20 as the second argument, the only non-zero value in this table.
        fieldDishTypeName = New clsData.tableFields("Dish Type Name", 20, OleDb.OleDbType.VarWChar, True)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = fieldDishTypeID
        arrayFields(1) = fieldDishTypeName

    End Sub

    ''' <summary>
    ''' Clears the named references only; Fields keeps returning both descriptors after this.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldDishTypeID = Nothing
        fieldDishTypeName = Nothing
    End Sub
End Class

End Namespace
