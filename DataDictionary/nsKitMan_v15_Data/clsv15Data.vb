' Defines the version 15 table layouts, each as an ordered array of clsData.tableFields column
' definitions. Most classes inherit their v14 counterpart and follow the same constructor
' sequence. MyBase.New builds the v14 array, iFieldsCount is raised by NEW_FIELDS_COUNT, the new
' tableFields are created, arrayFields is resized with ReDim Preserve, and the new fields go into
' fixed slots after the inherited ones. The Stock Row and Stock Sheet classes inherit nothing and
' build their arrays from scratch. Each Dispose clears the class's own field references after
' calling any base Dispose.
Namespace nsKitMan_v15_Data

#Region "Version 15 Classes"

#Region "TabulationTables"

    ''' <summary>
    ''' Extends the v14 dish layout with four photo captions, a completed unit and a completed flag,
    ''' appended as six columns after the inherited ones.
    ''' </summary>
    Public Class clsv15DishDetails
        Inherits nsKitMan_v14_Data.clsv14DishDetails

        ''' <summary>
        ''' Must equal the number of slots assigned at the end of the constructor, or the array ends
        ''' up with Nothing entries or too few slots.
        ''' </summary>
        Private Const NEW_FIELDS_COUNT As Integer = 6

        ''' <summary>
        ''' These fields hold the same objects as array slots 43 to 48, so the named properties and
        ''' the Fields array expose one definition per column.
        ''' </summary>
        Private fieldPhoto1Caption As clsData.tableFields
        Private fieldPhoto2Caption As clsData.tableFields
        Private fieldPhoto3Caption As clsData.tableFields
        Private fieldPhoto4Caption As clsData.tableFields
        Private fieldCompletedUnit As clsData.tableFields
        Private fieldDishCompleted As clsData.tableFields


        Public ReadOnly Property Photo1Caption() As clsData.tableFields
            Get
                Photo1Caption = fieldPhoto1Caption
            End Get
        End Property

        Public ReadOnly Property Photo2Caption() As clsData.tableFields
            Get
                Photo2Caption = fieldPhoto2Caption
            End Get
        End Property

        Public ReadOnly Property Photo3Caption() As clsData.tableFields
            Get
                Photo3Caption = fieldPhoto3Caption
            End Get
        End Property

        Public ReadOnly Property Photo4Caption() As clsData.tableFields
            Get
                Photo4Caption = fieldPhoto4Caption
            End Get
        End Property

        Public ReadOnly Property CompletedUnit() As clsData.tableFields
            Get
                CompletedUnit = fieldCompletedUnit
            End Get
        End Property

        Public ReadOnly Property DishCompleted() As clsData.tableFields
            Get
                DishCompleted = fieldDishCompleted
            End Get
        End Property

        Public Sub New()

            ' Must run first, because the base constructor fills arrayFields and sets iFieldsCount
            ' for the v14 layout, and every later step here extends that state.
            MyBase.New()

            ' The count is raised before the resize, so the ReDim below gets the new total length.
            iFieldsCount += NEW_FIELDS_COUNT

            ' In this file only VarWChar fields carry a nonzero size (50, 6, 20); Boolean,
            ' Integer, Single, Currency and DBDate fields pass 0.
            fieldPhoto1Caption = New clsData.tableFields("Photo 1 caption", 50, OleDb.OleDbType.VarWChar, True)
            fieldPhoto2Caption = New clsData.tableFields("Photo 2 caption", 50, OleDb.OleDbType.VarWChar, True)
            fieldPhoto3Caption = New clsData.tableFields("Photo 3 caption", 50, OleDb.OleDbType.VarWChar, True)
            fieldPhoto4Caption = New clsData.tableFields("Photo 4 caption", 50, OleDb.OleDbType.VarWChar, True)
            fieldCompletedUnit = New clsData.tableFields("Completed Unit", 6, OleDb.OleDbType.VarWChar, True)
            ' Boolean column, so the size argument is 0, like every non-text field in this file.
            fieldDishCompleted = New clsData.tableFields("Dish Completed", 0, OleDb.OleDbType.Boolean, True)
            ' ReDim Preserve keeps the inherited entries and adds empty slots at the end. If the
            ' base supplies 43 fields, the count becomes 43 + 6 = 49, the upper bound 48, and
            ' slots 43 to 48 are free for the new fields.
            ReDim Preserve arrayFields(iFieldsCount - 1)

            ' The fixed indices only line up with the new tail when the base count is exactly 43.
            ' With a different base count, slots are left as Nothing or an assignment raises
            ' IndexOutOfRangeException.
            arrayFields(43) = fieldPhoto1Caption
            arrayFields(44) = fieldPhoto2Caption
            arrayFields(45) = fieldPhoto3Caption
            arrayFields(46) = fieldPhoto4Caption
            arrayFields(47) = fieldCompletedUnit
            arrayFields(48) = fieldDishCompleted

        End Sub

        ''' <summary>
        ''' Calls the base first so the v14 references are released, then drops the six references
        ''' this class added.
        ''' </summary>
        Public Sub Dispose()
            MyBase.Dispose()

            fieldPhoto1Caption = Nothing
            fieldPhoto2Caption = Nothing
            fieldPhoto3Caption = Nothing
            fieldPhoto4Caption = Nothing
            fieldCompletedUnit = Nothing
            fieldDishCompleted = Nothing

        End Sub

    End Class

