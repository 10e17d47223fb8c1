Namespace nsKitMan_v14_Data

''' <summary>
''' Describes the "Accounting Periods" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14AccountingPeriods
    Implements IDisposable

    ''' <summary>
    ''' The select command that clsData builds puts this text in brackets after FROM, so it has to
    ''' match the database table name exactly, spaces included. Name returns it unchanged.
    ''' </summary>
    Private Const tableName As String = "Accounting Periods"

    ''' <summary>
    ''' Built in New. The property below and arrayFields(0) hold this same object until Dispose.
    ''' </summary>
    Private fieldAccountingPeriodID As clsData.tableFields

    ''' <summary>
    ''' Its order is the column order of the select that clsData builds, and the order in which rows
    ''' are read by column.
    ''' </summary>
    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Sizes arrayFields in New through ReDim arrayFields(iFieldsCount - 1), so 1 gives index 0
    ''' only. It must equal the number of columns New assigns. A larger count leaves Nothing
    ''' elements, and clsData.New then fails when it reads FieldName. A smaller count throws
    ''' IndexOutOfRangeException at the extra assignment. It is Friend and writable, but changing it
    ''' after New does not resize the array.
    ''' </summary>
    Friend iFieldsCount As Short = 1

    Public ReadOnly Property Name() As String
        Get
            Return tableName
        End Get
    End Property

    ''' <summary>
    ''' Returns the array itself, not a copy. A caller that writes into it changes the columns of
    ''' every later select built from this instance.
    ''' </summary>
    Public ReadOnly Property Fields() As clsData.tableFields()
        Get
            Return arrayFields
        End Get
    End Property

    Public ReadOnly Property AccountingPeriodID() As clsData.tableFields
        Get
            Return fieldAccountingPeriodID
        End Get
    End Property

    ''' <summary>
    ''' The field object is created before the array is filled because arrayFields(0) is loaded
    ''' through the property. In the other order the array would hold Nothing.
    ''' </summary>
    Public Sub New()
        ' tableFields keeps only the name. The size 0, the Integer type and the key flag True
        ' passed here have no effect on the select or on reading rows.
        fieldAccountingPeriodID = New clsData.tableFields("Accounting Period ID", 0, OleDb.OleDbType.Integer, True)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = AccountingPeriodID
    End Sub

    ''' <summary>
    ''' Only the named field is cleared. arrayFields still refers to the same object, so after
    ''' Dispose, Fields still returns the column while AccountingPeriodID returns Nothing. No
    ''' connection or adapter is held here, so nothing else is released.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldAccountingPeriodID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Coster Price By Service Area" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14CosterPriceByServiceArea
    Implements IDisposable

    Private Const tableName As String = "Coster Price By Service Area"

    Private fieldCosterPriceByServiceAreaID As clsData.tableFields
    Private fieldProductID As clsData.tableFields
    Private fieldInternalCosterServiceAreaID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Worked example: 3 gives ReDim arrayFields(2), indices 0 to 2. clsData then turns the array
    ''' into SELECT [Coster Price By Service Area ID], [Product ID], [Internal Coster Service Area
    ''' ID] FROM [Coster Price By Service Area].
    ''' </summary>
    Friend iFieldsCount As Short = 3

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

    Public ReadOnly Property CosterPriceByServiceAreaID() As clsData.tableFields
        Get
            Return fieldCosterPriceByServiceAreaID
        End Get
    End Property

    Public ReadOnly Property ProductID() As clsData.tableFields
        Get
            Return fieldProductID
        End Get
    End Property

    Public ReadOnly Property InternalCosterServiceAreaID() As clsData.tableFields
        Get
            Return fieldInternalCosterServiceAreaID
        End Get
    End Property

    Public Sub New()
        ' The key flag is True only on this first column. Since tableFields does not keep the
        ' flag, nothing in the select marks it as the key.
        fieldCosterPriceByServiceAreaID = New clsData.tableFields("Coster Price By Service Area ID", 0, OleDb.OleDbType.Integer, True)
        ' "Product ID" is also a column of clsv14IngredientDetailsRow. Each class builds its own
        ' tableFields, so the two share the name but not the object.
        fieldProductID = New clsData.tableFields("Product ID", 0, OleDb.OleDbType.Integer, False)
        ' Same name as the key column of clsv14CosterServiceAreaDefns, but with the flag False.
        ' The flag is not kept, so the two columns differ in nothing the select uses.
        fieldInternalCosterServiceAreaID = New clsData.tableFields("Internal Coster Service Area ID", 0, OleDb.OleDbType.Integer, False)

        ' Adding a column here means raising iFieldsCount, creating the field above, and assigning
        ' the next index, all together.
        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = CosterPriceByServiceAreaID
        arrayFields(1) = ProductID
        arrayFields(2) = InternalCosterServiceAreaID
    End Sub

    ''' <summary>
    ''' As in the other classes, arrayFields keeps all three columns after these fields are set to
    ''' Nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldCosterPriceByServiceAreaID = Nothing
        fieldProductID = Nothing
        fieldInternalCosterServiceAreaID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Coster Service Area Definitions" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14CosterServiceAreaDefns
    Implements IDisposable

    Private Const tableName As String = "Coster Service Area Definitions"

    Private fieldInternalCosterServiceAreaID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    Friend iFieldsCount As Short = 1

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

    Public ReadOnly Property InternalCosterServiceAreaID() As clsData.tableFields
        Get
            Return fieldInternalCosterServiceAreaID
        End Get
    End Property

    Public Sub New()
        ' Here this name is the key column, and clsv14CosterPriceByServiceArea names it as a
        ' non-key column.
        fieldInternalCosterServiceAreaID = New clsData.tableFields("Internal Coster Service Area ID", 0, OleDb.OleDbType.Integer, True)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = InternalCosterServiceAreaID
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fieldInternalCosterServiceAreaID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Forecaster Covers Row" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14ForecasterCoversRow
    Implements IDisposable

    Private Const tableName As String = "Forecaster Covers Row"

    Private fieldForecasterCoversRowID As clsData.tableFields
    ''' <summary>
    ''' Shares its name with the key column of clsv14ForecasterPeriodDetails.
    ''' </summary>
    Private fieldForecasterPeriodID As clsData.tableFields
    ''' <summary>
    ''' Shares its name with the key column of clsv14ForecasterServiceAreas.
    ''' </summary>
    Private fieldForecasterServiceID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    Friend iFieldsCount As Short = 3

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

    Public ReadOnly Property ForecasterCoversRowID() As clsData.tableFields
        Get
            Return fieldForecasterCoversRowID
        End Get
    End Property

    Public ReadOnly Property ForecasterPeriodID() As clsData.tableFields
        Get
            Return fieldForecasterPeriodID
        End Get
    End Property

    Public ReadOnly Property ForecasterServiceID() As clsData.tableFields
        Get
            Return fieldForecasterServiceID
        End Get
    End Property

    Public Sub New()
        fieldForecasterCoversRowID = New clsData.tableFields("Forecaster Covers Row ID", 0, OleDb.OleDbType.Integer, True)
        fieldForecasterPeriodID = New clsData.tableFields("Forecaster Period ID", 0, OleDb.OleDbType.Integer, False)
        fieldForecasterServiceID = New clsData.tableFields("Forecaster Service ID", 0, OleDb.OleDbType.Integer, False)

        ' ReDim without Preserve builds a fresh array, so each instance gets its own array, filled
        ' in the order 0, 1, 2 below.
        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = ForecasterCoversRowID
        arrayFields(1) = ForecasterPeriodID
        arrayFields(2) = ForecasterServiceID
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fieldForecasterCoversRowID = Nothing
        fieldForecasterPeriodID = Nothing
        fieldForecasterServiceID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Forecaster Period Details" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14ForecasterPeriodDetails
    Implements IDisposable

    Private Const tableName As String = "Forecaster Period Details"

    Private fieldForecasterPeriodID As clsData.tableFields
    ''' <summary>
    ''' Shares its name with the key column of clsv14ForecasterWeek.
    ''' </summary>
    Private fieldForecasterWeekID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' 2 gives ReDim arrayFields(1), so the indices are 0 and 1. A third column needs 3 here before
    ''' a third assignment in New.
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

    Public ReadOnly Property ForecasterPeriodID() As clsData.tableFields
        Get
            Return fieldForecasterPeriodID
        End Get
    End Property

    Public ReadOnly Property ForecasterWeekID() As clsData.tableFields
        Get
            Return fieldForecasterWeekID
        End Get
    End Property

    Public Sub New()
        ' The key column of this table, which clsv14ForecasterCoversRow names with the flag False.
        fieldForecasterPeriodID = New clsData.tableFields("Forecaster Period ID", 0, OleDb.OleDbType.Integer, True)
        fieldForecasterWeekID = New clsData.tableFields("Forecaster Week ID", 0, OleDb.OleDbType.Integer, False)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = ForecasterPeriodID
        arrayFields(1) = ForecasterWeekID
    End Sub

    ''' <summary>
    ''' Clearing these fields leaves both columns reachable through Fields.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldForecasterPeriodID = Nothing
        fieldForecasterWeekID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Forecaster Service Areas" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14ForecasterServiceAreas
    Implements IDisposable

    Private Const tableName As String = "Forecaster Service Areas"

    Private fieldForecasterServiceID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    Friend iFieldsCount As Short = 1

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

    Public ReadOnly Property ForecasterServiceID() As clsData.tableFields
        Get
            Return fieldForecasterServiceID
        End Get
    End Property

    Public Sub New()
        ' The key column here, named as a non-key column in clsv14ForecasterCoversRow.
        fieldForecasterServiceID = New clsData.tableFields("Forecaster Service ID", 0, OleDb.OleDbType.Integer, True)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = ForecasterServiceID
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fieldForecasterServiceID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Forecaster Week" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14ForecasterWeek
    Implements IDisposable

    Private Const tableName As String = "Forecaster Week"

    Private fieldForecasterWeekID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    Friend iFieldsCount As Short = 1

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

    Public ReadOnly Property ForecasterWeekID() As clsData.tableFields
        Get
            Return fieldForecasterWeekID
        End Get
    End Property

    Public Sub New()
        ' The key column here, named as a non-key column in clsv14ForecasterPeriodDetails.
        fieldForecasterWeekID = New clsData.tableFields("Forecaster Week ID", 0, OleDb.OleDbType.Integer, True)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = ForecasterWeekID
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fieldForecasterWeekID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Health And Safety Data" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14HealthandSafetyData
    Implements IDisposable

    Private Const tableName As String = "Health And Safety Data"

    Private fieldHealthAndSafetyDataID As clsData.tableFields
    ''' <summary>
    ''' Shares its name with the key column of clsv14HealthandSafetyDefns.
    ''' </summary>
    Private fieldHealthAndSafetyTitleID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Must stay equal to the two assignments in New, or the array will hold a Nothing element or
    ''' overflow.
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

    Public ReadOnly Property HealthAndSafetyDataID() As clsData.tableFields
        Get
            Return fieldHealthAndSafetyDataID
        End Get
    End Property

    Public ReadOnly Property HealthAndSafetyTitleID() As clsData.tableFields
        Get
            Return fieldHealthAndSafetyTitleID
        End Get
    End Property

    Public Sub New()
        ' Only this column is passed with the key flag True. Like every flag here, it is not kept
        ' by tableFields.
        fieldHealthAndSafetyDataID = New clsData.tableFields("Health And Safety Data ID", 0, OleDb.OleDbType.Integer, True)
        fieldHealthAndSafetyTitleID = New clsData.tableFields("Health And Safety Title ID", 0, OleDb.OleDbType.Integer, False)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = HealthAndSafetyDataID
        arrayFields(1) = HealthAndSafetyTitleID
    End Sub

    ''' <summary>
    ''' Both named fields become Nothing, but Fields still returns the two column objects.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldHealthAndSafetyDataID = Nothing
        fieldHealthAndSafetyTitleID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Health And Safety Definitions" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14HealthandSafetyDefns
    Implements IDisposable

    Private Const tableName As String = "Health And Safety Definitions"

    Private fieldHealthAndSafetyTitleID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    Friend iFieldsCount As Short = 1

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

    Public ReadOnly Property HealthAndSafetyTitleID() As clsData.tableFields
        Get
            Return fieldHealthAndSafetyTitleID
        End Get
    End Property

    Public Sub New()
        ' The key column here, named as a non-key column in clsv14HealthandSafetyData.
        fieldHealthAndSafetyTitleID = New clsData.tableFields("Health And Safety Title ID", 0, OleDb.OleDbType.Integer, True)

        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = HealthAndSafetyTitleID
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        fieldHealthAndSafetyTitleID = Nothing
    End Sub
