' Describes the "Outlet Details" table as 28 column descriptors. New creates one
' clsData.tableFields for each column, keeps it in a private field and then copies it into
' arrayFields in column order. The read-only properties return single descriptors by column, while
' Fields returns the whole array for code that walks every column. Dispose resets the named fields
' to Nothing but leaves arrayFields as New filled it. Each descriptor pairs a column name with a
' size, an OleDbType and a Boolean flag, and only the VarWChar columns carry a non-zero size.
Imports System.Data.OleDb

Namespace nsKitMan_v14_Data

''' <summary>
''' Implements IDisposable only to drop its own references to the descriptors; it holds no
''' connection, reader or other handle.
''' </summary>
Public Class clsv14OutletDetails
	Implements IDisposable


    ''' <summary>
    ''' Returned by Name; the table name contains a space, so SQL text built from it needs the name
    ''' bracketed.
    ''' </summary>
    Const tableName As String = "Outlet Details"

	''' <summary>
	''' One private descriptor per column, set once in New and reset in Dispose; the property of the
	''' same name returns it as it stands.
	''' </summary>
	private fieldOutletID As clsData.tableFields
	private fieldOutletName As clsData.tableFields
	private fieldOutletAddress1 As clsData.tableFields
	private fieldOutletAddress2 As clsData.tableFields
	private fieldOutletAddress3 As clsData.tableFields
	private fieldOutletCity As clsData.tableFields
	private fieldOutletCounty As clsData.tableFields
	private fieldOutletPostcode As clsData.tableFields
	private fieldOutletCountry As clsData.tableFields
	private fieldParentGroupName As clsData.tableFields
	private fieldParentGroupRegionName As clsData.tableFields
	private fieldVATRate As clsData.tableFields
	private fieldLocalCurrency As clsData.tableFields
	private fieldLimitedFunctionalityForecaster As clsData.tableFields
	private fieldAccountingStartOfWeekDay As clsData.tableFields
	private fieldAdministratorID As clsData.tableFields
	private fieldInstallDate As clsData.tableFields
	private fieldCentralFTPAddress As clsData.tableFields
	private fieldCentralFTPUsername As clsData.tableFields
	private fieldCentralFTPPassword As clsData.tableFields
	private fieldLicenseExpiryDate As clsData.tableFields
	private fieldLastFTPDate As clsData.tableFields
	private fieldLastFTPServerDate As clsData.tableFields
	private fieldDatabaseVersion As clsData.tableFields
	private fieldFirstRun As clsData.tableFields
	private fieldInternalSupplierID As clsData.tableFields
	private fieldInternalCosterServiceAreaID As clsData.tableFields
	private fieldLastPurchaseOrderNumber As clsData.tableFields
	''' <summary>
	''' Filled in New from the private fields, index 0 upward in column order; it is Friend, so
	''' other code in the assembly can read or replace entries, and Dispose does not reset it.
	''' </summary>
	Friend arrayFields As clsData.tableFields()
	''' <summary>
	''' Column count used by New to size arrayFields. It has to equal the number of entries assigned
	''' there: one assignment more than the count allows throws IndexOutOfRangeException, and one
	''' fewer leaves the last slot Nothing.
	''' </summary>
	Friend iFieldsCount As Short

    ReadOnly Property Name() As String
        Get
            Name = tableName
        End Get
    End Property

    ''' <summary>
    ''' Returns the array itself rather than a copy, so writing an element through it changes what
    ''' every later call sees.
    ''' </summary>
    ReadOnly Property Fields() As clsData.tableFields()
        Get
            Fields = arrayFields
        End Get
    End Property

    ''' <summary>
    ''' Each column property returns the descriptor built in New for that column, and after Dispose
    ''' returns the reset value instead.
    ''' </summary>
    ReadOnly Property OutletID() As clsData.tableFields
		Get
			OutletID = fieldOutletID
		End Get
	End Property

	ReadOnly Property OutletName() As clsData.tableFields
		Get
			OutletName = fieldOutletName
		End Get
	End Property

	ReadOnly Property OutletAddress1() As clsData.tableFields
		Get
			OutletAddress1 = fieldOutletAddress1
		End Get
	End Property

	ReadOnly Property OutletAddress2() As clsData.tableFields
		Get
			OutletAddress2 = fieldOutletAddress2
		End Get
	End Property

	ReadOnly Property OutletAddress3() As clsData.tableFields
		Get
			OutletAddress3 = fieldOutletAddress3
		End Get
	End Property

	ReadOnly Property OutletCity() As clsData.tableFields
		Get
			OutletCity = fieldOutletCity
		End Get
	End Property

	ReadOnly Property OutletCounty() As clsData.tableFields
		Get
			OutletCounty = fieldOutletCounty
		End Get
	End Property

	ReadOnly Property OutletPostcode() As clsData.tableFields
		Get
			OutletPostcode = fieldOutletPostcode
		End Get
	End Property

	ReadOnly Property OutletCountry() As clsData.tableFields
		Get
			OutletCountry = fieldOutletCountry
		End Get
	End Property

	ReadOnly Property ParentGroupName() As clsData.tableFields
		Get
			ParentGroupName = fieldParentGroupName
		End Get
	End Property

	ReadOnly Property ParentGroupRegionName() As clsData.tableFields
		Get
			ParentGroupRegionName = fieldParentGroupRegionName
		End Get
	End Property

	ReadOnly Property VATRate() As clsData.tableFields
		Get
			VATRate = fieldVATRate
		End Get
	End Property

	ReadOnly Property LocalCurrency() As clsData.tableFields
		Get
			LocalCurrency = fieldLocalCurrency
		End Get
	End Property

	ReadOnly Property LimitedFunctionalityForecaster() As clsData.tableFields
		Get
			LimitedFunctionalityForecaster = fieldLimitedFunctionalityForecaster
		End Get
	End Property

	ReadOnly Property AccountingStartOfWeekDay() As clsData.tableFields
		Get
			AccountingStartOfWeekDay = fieldAccountingStartOfWeekDay
		End Get
	End Property

	ReadOnly Property AdministratorID() As clsData.tableFields
		Get
			AdministratorID = fieldAdministratorID
		End Get
	End Property

	ReadOnly Property InstallDate() As clsData.tableFields
		Get
			InstallDate = fieldInstallDate
		End Get
	End Property

	ReadOnly Property CentralFTPAddress() As clsData.tableFields
		Get
			CentralFTPAddress = fieldCentralFTPAddress
		End Get
	End Property

	ReadOnly Property CentralFTPUsername() As clsData.tableFields
		Get
			CentralFTPUsername = fieldCentralFTPUsername
		End Get
	End Property

	ReadOnly Property CentralFTPPassword() As clsData.tableFields
		Get
			CentralFTPPassword = fieldCentralFTPPassword
		End Get
	End Property

	ReadOnly Property LicenseExpiryDate() As clsData.tableFields
		Get
			LicenseExpiryDate = fieldLicenseExpiryDate
		End Get
	End Property

	ReadOnly Property LastFTPDate() As clsData.tableFields
		Get
			LastFTPDate = fieldLastFTPDate
		End Get
	End Property

	ReadOnly Property LastFTPServerDate() As clsData.tableFields
		Get
			LastFTPServerDate = fieldLastFTPServerDate
		End Get
	End Property

	ReadOnly Property DatabaseVersion() As clsData.tableFields
		Get
			DatabaseVersion = fieldDatabaseVersion
		End Get
	End Property

	ReadOnly Property FirstRun() As clsData.tableFields
		Get
			FirstRun = fieldFirstRun
		End Get
	End Property

	ReadOnly Property InternalSupplierID() As clsData.tableFields
		Get
			InternalSupplierID = fieldInternalSupplierID
		End Get
	End Property

	ReadOnly Property InternalCosterServiceAreaID() As clsData.tableFields
		Get
			InternalCosterServiceAreaID = fieldInternalCosterServiceAreaID
		End Get
	End Property

	ReadOnly Property LastPurchaseOrderNumber() As clsData.tableFields
		Get
			LastPurchaseOrderNumber = fieldLastPurchaseOrderNumber
		End Get
	End Property

    ''' <summary>
    ''' Sets the count first because ReDim reads it, then builds all 28 descriptors, and only then
    ''' fills the array, so each slot copies a field that already exists.
    ''' </summary>
    Public Sub New()
        ' create table fields
        iFieldsCount = 28
		' The arguments are the column name as stored in the table, a size, the OleDbType and a
		' Boolean flag; numeric, date, Boolean and Binary columns pass size 0.
		fieldOutletID = New clsData.tableFields("Outlet ID", 0 , OleDbType.Integer , True )
		fieldOutletName = New clsData.tableFields("Outlet Name", 80 , OleDbType.VarWChar, True )
		fieldOutletAddress1 = New clsData.tableFields("Outlet Address 1", 50 , OleDbType.VarWChar, True )
		fieldOutletAddress2 = New clsData.tableFields("Outlet Address 2", 50 , OleDbType.VarWChar, True )
		fieldOutletAddress3 = New clsData.tableFields("Outlet Address 3", 50 , OleDbType.VarWChar, True )
		fieldOutletCity = New clsData.tableFields("Outlet City", 50 , OleDbType.VarWChar, True )
		fieldOutletCounty = New clsData.tableFields("Outlet County", 50 , OleDbType.VarWChar, True )
		fieldOutletPostcode = New clsData.tableFields("Outlet Postcode", 10 , OleDbType.VarWChar, True )
		' This is a two-character text column, and its name string ends in ID although the member
		' is OutletCountry, so code that matches by column name needs the string from here.
		fieldOutletCountry = New clsData.tableFields("Outlet Country ID", 2 , OleDbType.VarWChar, True )
		fieldParentGroupName = New clsData.tableFields("Parent Group Name", 50 , OleDbType.VarWChar, True )
		fieldParentGroupRegionName = New clsData.tableFields("Parent Group Region Name", 80 , OleDbType.VarWChar, True )
		' VAT Rate and Database version are both Single columns, so each holds fractional values
		' to Single precision.
		fieldVATRate = New clsData.tableFields("VAT Rate", 0 , OleDbType.Single, True )
		fieldLocalCurrency = New clsData.tableFields("Local Currency", 10 , OleDbType.VarWChar, True )
		' The flag is False only for this column, Install Date, Last ftp Date and Last ftp server
		' Date; every other column here passes True.
		fieldLimitedFunctionalityForecaster = New clsData.tableFields("Limited Functionality Forecaster", 0 , OleDbType.Boolean, False )
		fieldAccountingStartOfWeekDay = New clsData.tableFields("Accounting Start of Week Day", 0 , OleDbType.Binary, True )
		fieldAdministratorID = New clsData.tableFields("Administrator ID", 0 , OleDbType.Integer, True )
		fieldInstallDate = New clsData.tableFields("Install Date", 0 , OleDbType.DBDate , False )
		' The three central ftp columns are text sized 80, 20 and 20, and their name strings use
		' lower-case ftp, unlike the member names.
		fieldCentralFTPAddress = New clsData.tableFields("Central ftp address", 80, OleDbType.VarWChar, True )
		fieldCentralFTPUsername = New clsData.tableFields("Central ftp Username", 20, OleDbType.VarWChar, True )
		fieldCentralFTPPassword = New clsData.tableFields("Central ftp Password", 20, OleDbType.VarWChar, True )
		' The name string spells Licence while the member spells License; lookups by column name
		' must use the string as written here.
		fieldLicenseExpiryDate = New clsData.tableFields("Licence Expiry Date", 0 , OleDbType.DBDate , True )
		fieldLastFTPDate = New clsData.tableFields("Last ftp Date", 0 , OleDbType.DBDate , False )
		fieldLastFTPServerDate = New clsData.tableFields("Last ftp server Date", 0 , OleDbType.DBDate, False )
		fieldDatabaseVersion = New clsData.tableFields("Database version", 0 , OleDbType.Single, True )
		fieldFirstRun = New clsData.tableFields("First Run", 0 , OleDbType.Boolean, True )
		fieldInternalSupplierID = New clsData.tableFields("Internal Supplier ID", 0 , OleDbType.Integer, True )
		fieldInternalCosterServiceAreaID = New clsData.tableFields("Internal Coster Service Area ID", 0 , OleDbType.Integer, True )
		fieldLastPurchaseOrderNumber = New clsData.tableFields("Last Purchase Order Number", 0 , OleDbType.Integer, True )

		' ReDim with 28 - 1 gives indices 0 to 27, and each descriptor goes in the order it was
		' created above, so Outlet ID is at 0 and Last Purchase Order Number at 27.
		ReDim arrayFields(iFieldsCount - 1)
		arrayFields(0) = fieldOutletID
		arrayFields(1) = fieldOutletName
		arrayFields(2) = fieldOutletAddress1
		arrayFields(3) = fieldOutletAddress2
		arrayFields(4) = fieldOutletAddress3
		arrayFields(5) = fieldOutletCity
		arrayFields(6) = fieldOutletCounty
		arrayFields(7) = fieldOutletPostcode
		arrayFields(8) = fieldOutletCountry
		arrayFields(9) = fieldParentGroupName
		arrayFields(10) = fieldParentGroupRegionName
		arrayFields(11) = fieldVATRate
		arrayFields(12) = fieldLocalCurrency
		arrayFields(13) = fieldLimitedFunctionalityForecaster
		arrayFields(14) = fieldAccountingStartOfWeekDay
		arrayFields(15) = fieldAdministratorID
		arrayFields(16) = fieldInstallDate
		arrayFields(17) = fieldCentralFTPAddress
		arrayFields(18) = fieldCentralFTPUsername
		arrayFields(19) = fieldCentralFTPPassword
		arrayFields(20) = fieldLicenseExpiryDate
		arrayFields(21) = fieldLastFTPDate
		arrayFields(22) = fieldLastFTPServerDate
		arrayFields(23) = fieldDatabaseVersion
		arrayFields(24) = fieldFirstRun
		arrayFields(25) = fieldInternalSupplierID
		arrayFields(26) = fieldInternalCosterServiceAreaID
		arrayFields(27) = fieldLastPurchaseOrderNumber

    End Sub

    ''' <summary>
    ''' Resets the 28 named descriptors. arrayFields keeps what New put in it, so Fields still
    ''' returns the descriptors afterwards, and a second call only repeats the resets.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
		fieldOutletID = Nothing
		fieldOutletName = Nothing
		fieldOutletAddress1 = Nothing
		fieldOutletAddress2 = Nothing
		fieldOutletAddress3 = Nothing
		fieldOutletCity = Nothing
		fieldOutletCounty = Nothing
		fieldOutletPostcode = Nothing
		fieldOutletCountry = Nothing
		fieldParentGroupName = Nothing
		fieldParentGroupRegionName = Nothing
		fieldVATRate = Nothing
		fieldLocalCurrency = Nothing
		fieldLimitedFunctionalityForecaster = Nothing
		fieldAccountingStartOfWeekDay = Nothing
		fieldAdministratorID = Nothing
		fieldInstallDate = Nothing
		fieldCentralFTPAddress = Nothing
		fieldCentralFTPUsername = Nothing
		fieldCentralFTPPassword = Nothing
		fieldLicenseExpiryDate = Nothing
		fieldLastFTPDate = Nothing
		fieldLastFTPServerDate = Nothing
		fieldDatabaseVersion = Nothing
		fieldFirstRun = Nothing
		fieldInternalSupplierID = Nothing
		fieldInternalCosterServiceAreaID = Nothing
		fieldLastPurchaseOrderNumber = Nothing
    End Sub
End Class

End Namespace
