' Describes the "Price History" table with six column descriptors. New creates each one, then
' fills arrayFields by reading back the read-only properties, so the array holds the descriptors
' in column order for Fields. Dispose resets the named descriptors but leaves the array.
Imports System.Data.OleDb

Namespace nsKitMan_v14_Data

Public Class clsv14PriceHistory
	Implements IDisposable


    Const tableName As String = "Price History"
	Friend arrayFields As clsData.tableFields()
	''' <summary>
	''' Set to 6 in New, which gives arrayFields indices 0 to 5; it has to match the six assignments
	''' there.
	''' </summary>
	Friend iFieldsCount As Short
	private fieldPriceHistoryID As clsData.tableFields
	private fieldProductID As clsData.tableFields
	private fieldPriceEffectiveFromDate As clsData.tableFields
	private fieldPackSize As clsData.tableFields
	private fieldPackCount As clsData.tableFields
	private fieldProductPrice As clsData.tableFields

    ReadOnly Property Name() As String
        Get
            Name = tableName
        End Get
    End Property

    ReadOnly Property Fields() As clsData.tableFields()
        Get
            ' Returns the array itself, not a copy.
            Fields = arrayFields
        End Get
    End Property

    ReadOnly Property PriceHistoryID() As clsData.tableFields
        Get
            PriceHistoryID = fieldPriceHistoryID
        End Get
    End Property

    ReadOnly Property ProductID() As clsData.tableFields
        Get
            ProductID = fieldProductID
        End Get
    End Property

    ReadOnly Property PriceEffectiveFromDate() As clsData.tableFields
        Get
            PriceEffectiveFromDate = fieldPriceEffectiveFromDate
        End Get
    End Property

    ReadOnly Property PackSize() As clsData.tableFields
        Get
            PackSize = fieldPackSize
        End Get
    End Property

    ReadOnly Property PackCount() As clsData.tableFields
        Get
            PackCount = fieldPackCount
        End Get
    End Property

    ReadOnly Property ProductPrice() As clsData.tableFields
        Get
            ProductPrice = fieldProductPrice
        End Get
    End Property


    ''' <summary>
    ''' Creates all six descriptors before the array is filled. Because the array entries are read
    ''' through the properties, reading one before its field is assigned would store Nothing.
    ''' </summary>
    Public Sub New()
        ' create table fields
        iFieldsCount = 6
        fieldPriceHistoryID = New clsData.tableFields("Price History ID", 0 , OleDbType.Integer , True )
        fieldProductID = New clsData.tableFields("Product ID", 0 , OleDbType.Integer , True )
        fieldPriceEffectiveFromDate = New clsData.tableFields("Price Effective From Date", 0 , OleDbType.DBDate , True )
        ' Pack size is Single and pack count is Integer, and the price column uses
        ' OleDbType.Currency; all six columns pass size 0 and flag True.
        fieldPackSize = New clsData.tableFields("Pack Size", 0 , OleDbType.Single, True )
        fieldPackCount = New clsData.tableFields("Pack Count", 0 , OleDbType.Integer , True )
        fieldProductPrice = New clsData.tableFields("Product Price", 0 , OleDbType.Currency, True )


		ReDim arrayFields(iFieldsCount - 1)
		arrayFields(0) = PriceHistoryID
		arrayFields(1) = ProductID
		arrayFields(2) = PriceEffectiveFromDate
		arrayFields(3) = PackSize
		arrayFields(4) = PackCount
		arrayFields(5) = ProductPrice

    End Sub

    ''' <summary>
    ''' Resets the six named descriptors only, so Fields still returns what New stored.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
		fieldPriceHistoryID = Nothing
		fieldProductID = Nothing
		fieldPriceEffectiveFromDate = Nothing
		fieldPackSize = Nothing
		fieldPackCount = Nothing
		fieldProductPrice = Nothing
    End Sub
End Class

End Namespace