End Class

''' <summary>
''' Describes the "Ingredient Details Row" table: its key column and the columns that link it to other tables.
''' </summary>
Public Class clsv14IngredientDetailsRow
    Implements IDisposable

    Private Const tableName As String = "Ingredient Details Row"

    Private fieldIngredientDetailsRowID As clsData.tableFields
    ''' <summary>
    ''' Not the key here. No class shown declares a column with this name as its key.
    ''' </summary>
    Private fieldDishID As clsData.tableFields
    ''' <summary>
    ''' The same name as the non-key column in clsv14CosterPriceByServiceArea, built as a separate
    ''' object.
    ''' </summary>
    Private fieldProductID As clsData.tableFields

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' 3 gives indices 0 to 2, matching the three assignments below.
    ''' </summary>
    Friend iFieldsCount As Short = 3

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

    Public ReadOnly Property IngredientDetailsRowID() As clsData.tableFields
        Get
            Return fieldIngredientDetailsRowID
        End Get
    End Property

    Public ReadOnly Property DishID() As clsData.tableFields
        Get
            Return fieldDishID
        End Get
    End Property

    Public ReadOnly Property ProductID() As clsData.tableFields
        Get
            Return fieldProductID
        End Get
    End Property

    Public Sub New()
        fieldIngredientDetailsRowID = New clsData.tableFields("Ingredient Details Row ID", 0, OleDb.OleDbType.Integer, True)
        fieldDishID = New clsData.tableFields("Dish ID", 0, OleDb.OleDbType.Integer, False)
        fieldProductID = New clsData.tableFields("Product ID", 0, OleDb.OleDbType.Integer, False)

        ' This order gives the select: [Ingredient Details Row ID], [Dish ID], [Product ID] FROM
        ' [Ingredient Details Row].
        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = IngredientDetailsRowID
        arrayFields(1) = DishID
        arrayFields(2) = ProductID
    End Sub

    ''' <summary>
    ''' As elsewhere, arrayFields keeps its three references after these fields are cleared, so the
    ''' array and the properties disagree after Dispose.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldIngredientDetailsRowID = Nothing
        fieldDishID = Nothing
        fieldProductID = Nothing
    End Sub
End Class

End Namespace
