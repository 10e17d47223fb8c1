Imports System.Data.OleDb
Namespace nsKitMan_v14_Data
    ''' <summary>
    ''' This class references a table in a database
    ''' </summary>

    Public Class clsv14SupplierOrderSheet
        Implements IDisposable

        ''' <summary>
        ''' Name returns this string unchanged. It names the table, and each column name is given in
        ''' New.
        ''' </summary>
        Private Const tableName As String = "SupplierOrderSheet"

        ''' <summary>
        ''' An array containing our defined fields from our table.
        ''' </summary>

        Friend arrayFields As clsData.tableFields()

        ''' <summary>
        ''' How many fields do we have, adjusted for base 1.
        ''' </summary>

        Friend iFieldsCount As Short

        ''' <summary>
        ''' The names of the fields within our table.
        ''' </summary>

        Private fieldOrderSheetID As clsData.tableFields
        ''' <summary>
        ''' Each field below has a read-only property of the same name, and New also places it in
        ''' arrayFields.
        ''' </summary>
        Private fieldSupplierID As clsData.tableFields
        Private fieldForecasterWeekID As clsData.tableFields
        Private fieldWeeklyPurchaseOrderNumber As clsData.tableFields
        Private fieldWeeklyPurchaseOrderNote As clsData.tableFields

        ''' <summary>
        ''' Returns the name of the table within the database.
        ''' </summary>

        Public ReadOnly Property Name() As String
            Get
                Return tableName
            End Get
        End Property

        ''' <summary>
        ''' Returns an array object containing the fields of the table within the database.
        ''' </summary>

        Public ReadOnly Property Fields() As clsData.tableFields()
            Get
                ' The array itself is returned, not a copy, so if a caller replaces an element,
                ' every later reader of Fields sees the replacement.
                Return arrayFields
            End Get
        End Property

        ''' <summary>
        ''' Returns a reference to the table containing the field referred to in the property name.
        ''' </summary>

        Public ReadOnly Property OrderSheetID() As clsData.tableFields
            Get
                Return fieldOrderSheetID
            End Get
        End Property
        Public ReadOnly Property SupplierID() As clsData.tableFields
            Get
                Return fieldSupplierID
            End Get
        End Property
        Public ReadOnly Property ForecasterWeekID() As clsData.tableFields
            Get
                Return fieldForecasterWeekID
            End Get
        End Property
        Public ReadOnly Property WeeklyPurchaseOrderNumber() As clsData.tableFields
            Get
                Return fieldWeeklyPurchaseOrderNumber
            End Get
        End Property
        Public ReadOnly Property WeeklyPurchaseOrderNote() As clsData.tableFields
            Get
                Return fieldWeeklyPurchaseOrderNote
            End Get
        End Property

        ''' <summary>
        ''' Object creation (establishes the links between fields within the RAM object and fields in the database)
        ''' </summary>

        Public Sub New()
            ' iFieldsCount holds the number of columns. The array runs 0 To iFieldsCount - 1, so 5
            ' gives slots 0 to 4, and this value must match the number of slots filled below.
            Me.iFieldsCount = 5
            ' The string is the column name as it appears in the database, spaces included. The
            ' last argument marks whether the column is required.
            Me.fieldOrderSheetID = New clsData.tableFields("Order Sheet ID", 0, OleDbType.Integer, True)
            Me.fieldSupplierID = New clsData.tableFields("Supplier ID", 0, OleDbType.Integer, True)
            Me.fieldForecasterWeekID = New clsData.tableFields("Forecaster Week ID", 0, OleDbType.Integer, True)
            Me.fieldWeeklyPurchaseOrderNumber = New clsData.tableFields("Weekly Purchase Order Number", 0, OleDbType.Integer, True)
            Me.fieldWeeklyPurchaseOrderNote = New clsData.tableFields("Weekly Purchase Order Note", 0, OleDbType.WChar, False)
            ' ReDim discards any earlier array, so the slots can only be filled after this line.
            ReDim Me.arrayFields(0 To iFieldsCount - 1)
            ' Fields returns the columns in the order of the slots filled here, so code that reads
            ' Fields by index depends on this order.
            Me.arrayFields(0) = Me.fieldOrderSheetID
            Me.arrayFields(1) = Me.fieldSupplierID
            Me.arrayFields(2) = Me.fieldForecasterWeekID
            Me.arrayFields(3) = Me.fieldWeeklyPurchaseOrderNumber
            Me.arrayFields(4) = Me.fieldWeeklyPurchaseOrderNote
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Sub Dispose() Implements System.IDisposable.Dispose
            ' Only the named fields are cleared. arrayFields keeps its entries, so after Dispose,
            ' Fields still returns them while the properties return Nothing. A second call only
            ' assigns Nothing again.
            Me.fieldOrderSheetID = Nothing
            Me.fieldSupplierID = Nothing
            Me.fieldForecasterWeekID = Nothing
            Me.fieldWeeklyPurchaseOrderNumber = Nothing
            Me.fieldWeeklyPurchaseOrderNote = Nothing
        End Sub

    End Class

    ''' <summary>
    ''' Describes the "Supplier Type" table. Unlike the other table names in this file, its name
    ''' contains a space, and Name returns it with the space.
    ''' </summary>
    Public Class clsv14SupplierType
        Implements IDisposable

        Private Const tableName As String = "Supplier Type"

        ''' <summary>
        ''' An array containing our defined fields from our table.
        ''' </summary>

        Friend arrayFields As clsData.tableFields()

        ''' <summary>
        ''' How many fields do we have, adjusted for base 1.
        ''' </summary>

        Friend iFieldsCount As Short

        ''' <summary>
        ''' The names of the fields within our table.
        ''' </summary>

        Private fieldSupplierTypeID As clsData.tableFields
        Private fieldSupplierTypeName As clsData.tableFields

        ''' <summary>
        ''' Returns the name of the table within the database.
        ''' </summary>

        Public ReadOnly Property Name() As String
            Get
                Return tableName
            End Get
        End Property

        ''' <summary>
        ''' Returns an array object containing the fields of the table within the database.
        ''' </summary>

        Public ReadOnly Property Fields() As clsData.tableFields()
            Get
                Return arrayFields
            End Get
        End Property

        ''' <summary>
        ''' Returns a reference to the table containing the field referred to in the property name.
        ''' </summary>

        Public ReadOnly Property SupplierTypeID() As clsData.tableFields
            Get
                Return fieldSupplierTypeID
            End Get
        End Property
        Public ReadOnly Property SupplierTypeName() As clsData.tableFields
            Get
                Return fieldSupplierTypeName
            End Get
        End Property

        ''' <summary>
        ''' Object creation (establishes the links between fields within the RAM object and fields in the database)
        ''' </summary>

        Public Sub New()
            ' Two columns, so arrayFields runs 0 To 1.
            Me.iFieldsCount = 2
            Me.fieldSupplierTypeID = New clsData.tableFields("Supplier Type ID", 0, OleDbType.Integer, True)
            Me.fieldSupplierTypeName = New clsData.tableFields("Supplier Type Name", 0, OleDbType.Integer, True)
            ' The slots are filled after the ReDim, in the same order as the properties.
            ReDim Me.arrayFields(0 To iFieldsCount - 1)
            Me.arrayFields(0) = Me.fieldSupplierTypeID
            Me.arrayFields(1) = Me.fieldSupplierTypeName
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Sub Dispose() Implements System.IDisposable.Dispose
            ' As in the other classes, arrayFields is left as it is, so Fields still returns both
            ' entries.
            Me.fieldSupplierTypeID = Nothing
            Me.fieldSupplierTypeName = Nothing
        End Sub

    End Class

    ''' <summary>
    ''' Describes the TastePanelData table, whose four columns are all created as required.
    ''' </summary>
    Public Class clsv14TastePanelData
        Implements IDisposable

        Private Const tableName As String = "TastePanelData"

        ''' <summary>
        ''' An array containing our defined fields from our table.
        ''' </summary>

        Friend arrayFields As clsData.tableFields()

        ''' <summary>
        ''' How many fields do we have, adjusted for base 1.
        ''' </summary>

        Friend iFieldsCount As Short

        ''' <summary>
        ''' The names of the fields within our table.
        ''' </summary>

        Private fieldTastePanelDataID As clsData.tableFields
        Private fieldTastePanelTitleID As clsData.tableFields
        Private fieldDishID As clsData.tableFields
        Private fieldTastePanelValue As clsData.tableFields

        ''' <summary>
        ''' Returns the name of the table within the database.
        ''' </summary>

        Public ReadOnly Property Name() As String
            Get
                Return tableName
            End Get
        End Property

        ''' <summary>
        ''' Returns an array object containing the fields of the table within the database.
        ''' </summary>

        Public ReadOnly Property Fields() As clsData.tableFields()
            Get
                Return arrayFields
            End Get
        End Property

        ''' <summary>
        ''' Returns a reference to the table containing the field referred to in the property name.
        ''' </summary>

        Public ReadOnly Property TastePanelDataID() As clsData.tableFields
            Get
                Return fieldTastePanelDataID
            End Get
        End Property
        Public ReadOnly Property TastePanelTitleID() As clsData.tableFields
            Get
                Return fieldTastePanelTitleID
            End Get
        End Property
        Public ReadOnly Property DishID() As clsData.tableFields
            Get
                Return fieldDishID
            End Get
        End Property
        Public ReadOnly Property TastePanelValue() As clsData.tableFields
            Get
                Return fieldTastePanelValue
            End Get
        End Property

        ''' <summary>
        ''' Object creation (establishes the links between fields within the RAM object and fields in the database)
        ''' </summary>

        Public Sub New()
            ' Four columns, so arrayFields runs 0 To 3.
            Me.iFieldsCount = 4
            Me.fieldTastePanelDataID = New clsData.tableFields("Taste Panel Data ID", 0, OleDbType.Integer, True)
            Me.fieldTastePanelTitleID = New clsData.tableFields("Taste Panel Title ID", 0, OleDbType.Integer, True)
            Me.fieldDishID = New clsData.tableFields("Dish ID", 0, OleDbType.Integer, True)
            Me.fieldTastePanelValue = New clsData.tableFields("Taste Panel Value", 0, OleDbType.Integer, True)
            ' iFieldsCount must already be set here, because it fixes the upper bound of the new
            ' array.
            ReDim Me.arrayFields(0 To iFieldsCount - 1)
            Me.arrayFields(0) = Me.fieldTastePanelDataID
            Me.arrayFields(1) = Me.fieldTastePanelTitleID
            Me.arrayFields(2) = Me.fieldDishID
            Me.arrayFields(3) = Me.fieldTastePanelValue
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Sub Dispose() Implements System.IDisposable.Dispose
            Me.fieldTastePanelDataID = Nothing
            Me.fieldTastePanelTitleID = Nothing
            Me.fieldDishID = Nothing
            Me.fieldTastePanelValue = Nothing
        End Sub

    End Class

    ''' <summary>
    ''' Describes the TastePanelDefns table.
    ''' </summary>
    Public Class clsv14TastePanelDefns
        Implements IDisposable

        Private Const tableName As String = "TastePanelDefns"

        ''' <summary>
        ''' An array containing our defined fields from our table.
        ''' </summary>

        Friend arrayFields As clsData.tableFields()

        ''' <summary>
        ''' How many fields do we have, adjusted for base 1.
        ''' </summary>

        Friend iFieldsCount As Short

        ''' <summary>
        ''' The names of the fields within our table.
        ''' </summary>

        Private fieldTastePanelTitleID As clsData.tableFields
        Private fieldTastePanelTitleName As clsData.tableFields
        Private fieldTastePanelMinimumScore As clsData.tableFields
        Private fieldTastePanelMaximumScore As clsData.tableFields

        ''' <summary>
        ''' Returns the name of the table within the database.
        ''' </summary>

        Public ReadOnly Property Name() As String
            Get
                Return tableName
            End Get
        End Property

        ''' <summary>
        ''' Returns an array object containing the fields of the table within the database.
        ''' </summary>

        Public ReadOnly Property Fields() As clsData.tableFields()
            Get
                Return arrayFields
            End Get
        End Property

        ''' <summary>
        ''' Returns a reference to the table containing the field referred to in the property name.
        ''' </summary>

        Public ReadOnly Property TastePanelTitleID() As clsData.tableFields
            Get
                Return fieldTastePanelTitleID
            End Get
        End Property
        Public ReadOnly Property TastePanelTitleName() As clsData.tableFields
            Get
                Return fieldTastePanelTitleName
            End Get
        End Property
        Public ReadOnly Property TastePanelMinimumScore() As clsData.tableFields
            Get
                Return fieldTastePanelMinimumScore
            End Get
        End Property
        Public ReadOnly Property TastePanelMaximumScore() As clsData.tableFields
            Get
                Return fieldTastePanelMaximumScore
            End Get
        End Property

        ''' <summary>
        ''' Object creation (establishes the links between fields within the RAM object and fields in the database)
        ''' </summary>

        Public Sub New()
            ' iFieldsCount counts every slot in arrayFields: four here, slots 0 To 3.
            Me.iFieldsCount = 4
            Me.fieldTastePanelTitleID = New clsData.tableFields("Taste Panel Title ID", 0, OleDbType.Integer, True)
            Me.fieldTastePanelTitleName = New clsData.tableFields("Taste Panel Title Name", 0, OleDbType.Integer, True)
            Me.fieldTastePanelMinimumScore = New clsData.tableFields("Taste Panel Minimum Score", 0, OleDbType.Integer, True)
            Me.fieldTastePanelMaximumScore = New clsData.tableFields("Taste Panel Maximum Score", 0, OleDbType.Integer, True)
            ReDim Me.arrayFields(0 To iFieldsCount - 1)
            Me.arrayFields(0) = Me.fieldTastePanelTitleID
            Me.arrayFields(1) = Me.fieldTastePanelTitleName
            Me.arrayFields(2) = Me.fieldTastePanelMinimumScore
            Me.arrayFields(3) = Me.fieldTastePanelMaximumScore
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Sub Dispose() Implements System.IDisposable.Dispose
            ' Clearing these leaves arrayFields(0) to arrayFields(3) pointing at the same objects.
            Me.fieldTastePanelTitleID = Nothing
            Me.fieldTastePanelTitleName = Nothing
            Me.fieldTastePanelMinimumScore = Nothing
            Me.fieldTastePanelMaximumScore = Nothing
        End Sub

    End Class

    ''' <summary>
    ''' Describes the Users table: eight columns, two of them optional.
    ''' </summary>
    Public Class clsv14Users
        Implements IDisposable

        Private Const tableName As String = "Users"

        ''' <summary>
        ''' An array containing our defined fields from our table.
        ''' </summary>

        Friend arrayFields As clsData.tableFields()

        ''' <summary>
        ''' How many fields do we have, adjusted for base 1.
        ''' </summary>

        Friend iFieldsCount As Short

        ''' <summary>
        ''' The names of the fields within our table.
        ''' </summary>

        Private fieldUserID As clsData.tableFields
        Private fieldForename As clsData.tableFields
        Private fieldSurname As clsData.tableFields
        Private fieldJobTitle As clsData.tableFields
        Private fieldUsername As clsData.tableFields
        Private fieldPassword As clsData.tableFields
        Private fieldLoginCount As clsData.tableFields
        Private fieldLastLoginDate As clsData.tableFields

        ''' <summary>
        ''' Returns the name of the table within the database.
        ''' </summary>

        Public ReadOnly Property Name() As String
            Get
                Return tableName
            End Get
        End Property

        ''' <summary>
        ''' Returns an array object containing the fields of the table within the database.
        ''' </summary>

        Public ReadOnly Property Fields() As clsData.tableFields()
            Get
                Return arrayFields
            End Get
        End Property

        ''' <summary>
        ''' Returns a reference to the table containing the field referred to in the property name.
        ''' </summary>

        Public ReadOnly Property UserID() As clsData.tableFields
            Get
                Return fieldUserID
            End Get
        End Property
        Public ReadOnly Property Forename() As clsData.tableFields
            Get
                Return fieldForename
            End Get
        End Property
        Public ReadOnly Property Surname() As clsData.tableFields
            Get
                Return fieldSurname
            End Get
        End Property
        Public ReadOnly Property JobTitle() As clsData.tableFields
            Get
                Return fieldJobTitle
            End Get
        End Property
        Public ReadOnly Property Username() As clsData.tableFields
            Get
                Return fieldUsername
            End Get
        End Property
        Public ReadOnly Property Password() As clsData.tableFields
            Get
                Return fieldPassword
            End Get
        End Property
        Public ReadOnly Property LoginCount() As clsData.tableFields
            Get
                Return fieldLoginCount
            End Get
        End Property
        Public ReadOnly Property LastLoginDate() As clsData.tableFields
            Get
                Return fieldLastLoginDate
            End Get
        End Property

        ''' <summary>
        ''' Object creation (establishes the links between fields within the RAM object and fields in the database)
        ''' </summary>

        Public Sub New()
            ' Eight columns, so arrayFields runs 0 To 7.
            Me.iFieldsCount = 8
            Me.fieldUserID = New clsData.tableFields("User ID", 0, OleDbType.Integer, True)
            Me.fieldForename = New clsData.tableFields("Forename", 0, OleDbType.Integer, True)
            Me.fieldSurname = New clsData.tableFields("Surname", 0, OleDbType.Integer, True)
            Me.fieldJobTitle = New clsData.tableFields("Job Title", 0, OleDbType.Integer, True)
            Me.fieldUsername = New clsData.tableFields("Username", 0, OleDbType.Integer, True)
            Me.fieldPassword = New clsData.tableFields("Password", 0, OleDbType.Integer, True)
            ' False marks Login Count and Last Login Date as not required. Every other column
            ' created in this file passes True.
            Me.fieldLoginCount = New clsData.tableFields("Login Count", 0, OleDbType.Integer, False)
            Me.fieldLastLoginDate = New clsData.tableFields("Last Login Date", 0, OleDbType.Integer, False)
            ' The ReDim uses the count set above, so a column added to this class needs both a
            ' higher count and a new slot assignment.
            ReDim Me.arrayFields(0 To iFieldsCount - 1)
            Me.arrayFields(0) = Me.fieldUserID
            Me.arrayFields(1) = Me.fieldForename
            Me.arrayFields(2) = Me.fieldSurname
            Me.arrayFields(3) = Me.fieldJobTitle
            Me.arrayFields(4) = Me.fieldUsername
            Me.arrayFields(5) = Me.fieldPassword
            Me.arrayFields(6) = Me.fieldLoginCount
            Me.arrayFields(7) = Me.fieldLastLoginDate
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Sub Dispose() Implements System.IDisposable.Dispose
            ' Clearing these leaves arrayFields(0) to arrayFields(7) pointing at the same objects.
            Me.fieldUserID = Nothing
            Me.fieldForename = Nothing
            Me.fieldSurname = Nothing
            Me.fieldJobTitle = Nothing
            Me.fieldUsername = Nothing
            Me.fieldPassword = Nothing
            Me.fieldLoginCount = Nothing
            Me.fieldLastLoginDate = Nothing
        End Sub

    End Class

End Namespace