#End Region

#Region "DefinitionTables"

    ''' <summary>
    ''' Adds one Integer column to the v14 dish type layout.
    ''' </summary>
    Public Class clsv15DishTypeDefns
        Inherits nsKitMan_v14_Data.clsv14DishTypeDefns

        ''' <summary>
        ''' One new field, so the array grows by exactly one slot.
        ''' </summary>
        Private Const NEW_FIELDS_COUNT As Integer = 1

        Private fieldInternalSupplierID As clsData.tableFields

        Public ReadOnly Property InternalSupplierID() As clsData.tableFields
            Get
                InternalSupplierID = fieldInternalSupplierID
            End Get
        End Property

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Unlike most new fields in this file, this one passes False as the final flag. With
            ' the v14 layout holding 2 fields, the count becomes 3 and the new field takes slot 2.
            fieldInternalSupplierID = New clsData.tableFields("Internal Supplier ID", 0, OleDb.OleDbType.Integer, False)

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

            ' grow by new fields
            arrayFields(2) = fieldInternalSupplierID

        End Sub

        ''' <summary>
        ''' Clears the single added reference after the base has released its own.
        ''' </summary>
        Public Sub Dispose()
            MyBase.Dispose()

            fieldInternalSupplierID = Nothing

        End Sub

    End Class

#End Region

#Region "LinkTables"

    ''' <summary>
    ''' Keeps the v14 covers row layout unchanged. With NEW_FIELDS_COUNT at 0, the resize below
    ''' allocates an array of the same length with the same contents.
    ''' </summary>
    Public Class clsv15ForecasterCoversRow
        Inherits nsKitMan_v14_Data.clsv14ForecasterCoversRow

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            ' Adding 0 leaves the count as the base set it, so the following ReDim bound equals
            ' the current upper bound.
            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        ''' <summary>
        ''' No fields of its own, so disposal is just the base call.
        ''' </summary>
        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same layout as the v14 period details; the constructor runs the standard steps with zero
    ''' added fields.
    ''' </summary>
    Public Class clsv15ForecasterPeriodDetails
        Inherits nsKitMan_v14_Data.clsv14ForecasterPeriodDetails

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        ''' <summary>
        ''' Only forwards to the base Dispose, since this class holds no extra references.
        ''' </summary>
        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Carries the v14 service areas layout forward with no new columns.
    ''' </summary>
    Public Class clsv15ForecasterServiceAreas
        Inherits nsKitMan_v14_Data.clsv14ForecasterServiceAreas

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Zero added fields, so the array length and order match the v14 week layout.
    ''' </summary>
    Public Class clsv15ForecasterWeek
        Inherits nsKitMan_v14_Data.clsv14ForecasterWeek

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Health and safety data columns are inherited unchanged from v14.
    ''' </summary>
    Public Class clsv15HealthandSafetyData
        Inherits nsKitMan_v14_Data.clsv14HealthandSafetyData

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Health and safety definitions keep the v14 field set; the resize is a same-length copy.
    ''' </summary>
    Public Class clsv15HealthandSafetyDefns
        Inherits nsKitMan_v14_Data.clsv14HealthandSafetyDefns

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Ingredient detail rows gain no columns in version 15.
    ''' </summary>
    Public Class clsv15IngredientDetailsRow
        Inherits nsKitMan_v14_Data.clsv14IngredientDetailsRow

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Extends the v14 outlet layout with an Integer type ID and a 20-character text prefix.
    ''' </summary>
    Public Class clsv15OutletDetails
        Inherits nsKitMan_v14_Data.clsv14OutletDetails

        Private Const NEW_FIELDS_COUNT As Integer = 2

        Private fieldInternalSupplierTypeID As clsData.tableFields
        Private fieldPurchaseOrderPrefix As clsData.tableFields

        Public ReadOnly Property InternalSupplierTypeID() As clsData.tableFields
            Get
                InternalSupplierTypeID = fieldInternalSupplierTypeID
            End Get
        End Property

        Public ReadOnly Property PurchaseOrderPrefix() As clsData.tableFields
            Get
                PurchaseOrderPrefix = fieldPurchaseOrderPrefix
            End Get
        End Property

        Public Sub New()

            MyBase.New()

            ' reflect the additional fields
            iFieldsCount += NEW_FIELDS_COUNT

            ' field creation
            fieldInternalSupplierTypeID = New clsData.tableFields("Internal Supplier Type ID", 0, OleDb.OleDbType.Integer, True)
            ' With 28 inherited fields, the count becomes 30 and the two new fields take slots 28
            ' and 29, in the order created here.
            fieldPurchaseOrderPrefix = New clsData.tableFields("Purchase Order Prefix", 20, OleDb.OleDbType.VarWChar, True)

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

            ' grow by new fields
            arrayFields(28) = fieldInternalSupplierTypeID
            ' If the base count is not 28, these fixed slots no longer sit at the end of the
            ' resized array.
            arrayFields(29) = fieldPurchaseOrderPrefix


        End Sub

        ''' <summary>
        ''' Base references are released first, then the two added here.
        ''' </summary>
        Public Sub Dispose()
            MyBase.Dispose()

            fieldInternalSupplierTypeID = Nothing
            fieldPurchaseOrderPrefix = Nothing

        End Sub

    End Class

    ''' <summary>
    ''' Price history keeps the v14 columns exactly.
    ''' </summary>
    Public Class clsv15PriceHistory
        Inherits nsKitMan_v14_Data.clsv14PriceHistory

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Adds a single Boolean column to the v14 product layout.
    ''' </summary>
    Public Class clsv15ProductDetails
        Inherits nsKitMan_v14_Data.clsv14ProductDetails

        Private Const NEW_FIELDS_COUNT As Integer = 1

        Private fieldHideProduct As clsData.tableFields

        Public ReadOnly Property HideProduct() As clsData.tableFields
            Get
                HideProduct = fieldHideProduct
            End Get
        End Property

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Boolean with size 0. The array grows from 8 to 9, so the new field lands in slot 8,
            ' the last one.
            fieldHideProduct = New clsData.tableFields("Hide Product", 0, OleDb.OleDbType.Boolean, True)

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

            ' grow by new fields
            arrayFields(8) = fieldHideProduct

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()

            fieldHideProduct = Nothing

        End Sub

    End Class

    ''' <summary>
    ''' Purchase orders add nothing in version 15; the constructor only repeats the resize step.
    ''' </summary>
    Public Class clsv15PurchaseOrder
        Inherits nsKitMan_v14_Data.clsv14PurchaseOrder

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Purchase order rows keep the v14 layout.
    ''' </summary>
    Public Class clsv15PurchaseOrderRow
        Inherits nsKitMan_v14_Data.clsv14PurchaseOrderRow

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Daily invoice rows are unchanged from v14.
    ''' </summary>
    Public Class clsv15PurchaseTrackerDailyInvoicesRow
        Inherits nsKitMan_v14_Data.clsv14PurchaseTrackerDailyInvoicesRow

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    Public Class clsv15PurchaseTrackerPeriodDetails
        Inherits nsKitMan_v14_Data.clsv14PurchaseTrackerPeriodDetails

        ''' <summary>
        ''' One extra column, a currency value, appended after the v14 period fields.
        ''' </summary>
        Private Const NEW_FIELDS_COUNT As Integer = 1

        Private fieldStaffWageCost As clsData.tableFields

        Public ReadOnly Property StaffWageCost() As clsData.tableFields
            Get
                StaffWageCost = fieldStaffWageCost
            End Get
        End Property

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Currency type with size 0 and the final flag False. A base of 7 fields grows to 8,
            ' putting this definition in slot 7.
            fieldStaffWageCost = New clsData.tableFields("Staff Wage Cost", 0, OleDb.OleDbType.Currency, False)

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

            ' grow by new fields
            arrayFields(7) = fieldStaffWageCost

        End Sub

        ''' <summary>
        ''' Drops the wage cost reference after the base releases its own.
        ''' </summary>
        Public Sub Dispose()
            MyBase.Dispose()

            fieldStaffWageCost = Nothing

        End Sub

    End Class

    ''' <summary>
    ''' Sales tracker period details carry no new fields.
    ''' </summary>
    Public Class clsv15SalesTrackerPeriodDetails
        Inherits nsKitMan_v14_Data.clsv14SalesTrackerPeriodDetails

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Sales tracker rows keep their v14 columns unchanged.
    ''' </summary>
    Public Class clsv15SalesTrackerRow
        Inherits nsKitMan_v14_Data.clsv14SalesTrackerRow

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Standalone table definition that inherits no earlier version. It sets its own count, creates
    ''' four fields and fills a freshly sized array.
    ''' </summary>
    Public Class clsv15StockRow
        Implements System.IDisposable

        Private Const tableName As String = "Stock Row"

        ''' <summary>
        ''' The array and count are Friend and carry the same names that the derived classes in this
        ''' file use for their inherited state.
        ''' </summary>
        Friend arrayFields() As clsData.tableFields
        ''' <summary>
        ''' Declared Short here; four fields fit easily.
        ''' </summary>
        Friend iFieldsCount As Short

        Private fieldStockRowID As clsData.tableFields
        Private fieldStockSheetID As clsData.tableFields
        Private fieldProductID As clsData.tableFields
        Private fieldStockQuantity As clsData.tableFields

        Public ReadOnly Property Name() As String
            Get
                Name = tableName
            End Get
        End Property

        ''' <summary>
        ''' Returns the column definitions in slot order: row ID, sheet ID, product ID, quantity.
        ''' </summary>
        Public ReadOnly Property Fields() As clsData.tableFields()
            Get
                Fields = (arrayFields)
            End Get
        End Property

        Public ReadOnly Property StockRowID() As clsData.tableFields
            Get
                StockRowID = (fieldStockRowID)
            End Get
        End Property

        Public ReadOnly Property StockSheetID() As clsData.tableFields
            Get
                StockSheetID = (fieldStockSheetID)
            End Get
        End Property

        Public ReadOnly Property ProductID() As clsData.tableFields
            Get
                ProductID = (fieldProductID)
            End Get
        End Property

        Public ReadOnly Property StockQuantity() As clsData.tableFields
            Get
                StockQuantity = (fieldStockQuantity)
            End Get
        End Property

        ''' <summary>
        ''' Sets the count to 4 directly instead of adding to a base value, because no base array
        ''' exists.
        ''' </summary>
        Public Sub New()
            ' work out the array size
            iFieldsCount = 4

            ' define each field
            fieldStockRowID = New clsData.tableFields("Stock Row ID", 0, OleDb.OleDbType.Integer, True)
            ' Has the same name and Integer type as the ID field defined by clsv15StockSheet.
            fieldStockSheetID = New clsData.tableFields("Stock Sheet ID", 0, OleDb.OleDbType.Integer, True)
            fieldProductID = New clsData.tableFields("Product ID", 0, OleDb.OleDbType.Integer, True)
            ' The quantity is stored as Single, so it can hold fractional amounts.
            fieldStockQuantity = New clsData.tableFields("Stock Quantity", 0, OleDb.OleDbType.Single, True)

            ' initialise the array
            ReDim arrayFields(iFieldsCount - 1)

            ' assign the field definitions to the array
            arrayFields(0) = fieldStockRowID
            ' The slot order here sets the column order that Fields reports.
            arrayFields(1) = fieldStockSheetID
            arrayFields(2) = fieldProductID
            arrayFields(3) = fieldStockQuantity

        End Sub

        ''' <summary>
        ''' Implements IDisposable directly, since there is no base Dispose to chain to.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose

            fieldStockRowID = Nothing
            fieldStockSheetID = Nothing
            fieldProductID = Nothing
            fieldStockQuantity = Nothing

        End Sub

    End Class

    ''' <summary>
    ''' Standalone three-column definition built the same way as the stock row class, with no base
    ''' class.
    ''' </summary>
    Public Class clsv15StockSheet
        Implements System.IDisposable

        ''' <summary>
        ''' This name is returned by the Name property.
        ''' </summary>
        Private Const tableName As String = "Stock Sheet"

        Friend arrayFields() As clsData.tableFields
        Friend iFieldsCount As Short

        Private fieldStockSheetID As clsData.tableFields
        Private fieldDate As clsData.tableFields
        Private fieldSupplierID As clsData.tableFields


        ''' <summary>
        ''' Returns the constant table name.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Name = tableName
            End Get
        End Property

        ''' <summary>
        ''' Returns the array in the order sheet ID, date, supplier ID.
        ''' </summary>
        Public ReadOnly Property Fields() As clsData.tableFields()
            Get
                Fields = (arrayFields)
            End Get
        End Property

        Public ReadOnly Property StockSheetID() As clsData.tableFields
            Get
                StockSheetID = (fieldStockSheetID)
            End Get
        End Property


        ''' <summary>
        ''' The property name differs from its backing field, which is named fieldDate and defines
        ''' the column "Date".
        ''' </summary>
        Public ReadOnly Property StockDate() As clsData.tableFields
            Get
                StockDate = (fieldDate)
            End Get
        End Property

        Public ReadOnly Property SupplierID() As clsData.tableFields
            Get
                SupplierID = (fieldSupplierID)
            End Get
        End Property

        ''' <summary>
        ''' Count fixed at 3, matching the three slots filled below.
        ''' </summary>
        Public Sub New()
            ' work out the array size
            iFieldsCount = 3

            ' define each field
            fieldStockSheetID = New clsData.tableFields("Stock Sheet ID", 0, OleDb.OleDbType.Integer, True)
            ' DBDate column; like the other non-text fields, its size is 0.
            fieldDate = New clsData.tableFields("Date", 0, OleDb.OleDbType.DBDate, True)
            fieldSupplierID = New clsData.tableFields("Supplier ID", 0, OleDb.OleDbType.Integer, True)

            ' initialise the array
            ReDim arrayFields(iFieldsCount - 1)

            ' assign the field definitions to the array
            arrayFields(0) = fieldStockSheetID
            arrayFields(1) = fieldDate
            arrayFields(2) = fieldSupplierID

        End Sub

        ''' <summary>
        ''' Clears all three field references; this class has no base Dispose.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose
            fieldStockSheetID = Nothing
            fieldDate = Nothing
            fieldSupplierID = Nothing

        End Sub

    End Class

    ''' <summary>
    ''' Adds a Boolean column to the v14 supplier layout.
    ''' </summary>
    Public Class clsv15SupplierDetails
        Inherits nsKitMan_v14_Data.clsv14SupplierDetails

        Private Const NEW_FIELDS_COUNT As Integer = 1

        Private fieldHideSupplier As clsData.tableFields

        Public ReadOnly Property HideSupplier() As clsData.tableFields
            Get
                HideSupplier = fieldHideSupplier
            End Get
        End Property

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' A base of 24 fields grows to 25, so this field takes slot 24.
            fieldHideSupplier = New clsData.tableFields("Hide Supplier", 0, OleDb.OleDbType.Boolean, True)

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

            ' grow by new fields
            arrayFields(24) = fieldHideSupplier

        End Sub

        ''' <summary>
        ''' Base references are released first, then the one added here.
        ''' </summary>
        Public Sub Dispose()
            MyBase.Dispose()

            fieldHideSupplier = Nothing

        End Sub

    End Class

    ''' <summary>
    ''' Supplier order sheets keep the v14 fields.
    ''' </summary>
    Public Class clsv15SupplierOrderSheet
        Inherits nsKitMan_v14_Data.clsv14SupplierOrderSheet

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Supplier types add no columns in this version.
    ''' </summary>
    Public Class clsv15SupplierType
        Inherits nsKitMan_v14_Data.clsv14SupplierType

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Taste panel data carries its v14 layout forward.
    ''' </summary>
    Public Class clsv15TastePanelData
        Inherits nsKitMan_v14_Data.clsv14TastePanelData

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Taste panel definitions are unchanged; the resize copies the same length.
    ''' </summary>
    Public Class clsv15TastePanelDefns
        Inherits nsKitMan_v14_Data.clsv14TastePanelDefns

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' The user table keeps its v14 fields; Dispose only forwards to the base.
    ''' </summary>
    Public Class clsv15Users
        Inherits nsKitMan_v14_Data.clsv14Users

        Private Const NEW_FIELDS_COUNT As Integer = 0

        Public Sub New()

            MyBase.New()

            iFieldsCount += NEW_FIELDS_COUNT

            ' Redefine the size of the array and then assign the field definitions to the array.
            ReDim Preserve arrayFields(iFieldsCount - 1)

        End Sub

        Public Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

#End Region

#End Region

End Namespace
