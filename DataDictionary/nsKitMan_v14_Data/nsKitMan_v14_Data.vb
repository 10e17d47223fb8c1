' Describes five database tables as classes. Each class holds a table name constant and one
' clsData.tableFields descriptor per column. A descriptor is built from a column name, an optional
' size, an OleDb.OleDbType and a Boolean flag. Each class also keeps an array that lists those
' descriptors in column order. The constructor fills the array from the descriptor fields, which
' their initializers create first, so Fields is only populated after New has run. Callers reach a
' column through its own read-only property or by walking Fields, and Dispose sets descriptor
' fields to Nothing but leaves the array as it is.
Namespace nsKitMan_v14_Data
	''' <summary>
	''' Row table with a key column, a week reference, a supplier reference, seven daily invoice
	''' amounts and a credit-notes amount. The three reference columns are Integer and the other
	''' eight are Currency, eleven columns in all.
	''' </summary>
	Public Class clsv14PurchaseTrackerDailyInvoicesRow
		Implements IDisposable
#Region "Table Properties"
		''' <summary>
		''' Name returns this string unchanged, spaces included; the other classes follow the same
		''' pattern with their own strings.
		''' </summary>
		Private Const tableName As String = "Purchases Tracker Daily Invoices Row"
		ReadOnly Property Name As String
			Get
				Return tableName
			End Get
		End Property

		''' <summary>
		''' Empty until New runs. New sizes it from iFieldsCount and fills slot i with the i-th
		''' column in declaration order, so these positions are the column order seen by any code
		''' that walks Fields.
		''' </summary>
		Friend arrayFields() As clsData.tableFields
		''' <summary>
		''' Must match the number of slots New assigns, because ReDim uses iFieldsCount - 1 as the
		''' upper bound: 11 gives indexes 0 to 10. A smaller value makes the last assignment throw
		''' IndexOutOfRangeException, and a larger one leaves trailing Nothing entries. Nothing in
		''' this class reads it after construction.
		''' </summary>
		Friend iFieldsCount As Short = 11
		''' <summary>
		''' Hands back the array itself rather than a copy, so a caller that replaces an element
		''' changes what later callers of Fields see.
		''' </summary>
		ReadOnly Property Fields() As clsData.tableFields()
			Get
				Return arrayFields
			End Get
		End Property

		''' <summary>
		''' The descriptor carries the column name given here, not the property name. The second
		''' argument is Nothing for each non-text column in these classes and a length for the
		''' VarWChar ones. Within this class, the fourth argument is True only for this column.
		''' </summary>
		Private fieldPurchaseTrackerRowID As New clsData.tableFields("Purchasing Period ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property PurchaseTrackerRowID As clsData.tableFields
			Get
				Return fieldPurchaseTrackerRowID
			End Get
		End Property

		''' <summary>
		''' The week and supplier columns are plain Integer columns with False as the fourth
		''' argument, unlike the row key above.
		''' </summary>
		Private fieldPurchaseTrackerWeekID As New clsData.tableFields("Purchasing Tracker Week ID", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property PurchaseTrackerWeekID As clsData.tableFields
			Get
				Return fieldPurchaseTrackerWeekID
			End Get
		End Property

		Private fieldSupplierID As New clsData.tableFields("Supplier ID", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property SupplierID As clsData.tableFields
			Get
				Return fieldSupplierID
			End Get
		End Property

		''' <summary>
		''' Day 1 through Day 7 are seven separate Currency columns rather than one row per day.
		''' Adding or removing a day means changing, together, the field, its property,
		''' iFieldsCount, the slot assigned in New and the line in Dispose.
		''' </summary>
		Private fieldInvoiceDay1 As New clsData.tableFields("Invoice Day 1", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property InvoiceDay1 As clsData.tableFields
			Get
				Return fieldInvoiceDay1
			End Get
		End Property

		Private fieldInvoiceDay2 As New clsData.tableFields("Invoice Day 2", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property InvoiceDay2 As clsData.tableFields
			Get
				Return fieldInvoiceDay2
			End Get
		End Property

		Private fieldInvoiceDay3 As New clsData.tableFields("Invoice Day 3", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property InvoiceDay3 As clsData.tableFields
			Get
				Return fieldInvoiceDay3
			End Get
		End Property

		Private fieldInvoiceDay4 As New clsData.tableFields("Invoice Day 4", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property InvoiceDay4 As clsData.tableFields
			Get
				Return fieldInvoiceDay4
			End Get
		End Property

		Private fieldInvoiceDay5 As New clsData.tableFields("Invoice Day 5", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property InvoiceDay5 As clsData.tableFields
			Get
				Return fieldInvoiceDay5
			End Get
		End Property

		Private fieldInvoiceDay6 As New clsData.tableFields("Invoice Day 6", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property InvoiceDay6 As clsData.tableFields
			Get
				Return fieldInvoiceDay6
			End Get
		End Property

		Private fieldInvoiceDay7 As New clsData.tableFields("Invoice Day 7", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property InvoiceDay7 As clsData.tableFields
			Get
				Return fieldInvoiceDay7
			End Get
		End Property

		''' <summary>
		''' Last column; New stores it at index 10, the highest index allowed by iFieldsCount = 11.
		''' </summary>
		Private fieldCreditNotes As New clsData.tableFields("Credit Notes", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property CreditNotes As clsData.tableFields
			Get
				Return fieldCreditNotes
			End Get
		End Property

#End Region
#Region "Constructors/Destructors"
		''' <summary>
		''' Runs after the field initializers, so each descriptor referenced below already exists
		''' when it is placed in the array. The number of assignments must stay in step with
		''' iFieldsCount.
		''' </summary>
		Public Sub New()
			' ReDim creates a fresh array with Nothing in every slot, and the lines that follow
			' fill those slots.
			ReDim arrayFields(iFieldsCount - 1)
			arrayFields(0) = fieldPurchaseTrackerRowID
			arrayFields(1) = fieldPurchaseTrackerWeekID
			arrayFields(2) = fieldSupplierID
			arrayFields(3) = fieldInvoiceDay1
			arrayFields(4) = fieldInvoiceDay2
			arrayFields(5) = fieldInvoiceDay3
			arrayFields(6) = fieldInvoiceDay4
			arrayFields(7) = fieldInvoiceDay5
			arrayFields(8) = fieldInvoiceDay6
			arrayFields(9) = fieldInvoiceDay7
			arrayFields(10) = fieldCreditNotes
		End Sub

	'IDisposable
		Sub Dispose() Implements IDisposable.Dispose
			' Only the private variables are cleared; arrayFields still holds the descriptors.
			' Fields therefore keeps returning them after Dispose, while the properties of the
			' cleared fields return Nothing. Calling Dispose again just assigns Nothing once more.
			fieldPurchaseTrackerRowID = Nothing
			fieldPurchaseTrackerWeekID = Nothing
			fieldSupplierID = Nothing
			fieldInvoiceDay1 = Nothing
			fieldInvoiceDay2 = Nothing
			fieldInvoiceDay3 = Nothing
			fieldInvoiceDay4 = Nothing
			fieldInvoiceDay5 = Nothing
			fieldInvoiceDay6 = Nothing
			fieldInvoiceDay7 = Nothing
		End Sub

#End Region

	End Class

	''' <summary>
	''' Per-week period table keyed by a purchase tracker week and a forecaster week. It holds stock
	''' balances, staff cost and a revenue adjustment as Currency, plus a free-text Comments column.
	''' </summary>
	Public Class clsv14PurchaseTrackerPeriodDetails
		Implements IDisposable
		#Region "Table Properties"
		Private Const tableName As String = "Purchase Tracker Period Details"
		ReadOnly Property Name As String
			Get
				Return tableName
			End Get
		End Property

		Friend arrayFields() As clsData.tableFields
		''' <summary>
		''' Seven columns, filled at indexes 0 to 6 in New.
		''' </summary>
		Friend iFieldsCount As Short = 7
		ReadOnly Property Fields() As clsData.tableFields()
			Get
				Return arrayFields
			End Get
		End Property

		Private fieldPurchaseTrackerWeekID As New clsData.tableFields("Purchase Tracker Week ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property PurchaseTrackerWeekID As clsData.tableFields
			Get
				Return fieldPurchaseTrackerWeekID
			End Get
		End Property

		Private fieldForecasterWeekID As New clsData.tableFields("Forecaster Week ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property ForecasterWeekID As clsData.tableFields
			Get
				Return fieldForecasterWeekID
			End Get
		End Property

		''' <summary>
		''' Both stock balances and the two weekly amounts are Currency with False as the fourth
		''' argument; the two week IDs and Comments pass True.
		''' </summary>
		Private fieldOpeningStockBalance As New clsData.tableFields("Opening Stock Balance", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property OpeningStockBalance As clsData.tableFields
			Get
				Return fieldOpeningStockBalance
			End Get
		End Property

		Private fieldClosingStockBalance As New clsData.tableFields("Closing Stock Balance", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ClosingStockBalance As clsData.tableFields
			Get
				Return fieldClosingStockBalance
			End Get
		End Property

		Private fieldTotalWeeklyStaffCost As New clsData.tableFields("Total Weekly Staff Cost", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property TotalWeeklyStaffCost As clsData.tableFields
			Get
				Return fieldTotalWeeklyStaffCost
			End Get
		End Property

		Private fieldRevenueAdjustmentsforWeek As New clsData.tableFields("Revenue Adjustments for Week", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property RevenueAdjustmentsforWeek As clsData.tableFields
			Get
				Return fieldRevenueAdjustmentsforWeek
			End Get
		End Property

		''' <summary>
		''' This LongVarWChar column passes Nothing as its size, like the numeric columns and unlike
		''' the VarWChar columns, which pass a length.
		''' </summary>
		Private fieldComments As New clsData.tableFields("Comments", Nothing, OleDb.OleDbType.LongVarWChar, True)
		ReadOnly Property Comments As clsData.tableFields
			Get
				Return fieldComments
			End Get
		End Property

	#End Region
		#Region "Constructors/Destructors"
		''' <summary>
		''' Unlike the other constructors, slots 4 to 6 are read through the read-only properties
		''' rather than the private fields. Each of those properties just returns its field, so the
		''' stored descriptor is the one held by the field either way.
		''' </summary>
		Public Sub New()
			ReDim arrayFields(iFieldsCount - 1)
			arrayFields(0) = fieldPurchaseTrackerWeekID
			arrayFields(1) = fieldForecasterWeekID
			arrayFields(2) = fieldOpeningStockBalance
			arrayFields(3) = fieldClosingStockBalance
			arrayFields(4) = TotalWeeklyStaffCost
			arrayFields(5) = RevenueAdjustmentsforWeek
			arrayFields(6) = Comments
		End Sub

	'IDisposable
		Sub Dispose() Implements IDisposable.Dispose
			' After this, Fields still lists all seven descriptors, because arrayFields is not
			' cleared.
			fieldPurchaseTrackerWeekID = Nothing
			fieldForecasterWeekID = Nothing
			fieldOpeningStockBalance = Nothing
			fieldClosingStockBalance = Nothing
			fieldTotalWeeklyStaffCost = Nothing
			fieldRevenueAdjustmentsforWeek = Nothing
			fieldComments = Nothing
		End Sub

		#End Region

	End Class

	''' <summary>
	''' Two-column table linking a sales tracker period to a forecaster week. Both columns are
	''' Integer and pass True as the fourth argument.
	''' </summary>
	Public Class clsv14SalesTrackerPeriodDetails
		Implements IDisposable
		#Region "Table Properties"
		Private Const tableName As String = "Sales Tracker Period Details"
		ReadOnly Property Name As String
			Get
				Return tableName
			End Get
		End Property

		Friend arrayFields() As clsData.tableFields
		''' <summary>
		''' 2 gives an array with indexes 0 and 1.
		''' </summary>
		Friend iFieldsCount As Short = 2
		ReadOnly Property Fields() As clsData.tableFields()
			Get
				Return arrayFields
			End Get
		End Property

		Private fieldSalesTrackerPeriodID As New clsData.tableFields("Sales Tracker Period ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property SalesTrackerPeriodID As clsData.tableFields
			Get
				Return fieldSalesTrackerPeriodID
			End Get
		End Property

		''' <summary>
		''' Uses the same column name, Forecaster Week ID, as the purchase period table, but each
		''' class builds its own descriptor for it.
		''' </summary>
		Private fieldForecasterWeekID As New clsData.tableFields("Forecaster Week ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property ForecasterWeekID As clsData.tableFields
			Get
				Return fieldForecasterWeekID
			End Get
		End Property

	#End Region
		#Region "Constructors/Destructors"
		''' <summary>
		''' Fills exactly two slots, matching iFieldsCount = 2.
		''' </summary>
		Public Sub New()
			ReDim arrayFields(iFieldsCount - 1)
			arrayFields(0) = fieldSalesTrackerPeriodID
			arrayFields(1) = fieldForecasterWeekID
		End Sub

	'IDisposable
		Sub Dispose() Implements IDisposable.Dispose
			fieldSalesTrackerPeriodID = Nothing
			fieldForecasterWeekID = Nothing
		End Sub

		#End Region

	End Class

	''' <summary>
	''' Sales row table with a row key, a period reference and a service reference, followed by
	''' seven daily covers counts as Integer and seven daily net revenue amounts as Currency, 17
	''' columns in all.
	''' </summary>
	Public Class clsv14SalesTrackerRow
		Implements IDisposable
		#Region "Table Properties"
		''' <summary>
		''' Unlike the other table names in this namespace, this one has no spaces, so Name returns
		''' it run together.
		''' </summary>
		Private Const tableName As String = "SalesTrackerRow"
		ReadOnly Property Name As String
			Get
				Return tableName
			End Get
		End Property

		Friend arrayFields() As clsData.tableFields
		''' <summary>
		''' 3 reference columns + 7 covers + 7 revenue = 17, so indexes run from 0 to 16.
		''' </summary>
		Friend iFieldsCount As Short = 17
		ReadOnly Property Fields() As clsData.tableFields()
			Get
				Return arrayFields
			End Get
		End Property

		Private fieldSalesTrackerRowID As New clsData.tableFields("Sales Tracker Row ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property SalesTrackerRowID As clsData.tableFields
			Get
				Return fieldSalesTrackerRowID
			End Get
		End Property

		''' <summary>
		''' Same column name as the key of the Sales Tracker Period Details table, but here it
		''' passes False as the fourth argument.
		''' </summary>
		Private fieldSalesTrackerPeriodID As New clsData.tableFields("Sales Tracker Period ID", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property SalesTrackerPeriodID As clsData.tableFields
			Get
				Return fieldSalesTrackerPeriodID
			End Get
		End Property

		Private fieldForecasterServiceID As New clsData.tableFields("Forecaster Service ID", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ForecasterServiceID As clsData.tableFields
			Get
				Return fieldForecasterServiceID
			End Get
		End Property

		''' <summary>
		''' Covers columns are Integer, while the matching revenue columns further down are
		''' Currency. Covers for day N sit at index 2 + N in Fields, so day 1 is at 3 and day 7 at
		''' 9.
		''' </summary>
		Private fieldActualCoversDay1 As New clsData.tableFields("Actual Covers Day 1", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ActualCoversDay1 As clsData.tableFields
			Get
				Return fieldActualCoversDay1
			End Get
		End Property

		Private fieldActualCoversDay2 As New clsData.tableFields("Actual Covers Day 2", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ActualCoversDay2 As clsData.tableFields
			Get
				Return fieldActualCoversDay2
			End Get
		End Property

		Private fieldActualCoversDay3 As New clsData.tableFields("Actual Covers Day 3", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ActualCoversDay3 As clsData.tableFields
			Get
				Return fieldActualCoversDay3
			End Get
		End Property

		Private fieldActualCoversDay4 As New clsData.tableFields("Actual Covers Day 4", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ActualCoversDay4 As clsData.tableFields
			Get
				Return fieldActualCoversDay4
			End Get
		End Property

		Private fieldActualCoversDay5 As New clsData.tableFields("Actual Covers Day 5", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ActualCoversDay5 As clsData.tableFields
			Get
				Return fieldActualCoversDay5
			End Get
		End Property

		Private fieldActualCoversDay6 As New clsData.tableFields("Actual Covers Day 6", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ActualCoversDay6 As clsData.tableFields
			Get
				Return fieldActualCoversDay6
			End Get
		End Property

		Private fieldActualCoversDay7 As New clsData.tableFields("Actual Covers Day 7", Nothing, OleDb.OleDbType.Integer, False)
		ReadOnly Property ActualCoversDay7 As clsData.tableFields
			Get
				Return fieldActualCoversDay7
			End Get
		End Property

		''' <summary>
		''' Revenue for day N sits at index 9 + N, so day 1 is at 10 and day 7 at 16, the last slot
		''' allowed by iFieldsCount.
		''' </summary>
		Private fieldActualNetRevenueDay1 As New clsData.tableFields("Actual Net Revenue Day 1", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ActualNetRevenueDay1 As clsData.tableFields
			Get
				Return fieldActualNetRevenueDay1
			End Get
		End Property

		Private fieldActualNetRevenueDay2 As New clsData.tableFields("Actual Net Revenue Day 2", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ActualNetRevenueDay2 As clsData.tableFields
			Get
				Return fieldActualNetRevenueDay2
			End Get
		End Property

		Private fieldActualNetRevenueDay3 As New clsData.tableFields("Actual Net Revenue Day 3", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ActualNetRevenueDay3 As clsData.tableFields
			Get
				Return fieldActualNetRevenueDay3
			End Get
		End Property

		Private fieldActualNetRevenueDay4 As New clsData.tableFields("Actual Net Revenue Day 4", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ActualNetRevenueDay4 As clsData.tableFields
			Get
				Return fieldActualNetRevenueDay4
			End Get
		End Property

		Private fieldActualNetRevenueDay5 As New clsData.tableFields("Actual Net Revenue Day 5", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ActualNetRevenueDay5 As clsData.tableFields
			Get
				Return fieldActualNetRevenueDay5
			End Get
		End Property

		Private fieldActualNetRevenueDay6 As New clsData.tableFields("Actual Net Revenue Day 6", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ActualNetRevenueDay6 As clsData.tableFields
			Get
				Return fieldActualNetRevenueDay6
			End Get
		End Property

		Private fieldActualNetRevenueDay7 As New clsData.tableFields("Actual Net Revenue Day 7", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property ActualNetRevenueDay7 As clsData.tableFields
			Get
				Return fieldActualNetRevenueDay7
			End Get
		End Property

	#End Region
		#Region "Constructors/Destructors"
		''' <summary>
		''' Order in Fields is row key, period, service, covers days 1 to 7, then revenue days 1 to
		''' 7. Code that walks Fields by position depends on this order.
		''' </summary>
		Public Sub New()
			ReDim arrayFields(iFieldsCount - 1)
			arrayFields(0) = fieldSalesTrackerRowID
			arrayFields(1) = fieldSalesTrackerPeriodID
			arrayFields(2) = fieldForecasterServiceID
			arrayFields(3) = fieldActualCoversDay1
			arrayFields(4) = fieldActualCoversDay2
			arrayFields(5) = fieldActualCoversDay3
			arrayFields(6) = fieldActualCoversDay4
			arrayFields(7) = fieldActualCoversDay5
			arrayFields(8) = fieldActualCoversDay6
			arrayFields(9) = fieldActualCoversDay7
			arrayFields(10) = fieldActualNetRevenueDay1
			arrayFields(11) = fieldActualNetRevenueDay2
			arrayFields(12) = fieldActualNetRevenueDay3
			arrayFields(13) = fieldActualNetRevenueDay4
			arrayFields(14) = fieldActualNetRevenueDay5
			arrayFields(15) = fieldActualNetRevenueDay6
			arrayFields(16) = fieldActualNetRevenueDay7
		End Sub

	'IDisposable
		Sub Dispose() Implements IDisposable.Dispose
			' Clears all 17 private variables; the Fields array is left as New filled it.
			fieldSalesTrackerRowID = Nothing
			fieldSalesTrackerPeriodID = Nothing
			fieldForecasterServiceID = Nothing
			fieldActualCoversDay1 = Nothing
			fieldActualCoversDay2 = Nothing
			fieldActualCoversDay3 = Nothing
			fieldActualCoversDay4 = Nothing
			fieldActualCoversDay5 = Nothing
			fieldActualCoversDay6 = Nothing
			fieldActualCoversDay7 = Nothing
			fieldActualNetRevenueDay1 = Nothing
			fieldActualNetRevenueDay2 = Nothing
			fieldActualNetRevenueDay3 = Nothing
			fieldActualNetRevenueDay4 = Nothing
			fieldActualNetRevenueDay5 = Nothing
			fieldActualNetRevenueDay6 = Nothing
			fieldActualNetRevenueDay7 = Nothing
		End Sub

		#End Region

	End Class

	''' <summary>
	''' Supplier master table. It holds identity and type keys, a name and an ordering sequence, and
	''' contact, address and web details as length-limited text. It also has an order-summary flag,
	''' three Currency order and delivery amounts, and a notes memo, 24 columns in all.
	''' </summary>
	Public Class clsv14SupplierDetails
		Implements IDisposable
		#Region "Table Properties"
		Private Const tableName As String = "Supplier Details"
		ReadOnly Property Name As String
			Get
				Return tableName
			End Get
		End Property

		Friend arrayFields() As clsData.tableFields
		''' <summary>
		''' 24 columns, at indexes 0 to 23.
		''' </summary>
		Friend iFieldsCount As Short = 24
		ReadOnly Property Fields() As clsData.tableFields()
			Get
				Return arrayFields
			End Get
		End Property

		Private fieldSupplierID As New clsData.tableFields("Supplier ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property SupplierID As clsData.tableFields
			Get
				Return fieldSupplierID
			End Get
		End Property

		Private fieldSupplierTypeID As New clsData.tableFields("Supplier Type ID", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property SupplierTypeID As clsData.tableFields
			Get
				Return fieldSupplierTypeID
			End Get
		End Property

		''' <summary>
		''' 40 is this VarWChar column's size argument. Each text column in this class passes its
		''' own length, from 2 for the country up to 80 for the rep, e-mail and web columns.
		''' </summary>
		Private fieldSupplierName As New clsData.tableFields("Supplier Name", 40, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierName As clsData.tableFields
			Get
				Return fieldSupplierName
			End Get
		End Property

		Private fieldSupplierPurchaseTrackerSequence As New clsData.tableFields("Supplier Purchase Tracker Sequence", Nothing, OleDb.OleDbType.Integer, True)
		ReadOnly Property SupplierPurchaseTrackerSequence
			Get
				Return fieldSupplierPurchaseTrackerSequence
			End Get
		End Property

		Private fieldSupplierRep As New clsData.tableFields("Supplier Rep", 80, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierRep As clsData.tableFields
			Get
				Return fieldSupplierRep
			End Get
		End Property

		Private fieldSupplierAccountNumber As New clsData.tableFields("Supplier Account Number", 20, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierAccountNumber As clsData.tableFields
			Get
				Return fieldSupplierAccountNumber
			End Get
		End Property

		Private fieldSupplierSalesHotline As New clsData.tableFields("Supplier Sales Hotline", 15, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierSalesHotline As clsData.tableFields
			Get
				Return fieldSupplierSalesHotline
			End Get
		End Property

		Private fieldSupplierSalesFax As New clsData.tableFields("Supplier Sales Fax", 15, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierSalesFax As clsData.tableFields
			Get
				Return fieldSupplierSalesFax
			End Get
		End Property

		''' <summary>
		''' The descriptor's name is the full phrase given here, not the property name. Like the
		''' other non-text types, this Boolean column passes Nothing as its size.
		''' </summary>
		Private fieldPNWOSBOPW As New clsData.tableFields("Produce new week's order summary based on previous week", Nothing, OleDb.OleDbType.Boolean, True)
		ReadOnly Property PNWOSBOPW As clsData.tableFields
			Get
				Return fieldPNWOSBOPW
			End Get
		End Property

		Private fieldSupplierPhone As New clsData.tableFields("Supplier Phone", 15, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierPhone As clsData.tableFields
			Get
				Return fieldSupplierPhone
			End Get
		End Property

		Private fieldSupplierFax As New clsData.tableFields("Supplier Fax", 15, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierFax As clsData.tableFields
			Get
				Return fieldSupplierFax
			End Get
		End Property

		Private fieldSupplierEmail As New clsData.tableFields("Supplier E-Mail", 80, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierEmail As clsData.tableFields
			Get
				Return fieldSupplierEmail
			End Get
		End Property

		Private fieldSupplierWeb As New clsData.tableFields("Supplier Web", 80, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierWeb As clsData.tableFields
			Get
				Return fieldSupplierWeb
			End Get
		End Property

		Private fieldSupplierAddress1 As New clsData.tableFields("Supplier Address 1", 50, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierAddress1 As clsData.tableFields
			Get
				Return fieldSupplierAddress1
			End Get
		End Property

		Private fieldSupplierAddress2 As New clsData.tableFields("Supplier Address 2", 50, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierAddress2 As clsData.tableFields
			Get
				Return fieldSupplierAddress2
			End Get
		End Property

		Private fieldSupplierAddress3 As New clsData.tableFields("Supplier Address 3", 50, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierAddress3 As clsData.tableFields
			Get
				Return fieldSupplierAddress3
			End Get
		End Property

		Private fieldSupplierCity As New clsData.tableFields("Supplier City", 50, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierCity As clsData.tableFields
			Get
				Return fieldSupplierCity
			End Get
		End Property

		Private fieldSupplierCounty As New clsData.tableFields("Supplier County", 50, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierCounty As clsData.tableFields
			Get
				Return fieldSupplierCounty
			End Get
		End Property

		Private fieldSupplierPostcode As New clsData.tableFields("Supplier Postcode", 10, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierPostcode As clsData.tableFields
			Get
				Return fieldSupplierPostcode
			End Get
		End Property

		''' <summary>
		''' Size 2 makes this the shortest text column in this class.
		''' </summary>
		Private fieldSupplierCountry As New clsData.tableFields("Supplier Country", 2, OleDb.OleDbType.VarWChar, True)
		ReadOnly Property SupplierCountry As clsData.tableFields
			Get
				Return fieldSupplierCountry
			End Get
		End Property

		''' <summary>
		''' The three Currency columns in this class are the only ones that pass False as the fourth
		''' argument.
		''' </summary>
		Private fieldMinimumOrderValue As New clsData.tableFields("Minimum Order Value", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property MinimumOrderValue As clsData.tableFields
			Get
				Return fieldMinimumOrderValue
			End Get
		End Property

		Private fieldStandardDeliveryCost As New clsData.tableFields("Standard Delivery Cost", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property StandardDeliveryCost As clsData.tableFields
			Get
				Return fieldStandardDeliveryCost
			End Get
		End Property

		''' <summary>
		''' The column name contains the &lt; character, and the descriptor keeps it verbatim.
		''' </summary>
		Private fieldDeliveryCostIOLTM As New clsData.tableFields("Delivery Cost if order value < minimum", Nothing, OleDb.OleDbType.Currency, False)
		ReadOnly Property DeliveryCostIOLTM As clsData.tableFields
			Get
				Return fieldDeliveryCostIOLTM
			End Get
		End Property

		Private fieldSupplierNotes As New clsData.tableFields("Supplier Notes", Nothing, OleDb.OleDbType.LongVarWChar, True)
		ReadOnly Property SupplierNotes As clsData.tableFields
			Get
				Return fieldSupplierNotes
			End Get
		End Property

	#End Region
		#Region "Constructors/Destructors"
		''' <summary>
		''' Index order follows declaration order exactly, from 0 for the supplier ID up to 23 for
		''' the notes.
		''' </summary>
		Public Sub New()
			ReDim arrayFields(iFieldsCount - 1)
			arrayFields(0) = fieldSupplierID
			arrayFields(1) = fieldSupplierTypeID
			arrayFields(2) = fieldSupplierName
			arrayFields(3) = fieldSupplierPurchaseTrackerSequence
			arrayFields(4) = fieldSupplierRep
			arrayFields(5) = fieldSupplierAccountNumber
			arrayFields(6) = fieldSupplierSalesHotline
			arrayFields(7) = fieldSupplierSalesFax
			arrayFields(8) = fieldPNWOSBOPW
			arrayFields(9) = fieldSupplierPhone
			arrayFields(10) = fieldSupplierFax
			arrayFields(11) = fieldSupplierEmail
			arrayFields(12) = fieldSupplierWeb
			arrayFields(13) = fieldSupplierAddress1
			arrayFields(14) = fieldSupplierAddress2
			arrayFields(15) = fieldSupplierAddress3
			arrayFields(16) = fieldSupplierCity
			arrayFields(17) = fieldSupplierCounty
			arrayFields(18) = fieldSupplierPostcode
			arrayFields(19) = fieldSupplierCountry
			arrayFields(20) = fieldMinimumOrderValue
			arrayFields(21) = fieldStandardDeliveryCost
			arrayFields(22) = fieldDeliveryCostIOLTM
			arrayFields(23) = fieldSupplierNotes
		End Sub

	'IDisposable
		Sub Dispose() Implements IDisposable.Dispose
			' After Dispose, the properties for these fields return Nothing, while Fields still
			' returns the array built in New.
			fieldSupplierID = Nothing
			fieldSupplierTypeID = Nothing
			fieldSupplierName = Nothing
			fieldSupplierPurchaseTrackerSequence = Nothing
			fieldSupplierRep = Nothing
			fieldSupplierAccountNumber = Nothing
			fieldSupplierSalesHotline = Nothing
			fieldSupplierSalesFax = Nothing
			fieldPNWOSBOPW = Nothing
			fieldSupplierPhone = Nothing
			fieldSupplierFax = Nothing
			fieldSupplierEmail = Nothing
			fieldSupplierWeb = Nothing
			fieldSupplierAddress1 = Nothing
			fieldSupplierAddress2 = Nothing
			fieldSupplierAddress3 = Nothing
			fieldSupplierCity = Nothing
			fieldSupplierCounty = Nothing
			fieldSupplierPostcode = Nothing
			fieldSupplierCountry = Nothing
			fieldMinimumOrderValue = Nothing
			fieldStandardDeliveryCost = Nothing
			fieldDeliveryCostIOLTM = Nothing
			fieldSupplierNotes = Nothing
		End Sub

		#End Region

	End Class
End Namespace
