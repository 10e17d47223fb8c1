' Describes the columns of a set of OleDb tables as clsData.tableFields descriptors, each built
' from a column name, a number that is nonzero only for VarWChar columns, and an OleDbType.
' clsv155NutritionalInformation builds its whole 22-entry column list itself. Every other class
' extends the matching nsKitMan_v15_Data class. In those classes the constructor runs after the
' base constructor, raises the inherited iFieldsCount by NEW_FIELDS_COUNT, grows arrayFields with
' ReDim Preserve and writes its new descriptors into fixed slots at the end. Each column is
' reachable both through its own property and by position in arrayFields, and Dispose clears the
' per-column references, base ones first.
Imports System.Data.OleDb

Namespace nsKitMan_v155_Data
Public Class clsv155NutritionalInformation
    Implements IDisposable


    ''' <summary>
    ''' Value returned by Name; like most column names below it contains spaces, so it is kept
    ''' exactly as written here.
    ''' </summary>
    Private Const tableName As String = "Nutritional Information"

    ''' <summary>
    ''' Holds the descriptors in column order once the constructor has run. Fields hands out this
    ''' same array object rather than a copy, so a caller that replaces an entry changes what every
    ''' other reader of Fields sees.
    ''' </summary>
    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Must equal the number of assignments in the constructor. ReDim takes an upper bound, so 22
    ''' gives slots 0 to 21. A larger value leaves trailing Nothing entries, and a smaller one makes
    ''' the last assignments throw IndexOutOfRangeException.
    ''' </summary>
    Friend Const FIELDS_COUNT As Integer = 22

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

    ''' <summary>
    ''' Only this descriptor passes True as a fourth argument; the rest of this class uses the
    ''' three-argument form, and the numeric and Boolean columns all pass 0 as the second argument.
    ''' </summary>
    Private fieldProductNutritionID As New clsData.tableFields("Product Nutrition ID", 0, OleDbType.Integer, True)
    Private fieldProductID As New clsData.tableFields("Product ID", 0, OleDbType.Integer)
    ''' <summary>
    ''' Both energy columns are Integer, while the other per-100g amounts below are Double, so only
    ''' those hold fractional values.
    ''' </summary>
    Private fieldNutrition100gEnergyKJ As New clsData.tableFields("Nutrition/100g - Energy kJ", 0, OleDbType.Integer)
    Private fieldNutrition100gEnergyKCal As New clsData.tableFields("Nutrition/100g - Energy kcal", 0, OleDbType.Integer)
    Private fieldNutrition100gProtein As New clsData.tableFields("Nutrition/100g - Protein", 0, OleDbType.Double)
    Private fieldNutrition100gCarbohydrates As New clsData.tableFields("Nutrition/100g - Carbohydrates", 0, OleDbType.Double)
    Private fieldNutrition100gCarbohydratesSugars As New clsData.tableFields("Nutrition/100g - Carbohydrates (sugars)", 0, OleDbType.Double)
    Private fieldNutrition100gFat As New clsData.tableFields("Nutrition/100g - Fat", 0, OleDbType.Double)
    Private fieldNutrition100gFatSaturates As New clsData.tableFields("Nutrition/100g - Fat (saturates)", 0, OleDbType.Double)
    Private fieldNutrition100gFatMonoUnsaturates As New clsData.tableFields("Nutrition/100g - Fat (mono-unsaturates)", 0, OleDbType.Double)
    Private fieldNutrition100gFatPolyUnsaturates As New clsData.tableFields("Nutrition/100g - Fat (poly-unsaturates)", 0, OleDbType.Double)
    Private fieldNutrition100gFibre As New clsData.tableFields("Nutrition/100g - Fibre", 0, OleDbType.Double)
    Private fieldNutrition100gSodium As New clsData.tableFields("Nutrition/100g - Sodium", 0, OleDbType.Double)
    Private fieldVegetarian As New clsData.tableFields("Vegetarian", 0, OleDbType.Boolean)
    Private fieldVegan As New clsData.tableFields("Vegan", 0, OleDbType.Boolean)
    Private fieldGlutenFree As New clsData.tableFields("GlutenFree", 0, OleDbType.Boolean)
    Private fieldEggFree As New clsData.tableFields("EggFree", 0, OleDbType.Boolean)
    Private fieldDairyFree As New clsData.tableFields("DairyFree", 0, OleDbType.Boolean)
    Private fieldMayContainNuts As New clsData.tableFields("May Contain Nuts", 0, OleDbType.Boolean)
    Private fieldMayContainPork As New clsData.tableFields("May Contain Pork", 0, OleDbType.Boolean)
    Private fieldMayContainBeef As New clsData.tableFields("May Contain Beef", 0, OleDbType.Boolean)
    Private fieldConversionFactor As New clsData.tableFields("Conversion Factor", 0, OleDbType.Double)

    ''' <summary>
    ''' Each property returns the same descriptor object that the constructor stores in arrayFields,
    ''' so reaching a column by name or by position gives one shared instance until Dispose runs.
    ''' </summary>
    Public ReadOnly Property ProductNutritionID() As clsData.tableFields
        Get
            Return fieldProductNutritionID
        End Get
    End Property
    Public ReadOnly Property ProductID() As clsData.tableFields
        Get
            Return fieldProductID
        End Get
    End Property
    Public ReadOnly Property Nutrition100gEnergyKJ() As clsData.tableFields
        Get
            Return fieldNutrition100gEnergyKJ
        End Get
    End Property
    Public ReadOnly Property Nutrition100gEnergyKCal() As clsData.tableFields
        Get
            Return fieldNutrition100gEnergyKCal
        End Get
    End Property
    Public ReadOnly Property Nutrition100gProtein() As clsData.tableFields
        Get
            Return fieldNutrition100gProtein
        End Get
    End Property
    Public ReadOnly Property Nutrition100gCarbohydrates() As clsData.tableFields
        Get
            Return fieldNutrition100gCarbohydrates
        End Get
    End Property
    Public ReadOnly Property Nutrition100gCarbohydratesSugars() As clsData.tableFields
        Get
            Return fieldNutrition100gCarbohydratesSugars
        End Get
    End Property
    Public ReadOnly Property Nutrition100gFat() As clsData.tableFields
        Get
            Return fieldNutrition100gFat
        End Get
    End Property
    Public ReadOnly Property Nutrition100gFatSaturates() As clsData.tableFields
        Get
            Return fieldNutrition100gFatSaturates
        End Get
    End Property
    Public ReadOnly Property Nutrition100gFatMonoUnsaturates() As clsData.tableFields
        Get
            Return fieldNutrition100gFatMonoUnsaturates
        End Get
    End Property
    Public ReadOnly Property Nutrition100gFatPolyUnsaturates() As clsData.tableFields
        Get
            Return fieldNutrition100gFatPolyUnsaturates
        End Get
    End Property
    Public ReadOnly Property Nutrition100gFibre() As clsData.tableFields
        Get
            Return fieldNutrition100gFibre
        End Get
    End Property
    Public ReadOnly Property Nutrition100gSodium() As clsData.tableFields
        Get
            Return fieldNutrition100gSodium
        End Get
    End Property
    Public ReadOnly Property Vegetarian() As clsData.tableFields
        Get
            Return fieldVegetarian
        End Get
    End Property
    Public ReadOnly Property Vegan() As clsData.tableFields
        Get
            Return fieldVegan
        End Get
    End Property
    Public ReadOnly Property GlutenFree() As clsData.tableFields
        Get
            Return fieldGlutenFree
        End Get
    End Property
    Public ReadOnly Property EggFree() As clsData.tableFields
        Get
            Return fieldEggFree
        End Get
    End Property
    Public ReadOnly Property DairyFree() As clsData.tableFields
        Get
            Return fieldDairyFree
        End Get
    End Property
    Public ReadOnly Property MayContainNuts() As clsData.tableFields
        Get
            Return fieldMayContainNuts
        End Get
    End Property
    Public ReadOnly Property MayContainPork() As clsData.tableFields
        Get
            Return fieldMayContainPork
        End Get
    End Property
    Public ReadOnly Property MayContainBeef() As clsData.tableFields
        Get
            Return fieldMayContainBeef
        End Get
    End Property
    Public ReadOnly Property ConversionFactor() As clsData.tableFields
        Get
            Return fieldConversionFactor
        End Get
    End Property

    ''' <summary>
    ''' Field initializers run before this body, so every descriptor already exists when it is
    ''' copied in. The index chosen here fixes the column position, for example Product ID at 1 and
    ''' Conversion Factor last at 21.
    ''' </summary>
    Public Sub New()
        ReDim arrayFields(FIELDS_COUNT - 1)

        arrayFields(0) = fieldProductNutritionID
        arrayFields(1) = fieldProductID
        arrayFields(2) = fieldNutrition100gEnergyKJ
        arrayFields(3) = fieldNutrition100gEnergyKCal
        arrayFields(4) = fieldNutrition100gProtein
        arrayFields(5) = fieldNutrition100gCarbohydrates
        arrayFields(6) = fieldNutrition100gCarbohydratesSugars
        arrayFields(7) = fieldNutrition100gFat
        arrayFields(8) = fieldNutrition100gFatSaturates
        arrayFields(9) = fieldNutrition100gFatMonoUnsaturates
        arrayFields(10) = fieldNutrition100gFatPolyUnsaturates
        arrayFields(11) = fieldNutrition100gFibre
        arrayFields(12) = fieldNutrition100gSodium
        arrayFields(13) = fieldVegetarian
        arrayFields(14) = fieldVegan
        arrayFields(15) = fieldGlutenFree
        arrayFields(16) = fieldEggFree
        arrayFields(17) = fieldDairyFree
        arrayFields(18) = fieldMayContainNuts
        arrayFields(19) = fieldMayContainPork
        arrayFields(20) = fieldMayContainBeef
        arrayFields(21) = fieldConversionFactor
    End Sub

    ''' <summary>
    ''' Clears only the per-column fields. arrayFields keeps its references, so after this Fields
    ''' still returns all 22 descriptors while each named property returns Nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldProductNutritionID = Nothing
        fieldProductID = Nothing
        fieldNutrition100gEnergyKJ = Nothing
        fieldNutrition100gEnergyKCal = Nothing
        fieldNutrition100gProtein = Nothing
        fieldNutrition100gCarbohydrates = Nothing
        fieldNutrition100gCarbohydratesSugars = Nothing
        fieldNutrition100gFat = Nothing
        fieldNutrition100gFatSaturates = Nothing
        fieldNutrition100gFatMonoUnsaturates = Nothing
        fieldNutrition100gFatPolyUnsaturates = Nothing
        fieldNutrition100gFibre = Nothing
        fieldNutrition100gSodium = Nothing
        fieldVegetarian = Nothing
        fieldVegan = Nothing
        fieldGlutenFree = Nothing
        fieldEggFree = Nothing
        fieldDairyFree = Nothing
        fieldMayContainNuts = Nothing
        fieldMayContainPork = Nothing
        fieldMayContainBeef = Nothing
        fieldConversionFactor = Nothing

    End Sub

