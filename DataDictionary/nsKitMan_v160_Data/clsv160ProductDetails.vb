' Extends the v155 product details field list with twelve more column descriptors, each exposed
' through a read-only property. The constructor runs the base constructor first, then raises the
' inherited field count, builds the new descriptors and appends them to the inherited arrayFields
' array. Dispose lets the base class clean up first, then drops this class's references.
Namespace nsKitMan_v160_Data
Public Class clsv160ProductDetails
	Inherits nsKitMan_v155_Data.clsv155ProductDetails

	''' <summary>
	''' Must equal the number of descriptors placed into arrayFields below (indices 10 to 21, so
	''' 12); a mismatch leaves empty slots or overruns the array.
	''' </summary>
	Private Const NEW_FIELDS_COUNT As Integer = 12

	Private fieldSecondaryUOM As clsData.tableFields
	Private fieldHideFromStock As clsData.tableFields
	Private fieldProductCategoryID As clsData.tableFields

	Private fieldFoodLinkProductID As clsData.tableFields

	Private fieldConversionFactor As clsData.tableFields

	Private fieldUpperTolerance As clsData.tableFields
	Private fieldLowerTolerance As clsData.tableFields

	Private fieldPreferredCosterUnit As clsData.tableFields
	Private fieldPerferredPurchaseUnit As clsData.tableFields

	Private fieldVATRate As clsData.tableFields

	Private fieldReplacementProductID As clsData.tableFields
	Private fieldReplacementConversionFactor As clsData.tableFields

	''' <summary>
	''' Each property hands out the same descriptor instance the constructor also stored in
	''' arrayFields, so a change through either path is seen by both.
	''' </summary>
	Public ReadOnly Property SecondaryUOM() As clsData.tableFields

		Get
			SecondaryUOM = fieldSecondaryUOM
		End Get

	End Property
	Public ReadOnly Property HideFromStock() As clsData.tableFields

		Get
			HideFromStock = fieldHideFromStock
		End Get

	End Property
	Public ReadOnly Property ProductCategoryID() As clsData.tableFields

		Get
			ProductCategoryID = fieldProductCategoryID
		End Get

	End Property
	Public ReadOnly Property FoodLinkProductID() As clsData.tableFields

		Get
			FoodLinkProductID = fieldFoodLinkProductID
		End Get

	End Property
	Public ReadOnly Property ConversionFactor() As clsData.tableFields

		Get
			ConversionFactor = fieldConversionFactor
		End Get

	End Property
	Public ReadOnly Property UpperTolerance() As clsData.tableFields

		Get
			UpperTolerance = fieldUpperTolerance
		End Get

	End Property
	Public ReadOnly Property LowerTolerance() As clsData.tableFields

		Get
			LowerTolerance = fieldLowerTolerance
		End Get

	End Property

	Public ReadOnly Property PreferredCosterUnit() As clsData.tableFields

		Get
			PreferredCosterUnit = fieldPreferredCosterUnit
		End Get

	End Property
	Public ReadOnly Property PerferredPurchaseUnit() As clsData.tableFields

		Get
			PerferredPurchaseUnit = fieldPerferredPurchaseUnit
		End Get

	End Property
	Public ReadOnly Property VATRate() As clsData.tableFields

		Get
			VATRate = fieldVATRate
		End Get

	End Property
	Public ReadOnly Property ReplacementProductID() As clsData.tableFields

		Get
			ReplacementProductID = fieldReplacementProductID
		End Get

	End Property
	Public ReadOnly Property ReplacementConversionFactor() As clsData.tableFields

		Get
			ReplacementConversionFactor = fieldReplacementConversionFactor
		End Get

	End Property

	Public Sub New()

		MyBase.New()

		' The base constructor has already run, so the count is raised from the inherited value;
		' an inherited count of 10 gives 22 here.
		iFieldsCount += NEW_FIELDS_COUNT

		' Only this text column passes 10 as the second argument; every other new descriptor
		' passes 0.
		fieldSecondaryUOM = New clsData.tableFields("Secondary UoM", 10, OleDb.OleDbType.VarWChar, False)
		fieldHideFromStock = New clsData.tableFields("Hide Product from Stock", 0, OleDb.OleDbType.Boolean, False)
		fieldProductCategoryID = New clsData.tableFields("Product Category ID", 0, OleDb.OleDbType.Integer, False)

		fieldFoodLinkProductID = New clsData.tableFields("FoodLink Product ID", 0, OleDb.OleDbType.Integer, False)

		fieldConversionFactor = New clsData.tableFields("Conversion Factor", 0, OleDb.OleDbType.Single, False)

		fieldUpperTolerance = New clsData.tableFields("Upper Tolerance %", 0, OleDb.OleDbType.Single, False)
		fieldLowerTolerance = New clsData.tableFields("Lower Tolerance %", 0, OleDb.OleDbType.Single, False)

		fieldPreferredCosterUnit = New clsData.tableFields("Preferred Coster Unit", 0, OleDb.OleDbType.Boolean, False)
		fieldPerferredPurchaseUnit = New clsData.tableFields("Preferred Purchase Unit", 0, OleDb.OleDbType.Boolean, False)

		fieldVATRate = New clsData.tableFields("VAT Rate", 0, OleDb.OleDbType.Single, False)

		fieldReplacementProductID = New clsData.tableFields("Replacement Product ID", 0, OleDb.OleDbType.Integer, False)
		fieldReplacementConversionFactor = New clsData.tableFields("Replacement Product Conversion Factor", 0, OleDb.OleDbType.Single, False)

		' Preserve keeps the inherited descriptors already in the array. With a count of 22, the
		' valid indices are 0 to 21, which matches the fixed slots assigned next.
		ReDim Preserve arrayFields(0 To iFieldsCount - 1)

		' The slot numbers are fixed and assume the inherited fields fill indices 0 to 9; if the
		' base count changes, these indices must shift to match.
		arrayFields(10) = fieldSecondaryUOM
		arrayFields(11) = fieldHideFromStock
		arrayFields(12) = fieldProductCategoryID

		arrayFields(13) = fieldFoodLinkProductID

		arrayFields(14) = fieldConversionFactor

		arrayFields(15) = fieldUpperTolerance
		arrayFields(16) = fieldLowerTolerance

		arrayFields(17) = fieldPreferredCosterUnit
		arrayFields(18) = fieldPerferredPurchaseUnit

		arrayFields(19) = fieldVATRate

		arrayFields(20) = fieldReplacementProductID
		arrayFields(21) = fieldReplacementConversionFactor

	End Sub

	''' <summary>
	''' Declared Overloads rather than Overrides, so a call made through a base-typed reference runs
	''' only the base Dispose and leaves these references set.
	''' </summary>
	Public Overloads Sub Dispose()

		MyBase.Dispose()

		' Clearing the fields does not clear the matching arrayFields entries; those slots still
		' hold the descriptors.
		fieldSecondaryUOM = Nothing
		fieldHideFromStock = Nothing
		fieldProductCategoryID = Nothing

		fieldFoodLinkProductID = Nothing

		fieldConversionFactor = Nothing

		fieldUpperTolerance = Nothing
		fieldLowerTolerance = Nothing

		fieldPreferredCosterUnit = Nothing
		fieldPerferredPurchaseUnit = Nothing

		fieldVATRate = Nothing

		fieldReplacementProductID = Nothing
		fieldReplacementConversionFactor = Nothing

	End Sub

End Class
End Namespace
