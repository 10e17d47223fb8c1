' Describes the "Purchase Order Row" table: an order row ID, the order sheet and product it
' belongs to, then seven order-quantity and seven delivery-quantity columns, one per day, all
' typed Integer. New builds the 17 descriptors and then fills arrayFields by reading each
' read-only property back, so the array order is set by those assignments. Callers use a named
' property for one column and Fields to walk all 17 in order. Dispose resets the named descriptors
' and leaves the array as New filled it.
Imports System.Data.OleDb

Namespace nsKitMan_v14_Data

Public Class clsv14PurchaseOrderRow
	Implements IDisposable


    Const tableName As String = "Purchase Order Row"
	Friend arrayFields As clsData.tableFields()
	''' <summary>
	''' 17 is the 3 leading columns plus 7 order and 7 delivery quantities; New uses it for the
	''' ReDim upper bound of 16.
	''' </summary>
	Friend iFieldsCount As Short
	private fieldOrderRowID As clsData.tableFields
	private fieldOrderSheetID As clsData.tableFields
	private fieldProductID As clsData.tableFields
	''' <summary>
	''' Order quantities for days 1 to 7, each held in its own column rather than in a repeated row.
	''' </summary>
	private fieldOrderRowQuantityDay1 As clsData.tableFields
	private fieldOrderRowQuantityDay2 As clsData.tableFields
	private fieldOrderRowQuantityDay3 As clsData.tableFields
	private fieldOrderRowQuantityDay4 As clsData.tableFields
	private fieldOrderRowQuantityDay5 As clsData.tableFields
	private fieldOrderRowQuantityDay6 As clsData.tableFields
	private fieldOrderRowQuantityDay7 As clsData.tableFields
	''' <summary>
	''' Delivery quantities for days 1 to 7, paired by day number with the order quantities above.
	''' </summary>
	private fieldDeliveryQuantityDay1 As clsData.tableFields
	private fieldDeliveryQuantityDay2 As clsData.tableFields
	private fieldDeliveryQuantityDay3 As clsData.tableFields
	private fieldDeliveryQuantityDay4 As clsData.tableFields
	private fieldDeliveryQuantityDay5 As clsData.tableFields
	private fieldDeliveryQuantityDay6 As clsData.tableFields
	private fieldDeliveryQuantityDay7 As clsData.tableFields

    ReadOnly Property Name() As String
        Get
            Name = tableName
        End Get
    End Property

    ReadOnly Property Fields() As clsData.tableFields()
        Get
            ' Returns the array itself, not a copy, so index positions are the ones assigned in
            ' New.
            Fields = arrayFields
        End Get
    End Property

    ''' <summary>
    ''' Each property returns the descriptor created in New. New also reads these properties to fill
    ''' the array, so those reads must come after the field assignments.
    ''' </summary>
    ReadOnly Property OrderRowID() As clsData.tableFields
        Get
            OrderRowID = fieldOrderRowID
        End Get
    End Property

    ReadOnly Property OrderSheetID() As clsData.tableFields
        Get
            OrderSheetID = fieldOrderSheetID
        End Get
    End Property

    ReadOnly Property ProductID() As clsData.tableFields
        Get
            ProductID = fieldProductID
        End Get
    End Property

    ReadOnly Property OrderRowQuantityDay1() As clsData.tableFields
        Get
            OrderRowQuantityDay1 = fieldOrderRowQuantityDay1
        End Get
    End Property

    ReadOnly Property OrderRowQuantityDay2() As clsData.tableFields
        Get
            OrderRowQuantityDay2 = fieldOrderRowQuantityDay2
        End Get
    End Property

    ReadOnly Property OrderRowQuantityDay3() As clsData.tableFields
        Get
            OrderRowQuantityDay3 = fieldOrderRowQuantityDay3
        End Get
    End Property

    ReadOnly Property OrderRowQuantityDay4() As clsData.tableFields
        Get
            OrderRowQuantityDay4 = fieldOrderRowQuantityDay4
        End Get
    End Property

    ReadOnly Property OrderRowQuantityDay5() As clsData.tableFields
        Get
            OrderRowQuantityDay5 = fieldOrderRowQuantityDay5
        End Get
    End Property

    ReadOnly Property OrderRowQuantityDay6() As clsData.tableFields
        Get
            OrderRowQuantityDay6 = fieldOrderRowQuantityDay6
        End Get
    End Property

    ReadOnly Property OrderRowQuantityDay7() As clsData.tableFields
        Get
            OrderRowQuantityDay7 = fieldOrderRowQuantityDay7
        End Get
    End Property

    ReadOnly Property DeliveryQuantityDay1() As clsData.tableFields
        Get
            DeliveryQuantityDay1 = fieldDeliveryQuantityDay1
        End Get
    End Property

    ReadOnly Property DeliveryQuantityDay2() As clsData.tableFields
        Get
            DeliveryQuantityDay2 = fieldDeliveryQuantityDay2
        End Get
    End Property

    ReadOnly Property DeliveryQuantityDay3() As clsData.tableFields
        Get
            DeliveryQuantityDay3 = fieldDeliveryQuantityDay3
        End Get
    End Property

    ReadOnly Property DeliveryQuantityDay4() As clsData.tableFields
        Get
            DeliveryQuantityDay4 = fieldDeliveryQuantityDay4
        End Get
    End Property

    ReadOnly Property DeliveryQuantityDay5() As clsData.tableFields
        Get
            DeliveryQuantityDay5 = fieldDeliveryQuantityDay5
        End Get
    End Property

    ReadOnly Property DeliveryQuantityDay6() As clsData.tableFields
        Get
            DeliveryQuantityDay6 = fieldDeliveryQuantityDay6
        End Get
    End Property

    ReadOnly Property DeliveryQuantityDay7() As clsData.tableFields
        Get
            DeliveryQuantityDay7 = fieldDeliveryQuantityDay7
        End Get
    End Property


    ''' <summary>
    ''' Creates all 17 descriptors before ReDim and the array filling; moving an array assignment
    ''' above the creation of its field would store Nothing in that slot.
    ''' </summary>
    Public Sub New()
        ' create table fields
        iFieldsCount = 17
        ' Only Order Row ID passes the flag True; the other 16 columns all pass False, and every
        ' column here is Integer with size 0.
        fieldOrderRowID = New clsData.tableFields("Order Row ID", 0 , OleDbType.Integer , True )
        fieldOrderSheetID = New clsData.tableFields("Order Sheet ID", 0 , OleDbType.Integer , False )
        fieldProductID = New clsData.tableFields("Product ID", 0 , OleDbType.Integer , False )
        ' Column name strings put a space before the day digit, as in "Order Row Quantity Day 1",
        ' unlike the member names.
        fieldOrderRowQuantityDay1 = New clsData.tableFields("Order Row Quantity Day 1", 0 , OleDbType.Integer , False )
        fieldOrderRowQuantityDay2 = New clsData.tableFields("Order Row Quantity Day 2", 0 , OleDbType.Integer , False )
        fieldOrderRowQuantityDay3 = New clsData.tableFields("Order Row Quantity Day 3", 0 , OleDbType.Integer , False )
        fieldOrderRowQuantityDay4 = New clsData.tableFields("Order Row Quantity Day 4", 0 , OleDbType.Integer , False )
        fieldOrderRowQuantityDay5 = New clsData.tableFields("Order Row Quantity Day 5", 0 , OleDbType.Integer , False )
        fieldOrderRowQuantityDay6 = New clsData.tableFields("Order Row Quantity Day 6", 0 , OleDbType.Integer , False )
        fieldOrderRowQuantityDay7 = New clsData.tableFields("Order Row Quantity Day 7", 0 , OleDbType.Integer , False )
        fieldDeliveryQuantityDay1 = New clsData.tableFields("Delivery Quantity Day 1", 0 , OleDbType.Integer , False )
        fieldDeliveryQuantityDay2 = New clsData.tableFields("Delivery Quantity Day 2", 0 , OleDbType.Integer , False )
        fieldDeliveryQuantityDay3 = New clsData.tableFields("Delivery Quantity Day 3", 0 , OleDbType.Integer , False )
        fieldDeliveryQuantityDay4 = New clsData.tableFields("Delivery Quantity Day 4", 0 , OleDbType.Integer , False )
        fieldDeliveryQuantityDay5 = New clsData.tableFields("Delivery Quantity Day 5", 0 , OleDbType.Integer , False )
        fieldDeliveryQuantityDay6 = New clsData.tableFields("Delivery Quantity Day 6", 0 , OleDbType.Integer , False )
        fieldDeliveryQuantityDay7 = New clsData.tableFields("Delivery Quantity Day 7", 0 , OleDbType.Integer , False )

		' With a count of 17, ReDim gives indices 0 to 16.
		ReDim arrayFields(iFieldsCount - 1)
		' The three leading columns take indices 0 to 2: Order Row ID, Order Sheet ID, then
		' Product ID.
		arrayFields(0) = OrderRowID
		arrayFields(1) = OrderSheetID
		arrayFields(2) = ProductID
		' The order quantity for day n sits at index n + 2, so Day 1 is at 3 and Day 7 at 9.
		arrayFields(3) = OrderRowQuantityDay1
		arrayFields(4) = OrderRowQuantityDay2
		arrayFields(5) = OrderRowQuantityDay3
		arrayFields(6) = OrderRowQuantityDay4
		arrayFields(7) = OrderRowQuantityDay5
		arrayFields(8) = OrderRowQuantityDay6
		arrayFields(9) = OrderRowQuantityDay7
		' The delivery quantity for day n sits at index n + 9, so Day 1 is at 10, Day 4 at 13 and
		' Day 7 at 16; a loop over days can reach both blocks through Fields with these offsets.
		arrayFields(10) = DeliveryQuantityDay1
		arrayFields(11) = DeliveryQuantityDay2
		arrayFields(12) = DeliveryQuantityDay3
		arrayFields(13) = DeliveryQuantityDay4
		arrayFields(14) = DeliveryQuantityDay5
		arrayFields(15) = DeliveryQuantityDay6
		arrayFields(16) = DeliveryQuantityDay7

    End Sub

    ''' <summary>
    ''' Resets the 17 named descriptors. arrayFields keeps its entries, so Fields still works after
    ''' Dispose while the named properties return the reset values.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
		fieldOrderRowID = Nothing
		fieldOrderSheetID = Nothing
		fieldProductID = Nothing
		fieldOrderRowQuantityDay1 = Nothing
		fieldOrderRowQuantityDay2 = Nothing
		fieldOrderRowQuantityDay3 = Nothing
		fieldOrderRowQuantityDay4 = Nothing
		fieldOrderRowQuantityDay5 = Nothing
		fieldOrderRowQuantityDay6 = Nothing
		fieldOrderRowQuantityDay7 = Nothing
		fieldDeliveryQuantityDay1 = Nothing
		fieldDeliveryQuantityDay2 = Nothing
		fieldDeliveryQuantityDay3 = Nothing
		fieldDeliveryQuantityDay4 = Nothing
		fieldDeliveryQuantityDay5 = Nothing
		fieldDeliveryQuantityDay6 = Nothing
		fieldDeliveryQuantityDay7 = Nothing
    End Sub
End Class

End Namespace