End Class

''' <summary>
''' Adds three VarWChar columns and one Boolean column to the inherited outlet layout.
''' </summary>
Public Class clsv155OutletDetails
    Inherits nsKitMan_v15_Data.clsv15OutletDetails

    ''' <summary>
    ''' Must match the number of slots written in New; it is added to the inherited count rather
    ''' than replacing it.
    ''' </summary>
    Private Const NEW_FIELDS_COUNT As Integer = 4

    Private fieldOutletModules As New clsData.tableFields("OutletModules", 50, OleDbType.VarWChar)
    Private fieldOutletUsers As New clsData.tableFields("OutletUsers", 50, OleDbType.VarWChar)
    Private fieldKitManOnlineURL As New clsData.tableFields("KitManOnlineURL", 100, OleDbType.VarWChar)
    Private fieldAllSuppliersCoster As New clsData.tableFields("AllSuppliersCoster", 0, OleDbType.Boolean)

    Public ReadOnly Property OutletModules() As clsData.tableFields
        Get
            Return fieldOutletModules
        End Get
    End Property

    Public ReadOnly Property OutletUsers() As clsData.tableFields
        Get
            Return fieldOutletUsers
        End Get
    End Property

    Public ReadOnly Property KitManOnlineURL() As clsData.tableFields
        Get
            Return fieldKitManOnlineURL
        End Get
    End Property

    Public ReadOnly Property AllSuppliersCoster() As clsData.tableFields
        Get
            Return fieldAllSuppliersCoster
        End Get
    End Property

    ''' <summary>
    ''' MyBase.New runs implicitly before this body, so iFieldsCount and arrayFields already
    ''' describe the inherited columns when this body starts.
    ''' </summary>
    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ' ReDim Preserve keeps the inherited descriptors in their slots and appends empty slots at
        ' the end for the new columns.
        ReDim Preserve arrayFields(iFieldsCount - 1)

        ' The fixed indices 30 to 33 assume an inherited count of 30, so that 30 + 4 = 34 gives
        ' upper bound 33. If the base layout changes size, these indices must move; otherwise they
        ' overwrite an inherited entry or throw IndexOutOfRangeException.
        arrayFields(30) = fieldOutletModules
        arrayFields(31) = fieldOutletUsers
        arrayFields(32) = fieldKitManOnlineURL
        arrayFields(33) = fieldAllSuppliersCoster
    End Sub

    ''' <summary>
    ''' Shadows hides the base Dispose instead of overriding it, so a call made through a variable
    ''' typed as the base class runs only the base version. MyBase.Dispose runs first, then the four
    ''' added references are cleared.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()

        fieldOutletModules = Nothing
        fieldOutletUsers = Nothing
        fieldKitManOnlineURL = Nothing
        fieldAllSuppliersCoster = Nothing
    End Sub

End Class

''' <summary>
''' Adds no columns; the constructor and Dispose keep the same shape as the classes that do, so
''' adding one means raising NEW_FIELDS_COUNT and assigning its slot.
''' </summary>
Public Class clsv155PriceHistory
    Inherits nsKitMan_v15_Data.clsv15PriceHistory

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ' With NEW_FIELDS_COUNT at 0, this keeps the array at the same length with its contents
        ' intact.
        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

''' <summary>
''' Adds one Integer column, Coster Supplier ID, to the inherited product layout.
''' </summary>
Public Class clsv155ProductDetails
    Inherits nsKitMan_v15_Data.clsv15ProductDetails

    Private Const NEW_FIELDS_COUNT As Integer = 1

    ''' <summary>
    ''' Passes an explicit False as the fourth argument, unlike the three-argument descriptors used
    ''' for most columns.
    ''' </summary>
    Private fieldCosterSupplierID As New clsData.tableFields("Coster Supplier ID", 0, OleDbType.Integer, False)

    Public ReadOnly Property CosterSupplierID() As clsData.tableFields
        Get
            Return fieldCosterSupplierID
        End Get
    End Property


    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

        ' Slot 9 assumes nine inherited columns, so 9 + 1 = 10 entries with upper bound 9.
        arrayFields(9) = fieldCosterSupplierID
    End Sub

    ''' <summary>
    ''' Clears the base class's column references first, then the one added here.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()

        fieldCosterSupplierID = Nothing
    End Sub
