' Describes the Dish Details table to the data layer: one clsData.tableFields descriptor for each
' of its 43 columns, plus the table name. The descriptors fall in two groups of 20 and 23. Each
' column appears four times in step: a private field, a read-only property, a constructor line
' that creates it and stores it at a fixed index of arrayFields, and a line in Dispose that clears
' it. The constructor must finish before Fields or any property returns anything but Nothing.
' Keeping those four places aligned is what a maintainer must preserve when adding, removing or
' reordering a column.
Namespace nsKitMan_v14_Data
''' <summary>
'''     New Kitchen Manager: v14_Data Access Layer
''' </summary>
''' <remarks></remarks>
Public Class clsv14DishDetails
    Implements IDisposable

    Private Const tableName As String = "Dish Details"

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Equals 20 plus 23, the sizes of the two field groups. The constructor's ReDim uses it minus
    ''' one as the upper bound, giving slots 0 to 42. If it were lower than the highest index
    ''' assigned, the constructor would throw IndexOutOfRangeException. If it were higher, trailing
    ''' slots would stay Nothing.
    ''' </summary>
    Friend iFieldsCount As Short = 43

    ''' <summary>
    ''' First group of 20 columns. These sit at indices 0 to 19 of arrayFields, in the same order as
    ''' declared here.
    ''' </summary>
    Private fieldDishID As clsData.tableFields
    Private fieldDishName As clsData.tableFields
    Private fieldNumberOfPortions As clsData.tableFields
    Private fieldDishTypeID As clsData.tableFields
    Private fieldMethod As clsData.tableFields
    Private fieldPresentation As clsData.tableFields
    Private fieldMenuDescription As clsData.tableFields
    Private fieldPhoto1SM As clsData.tableFields
    Private fieldPhoto2SM As clsData.tableFields
    Private fieldPhoto3SM As clsData.tableFields
    Private fieldPhoto4SM As clsData.tableFields
    Private fieldPhoto1BG As clsData.tableFields
    Private fieldPhoto2BG As clsData.tableFields
    Private fieldPhoto3BG As clsData.tableFields
    Private fieldPhoto4BG As clsData.tableFields
    Private fieldCostCardPreparedBy As clsData.tableFields
    Private fieldCostCardReviewedBy As clsData.tableFields
    Private fieldCompletedPortionWeight As clsData.tableFields
    Private fieldDishProductID As clsData.tableFields
    Private fieldDishDeleted As clsData.tableFields

    ''' <summary>
    ''' Second group of 23 columns, stored at indices 20 to 42 directly after the first group.
    ''' </summary>
    Private fieldAddedToCoverWastage As clsData.tableFields
    Private fieldAddedToCoverStaffMeals As clsData.tableFields
    Private fieldAddedToCoverSeasonalVariations As clsData.tableFields
    Private fieldNutrition100gEnergyKJ As clsData.tableFields
    Private fieldNutrition100gEnergyKCal As clsData.tableFields
    Private fieldNutrition100gProtein As clsData.tableFields
    Private fieldNutrition100gCarbohydrates As clsData.tableFields
    Private fieldNutrition100gCarbohydratesSugars As clsData.tableFields
    Private fieldNutrition100gFat As clsData.tableFields
    Private fieldNutrition100gFatSaturates As clsData.tableFields
    Private fieldNutrition100gFatMonoUnsaturates As clsData.tableFields
    Private fieldNutrition100gFatPolyUnsaturates As clsData.tableFields
    Private fieldNutrition100gFibre As clsData.tableFields
    Private fieldNutrition100gSodium As clsData.tableFields
    Private fieldVegetarian As clsData.tableFields
    Private fieldVegan As clsData.tableFields
    Private fieldHighFibre As clsData.tableFields
    Private fieldKosher As clsData.tableFields
    Private fieldHalal As clsData.tableFields
    Private fieldMayContainNuts As clsData.tableFields
    Private fieldMayContainPork As clsData.tableFields
    Private fieldMayContainBeef As clsData.tableFields
    Private fieldTastePanelNotes As clsData.tableFields

    Public ReadOnly Property Name() As String
        Get
            Return tableName
        End Get
    End Property

    ''' <summary>
    ''' Returns the arrayFields reference itself, so anything holding the result sees the same slots
    ''' the class uses. Its positions follow the assignment order in the constructor.
    ''' </summary>
    Public ReadOnly Property Fields() As clsData.tableFields()
        Get
            Return arrayFields
        End Get
    End Property

    Public ReadOnly Property DishID() As clsData.tableFields
        Get
            Return fieldDishID
        End Get
    End Property

    Public ReadOnly Property DishName() As clsData.tableFields
        Get
            Return fieldDishName
        End Get
    End Property

    Public ReadOnly Property NumberOfPortions() As clsData.tableFields
        Get
            Return fieldNumberOfPortions
        End Get
    End Property

    Public ReadOnly Property DishTypeID() As clsData.tableFields
        Get
            Return fieldDishTypeID
        End Get
    End Property

    Public ReadOnly Property Method() As clsData.tableFields
        Get
            Return fieldMethod
        End Get
    End Property

    Public ReadOnly Property Presentation() As clsData.tableFields
        Get
            Return fieldPresentation
        End Get
    End Property

    Public ReadOnly Property MenuDescription() As clsData.tableFields
        Get
            Return fieldMenuDescription
        End Get
    End Property

    Public ReadOnly Property Photo1SM() As clsData.tableFields
        Get
            Return fieldPhoto1SM
        End Get
    End Property

    Public ReadOnly Property Photo2SM() As clsData.tableFields
        Get
            Return fieldPhoto2SM
        End Get
    End Property

    Public ReadOnly Property Photo3SM() As clsData.tableFields
        Get
            Return fieldPhoto3SM
        End Get
    End Property

    Public ReadOnly Property Photo4SM() As clsData.tableFields
        Get
            Return fieldPhoto4SM
        End Get
    End Property
    Public ReadOnly Property Photo1BG() As clsData.tableFields
        Get
            Return fieldPhoto1BG
        End Get
    End Property

    Public ReadOnly Property Photo2BG() As clsData.tableFields
        Get
            Return fieldPhoto2BG
        End Get
    End Property

    Public ReadOnly Property Photo3BG() As clsData.tableFields
        Get
            Return fieldPhoto3BG
        End Get
    End Property

    Public ReadOnly Property Photo4BG() As clsData.tableFields
        Get
            Return fieldPhoto4BG
        End Get
    End Property

    Public ReadOnly Property CostCardPreparedBy() As clsData.tableFields
        Get
            Return fieldCostCardPreparedBy
        End Get
    End Property

    Public ReadOnly Property CostCardReviewedBy() As clsData.tableFields
        Get
            Return fieldCostCardReviewedBy
        End Get
    End Property

    Public ReadOnly Property CompletedPortionWeight() As clsData.tableFields
        Get
            Return fieldCompletedPortionWeight
        End Get
    End Property

    Public ReadOnly Property DishProductID() As clsData.tableFields
        Get
            Return fieldDishProductID
        End Get
    End Property

    Public ReadOnly Property DishDeleted() As clsData.tableFields
        Get
            Return fieldDishDeleted
        End Get
    End Property

    Public ReadOnly Property AddedToCoverWastage() As clsData.tableFields
        Get
            Return fieldAddedToCoverWastage
        End Get
    End Property

    Public ReadOnly Property AddedToCoverStaffMeals() As clsData.tableFields
        Get
            Return fieldAddedToCoverStaffMeals
        End Get
    End Property

    ''' <summary>
    ''' The lowercase t differs from the field name only in case. Visual Basic identifiers are
    ''' case-insensitive, so callers may write either spelling.
    ''' </summary>
    Public ReadOnly Property AddedtoCoverSeasonalVariations() As clsData.tableFields
        Get
            Return fieldAddedToCoverSeasonalVariations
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

    Public ReadOnly Property HighFibre() As clsData.tableFields
        Get
            Return fieldHighFibre
        End Get
    End Property

    Public ReadOnly Property Kosher() As clsData.tableFields
        Get
            Return fieldKosher
        End Get
    End Property

    Public ReadOnly Property Halal() As clsData.tableFields
        Get
            Return fieldHalal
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

    Public ReadOnly Property TastePanelNotes() As clsData.tableFields
        Get
            Return fieldTastePanelNotes
        End Get
    End Property

    ''' <summary>
    ''' Every descriptor is created before arrayFields is sized and filled, so no slot receives
    ''' Nothing. The second argument is non-zero only for the VarWChar columns: 100 for Dish Name,
    ''' 30 for the eight photo columns and 50 for the two cost card columns. Every other column
    ''' passes 0, including the LongVarWChar text columns.
    ''' </summary>
    Public Sub New()
        fieldDishID = New clsData.tableFields("Dish ID", 0, OleDb.OleDbType.Integer, True)
        ' VarWChar is a variable-length Unicode string, here paired with 100 as the second
        ' argument.
        fieldDishName = New clsData.tableFields("Dish Name", 100, OleDb.OleDbType.VarWChar, True)
        fieldNumberOfPortions = New clsData.tableFields("Number of Portions", 0, OleDb.OleDbType.Integer, True)
        fieldDishTypeID = New clsData.tableFields("Dish Type ID", 0, OleDb.OleDbType.Integer, True)
        ' LongVarWChar is a long Unicode string. This table uses it for four columns: Method,
        ' Presentation, Menu Description and Taste Panel Notes. All four pass 0 as the second
        ' argument.
        fieldMethod = New clsData.tableFields("Method", 0, OleDb.OleDbType.LongVarWChar, True)
        fieldPresentation = New clsData.tableFields("Presentation", 0, OleDb.OleDbType.LongVarWChar, True)
        fieldMenuDescription = New clsData.tableFields("Menu Description", 0, OleDb.OleDbType.LongVarWChar, True)
        ' Eight photo columns, SM 1 to 4 then BG 1 to 4, each VarWChar with 30 as the second
        ' argument. They end up at indices 7 to 10 and 11 to 14 of Fields.
        fieldPhoto1SM = New clsData.tableFields("Photo 1 sm", 30, OleDb.OleDbType.VarWChar, True)
        fieldPhoto2SM = New clsData.tableFields("Photo 2 sm", 30, OleDb.OleDbType.VarWChar, True)
        fieldPhoto3SM = New clsData.tableFields("Photo 3 sm", 30, OleDb.OleDbType.VarWChar, True)
        fieldPhoto4SM = New clsData.tableFields("Photo 4 sm", 30, OleDb.OleDbType.VarWChar, True)
        fieldPhoto1BG = New clsData.tableFields("Photo 1 bg", 30, OleDb.OleDbType.VarWChar, True)
        fieldPhoto2BG = New clsData.tableFields("Photo 2 bg", 30, OleDb.OleDbType.VarWChar, True)
        fieldPhoto3BG = New clsData.tableFields("Photo 3 bg", 30, OleDb.OleDbType.VarWChar, True)
        fieldPhoto4BG = New clsData.tableFields("Photo 4 bg", 30, OleDb.OleDbType.VarWChar, True)
        fieldCostCardPreparedBy = New clsData.tableFields("Cost Card Prepared By", 50, OleDb.OleDbType.VarWChar, True)
        fieldCostCardReviewedBy = New clsData.tableFields("Cost Card Reviewed By", 50, OleDb.OleDbType.VarWChar, True)
        ' OleDbType.Single is a four-byte floating-point number. This is the only column in the
        ' table created with False as the fourth argument; the other 42 pass True.
        fieldCompletedPortionWeight = New clsData.tableFields("Completed Portion Weight", 0, OleDb.OleDbType.Single, False)
        fieldDishProductID = New clsData.tableFields("Dish Product ID", 0, OleDb.OleDbType.Integer, True)
        fieldDishDeleted = New clsData.tableFields("Dish Deleted", 0, OleDb.OleDbType.Boolean, True)

        ' These three column names begin with "%" and contain spaces. Any SQL text that names them
        ' has to enclose them as delimited identifiers. They are 32-bit integers, so the
        ' percentages are whole numbers.
        fieldAddedToCoverWastage = New clsData.tableFields("% Added to Cover Wastage", 0, OleDb.OleDbType.Integer, True)
        fieldAddedToCoverStaffMeals = New clsData.tableFields("% Added to Cover Staff Meals", 0, OleDb.OleDbType.Integer, True)
        fieldAddedToCoverSeasonalVariations = New clsData.tableFields("% Added to Cover Seasonal Variations", 0, OleDb.OleDbType.Integer, True)
        ' The nutrition column names contain "/", "-", spaces and, further down, parentheses, so
        ' they too need delimiting in SQL text. The energy columns (kJ and kcal) are Integer,
        ' while protein through sodium are Double. For example, 3.5 grams of protein keeps its
        ' fraction, but an energy value cannot.
        fieldNutrition100gEnergyKJ = New clsData.tableFields("Nutrition/100g - Energy kJ", 0, OleDb.OleDbType.Integer, True)
        fieldNutrition100gEnergyKCal = New clsData.tableFields("Nutrition/100g - Energy kcal", 0, OleDb.OleDbType.Integer, True)
        fieldNutrition100gProtein = New clsData.tableFields("Nutrition/100g - Protein", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gCarbohydrates = New clsData.tableFields("Nutrition/100g - Carbohydrates", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gCarbohydratesSugars = New clsData.tableFields("Nutrition/100g - Carbohydrates (sugars)", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gFat = New clsData.tableFields("Nutrition/100g - Fat", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gFatSaturates = New clsData.tableFields("Nutrition/100g - Fat (saturates)", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gFatMonoUnsaturates = New clsData.tableFields("Nutrition/100g - Fat (mono-unsaturates)", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gFatPolyUnsaturates = New clsData.tableFields("Nutrition/100g - Fat (poly-unsaturates)", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gFibre = New clsData.tableFields("Nutrition/100g - Fibre", 0, OleDb.OleDbType.Double, True)
        fieldNutrition100gSodium = New clsData.tableFields("Nutrition/100g - Sodium", 0, OleDb.OleDbType.Double, True)
        ' Eight Boolean columns, Vegetarian through May Contain Beef, occupying indices 34 to 41
        ' of Fields.
        fieldVegetarian = New clsData.tableFields("Vegetarian", 0, OleDb.OleDbType.Boolean, True)
        fieldVegan = New clsData.tableFields("Vegan", 0, OleDb.OleDbType.Boolean, True)
        fieldHighFibre = New clsData.tableFields("High Fibre", 0, OleDb.OleDbType.Boolean, True)
        fieldKosher = New clsData.tableFields("Kosher", 0, OleDb.OleDbType.Boolean, True)
        fieldHalal = New clsData.tableFields("Halal", 0, OleDb.OleDbType.Boolean, True)
        fieldMayContainNuts = New clsData.tableFields("May Contain Nuts", 0, OleDb.OleDbType.Boolean, True)
        fieldMayContainPork = New clsData.tableFields("May Contain Pork", 0, OleDb.OleDbType.Boolean, True)
        fieldMayContainBeef = New clsData.tableFields("May Contain Beef", 0, OleDb.OleDbType.Boolean, True)
        fieldTastePanelNotes = New clsData.tableFields("Taste Panel Notes", 0, OleDb.OleDbType.LongVarWChar, True)

        ' With iFieldsCount at 43, this creates slots 0 to 42. Each assignment below places one
        ' descriptor at its column position.
        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = fieldDishID
        arrayFields(1) = fieldDishName
        arrayFields(2) = fieldNumberOfPortions
        arrayFields(3) = fieldDishTypeID
        arrayFields(4) = fieldMethod
        arrayFields(5) = fieldPresentation
        arrayFields(6) = fieldMenuDescription
        arrayFields(7) = fieldPhoto1SM
        arrayFields(8) = fieldPhoto2SM
        arrayFields(9) = fieldPhoto3SM
        arrayFields(10) = fieldPhoto4SM
        arrayFields(11) = fieldPhoto1BG
        arrayFields(12) = fieldPhoto2BG
        arrayFields(13) = fieldPhoto3BG
        arrayFields(14) = fieldPhoto4BG
        arrayFields(15) = fieldCostCardPreparedBy
        arrayFields(16) = fieldCostCardReviewedBy
        arrayFields(17) = fieldCompletedPortionWeight
        arrayFields(18) = fieldDishProductID
        arrayFields(19) = fieldDishDeleted

        ' The second group continues at index 20, straight after Dish Deleted at 19. Inserting a
        ' column anywhere but the end shifts every later position in Fields.
        arrayFields(20) = fieldAddedToCoverWastage
        arrayFields(21) = fieldAddedToCoverStaffMeals
        arrayFields(22) = fieldAddedToCoverSeasonalVariations
        arrayFields(23) = fieldNutrition100gEnergyKJ
        arrayFields(24) = fieldNutrition100gEnergyKCal
        arrayFields(25) = fieldNutrition100gProtein
        arrayFields(26) = fieldNutrition100gCarbohydrates
        arrayFields(27) = fieldNutrition100gCarbohydratesSugars
        arrayFields(28) = fieldNutrition100gFat
        arrayFields(29) = fieldNutrition100gFatSaturates
        arrayFields(30) = fieldNutrition100gFatMonoUnsaturates
        arrayFields(31) = fieldNutrition100gFatPolyUnsaturates
        arrayFields(32) = fieldNutrition100gFibre
        arrayFields(33) = fieldNutrition100gSodium
        arrayFields(34) = fieldVegetarian
        arrayFields(35) = fieldVegan
        arrayFields(36) = fieldHighFibre
        arrayFields(37) = fieldKosher
        arrayFields(38) = fieldHalal
        arrayFields(39) = fieldMayContainNuts
        arrayFields(40) = fieldMayContainPork
        arrayFields(41) = fieldMayContainBeef
        ' Index 42 is iFieldsCount minus one, the last slot.
        arrayFields(42) = fieldTastePanelNotes
    End Sub

    ''' <summary>
    ''' Clears the 43 named references but not arrayFields. Afterwards the typed properties return
    ''' Nothing while Fields still returns every descriptor.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldDishID = Nothing
        fieldDishName = Nothing
        fieldNumberOfPortions = Nothing
        fieldDishTypeID = Nothing
        fieldMethod = Nothing
        fieldPresentation = Nothing
        fieldMenuDescription = Nothing
        fieldPhoto1SM = Nothing
        fieldPhoto2SM = Nothing
        fieldPhoto3SM = Nothing
        fieldPhoto4SM = Nothing
        fieldPhoto1BG = Nothing
        fieldPhoto2BG = Nothing
        fieldPhoto3BG = Nothing
        fieldPhoto4BG = Nothing
        fieldCostCardPreparedBy = Nothing
        fieldCostCardReviewedBy = Nothing
        fieldCompletedPortionWeight = Nothing
        fieldDishProductID = Nothing
        fieldDishDeleted = Nothing

        ' The second group is cleared in declaration order too. A new column needs a line here as
        ' well as in the constructor.
        fieldAddedToCoverWastage = Nothing
        fieldAddedToCoverStaffMeals = Nothing
        fieldAddedToCoverSeasonalVariations = Nothing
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
        fieldHighFibre = Nothing
        fieldKosher = Nothing
        fieldHalal = Nothing
        fieldMayContainNuts = Nothing
        fieldMayContainPork = Nothing
        fieldMayContainBeef = Nothing
        fieldTastePanelNotes = Nothing
    End Sub
End Class

End Namespace