End Class

''' <summary>
''' Same column list as its v15 base; only the constructor and Dispose pattern is repeated.
''' </summary>
Public Class clsv155PurchaseOrder
    Inherits nsKitMan_v15_Data.clsv15PurchaseOrder

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv155PurchaseOrderRow
    Inherits nsKitMan_v15_Data.clsv15PurchaseOrderRow

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class


''' <summary>
''' Adds no columns; arrayFields ends with the same length as in the base class.
''' </summary>
Public Class clsv155PurchaseTrackerDailyInvoicesRow
    Inherits nsKitMan_v15_Data.clsv15PurchaseTrackerDailyInvoicesRow

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class


Public Class clsv155PurchaseTrackerPeriodDetails
    Inherits nsKitMan_v15_Data.clsv15PurchaseTrackerPeriodDetails

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv155SalesTrackerPeriodDetails
    Inherits nsKitMan_v15_Data.clsv15SalesTrackerPeriodDetails

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

''' <summary>
''' No new columns, so New and Dispose only keep the pattern used by the classes that add some.
''' </summary>
Public Class clsv155SalesTrackerRow
    Inherits nsKitMan_v15_Data.clsv15SalesTrackerRow

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv155StockRow
    Inherits nsKitMan_v15_Data.clsv15StockRow

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv155StockSheet
    Inherits nsKitMan_v15_Data.clsv15StockSheet

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

''' <summary>
''' Adds one Boolean column, Coster Supplier, to the inherited supplier layout.
''' </summary>
Public Class clsv155SupplierDetails
    Inherits nsKitMan_v15_Data.clsv15SupplierDetails

    Private Const NEW_FIELDS_COUNT As Integer = 1

    Private fieldCosterSupplier As New clsData.tableFields("Coster Supplier", 0, OleDbType.Boolean, False)

    Public ReadOnly Property CosterSupplier() As clsData.tableFields
        Get
            Return fieldCosterSupplier
        End Get
    End Property

    Public Sub New()

        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

        ' Slot 25 assumes 25 inherited columns, giving 26 entries numbered 0 to 25.
        arrayFields(25) = fieldCosterSupplier

    End Sub

    ''' <summary>
    ''' Runs through the base chain first, then clears the added column; after this CosterSupplier
    ''' returns Nothing.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()

        fieldCosterSupplier = Nothing

    End Sub
End Class

Public Class clsv155SupplierOrderSheet
    Inherits nsKitMan_v15_Data.clsv15SupplierOrderSheet

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv155SupplierType
    Inherits nsKitMan_v15_Data.clsv15SupplierType

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv155TastePanelData
    Inherits nsKitMan_v15_Data.clsv15TastePanelData

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

''' <summary>
''' Extends clsv15TastePanelDefns without adding columns.
''' </summary>
Public Class clsv155TashPanelDefns
    Inherits nsKitMan_v15_Data.clsv15TastePanelDefns

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

''' <summary>
''' Adds three VarWChar columns and one DBDate column to the inherited user layout.
''' </summary>
Public Class clsv155Users
    Inherits nsKitMan_v15_Data.clsv15Users

    Private Const NEW_FIELDS_COUNT As Integer = 4

    Private fieldPermissions As New clsData.tableFields("Permissions", 50, OleDbType.VarWChar)
    Private fieldModuleAccess As New clsData.tableFields("ModuleAccess", 50, OleDbType.VarWChar)
    Private fieldUserEmail As New clsData.tableFields("UserEmail", 80, OleDbType.VarWChar)
    ''' <summary>
    ''' The only date column in this file; like the other non-text columns it passes 0 as the second
    ''' argument.
    ''' </summary>
    Private fieldLastLogoutDate As New clsData.tableFields("Last Logout Date", 0, OleDbType.DBDate)

    Public ReadOnly Property Permissions() As clsData.tableFields
        Get
            Return fieldPermissions
        End Get
    End Property

    Public ReadOnly Property ModuleAccess() As clsData.tableFields
        Get
            Return fieldModuleAccess
        End Get
    End Property

    Public ReadOnly Property UserEmail() As clsData.tableFields
        Get
            Return fieldUserEmail
        End Get
    End Property

    Public ReadOnly Property LastLogoutDate() As clsData.tableFields
        Get
            Return fieldLastLogoutDate
        End Get
    End Property

    Public Sub New()

        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

        ' Slots 8 to 11 assume eight inherited columns, so 8 + 4 = 12 entries with upper bound 11.
        arrayFields(8) = fieldPermissions
        arrayFields(9) = fieldModuleAccess
        arrayFields(10) = fieldUserEmail
        arrayFields(11) = fieldLastLogoutDate

    End Sub

    ''' <summary>
    ''' Clears inherited column references through MyBase.Dispose before the four added ones.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()

        fieldPermissions = Nothing
        fieldModuleAccess = Nothing
        fieldUserEmail = Nothing
        fieldLastLogoutDate = Nothing

    End Sub
End Class
End Namespace
