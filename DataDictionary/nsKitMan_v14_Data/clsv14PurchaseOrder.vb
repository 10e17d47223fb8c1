' Describes the "Purchase Order" table with five column descriptors built in New. The private
' fields back the read-only properties, and arrayFields holds the same descriptors in column order
' for Fields. Dispose resets the named descriptors only.
Imports System.Data.OleDb

Namespace nsKitMan_v14_Data

Public Class clsv14PurchaseOrder
	Implements IDisposable


    Const tableName As String = "Purchase Order"
	Friend arrayFields As clsData.tableFields()
	''' <summary>
	''' Set to 5 in New, so ReDim gives indices 0 to 4.
	''' </summary>
	Friend iFieldsCount As Short
	private fieldPurchaseOrderID As clsData.tableFields
	private fieldOrderSheetID As clsData.tableFields
	private fieldOrderDate As clsData.tableFields
	private fieldPurchaseOrderNumber As clsData.tableFields
	private fieldPurchaseOrderNotes As clsData.tableFields

    ReadOnly Property Name() As String
        Get
            Name = tableName
        End Get
    End Property

    ReadOnly Property Fields() As clsData.tableFields()
        Get
            ' Returns the array itself rather than a copy.
            Fields = arrayFields
        End Get
    End Property

    ReadOnly Property PurchaseOrderID() As clsData.tableFields
        Get
            PurchaseOrderID = fieldPurchaseOrderID
        End Get
    End Property

    ReadOnly Property OrderSheetID() As clsData.tableFields
        Get
            OrderSheetID = fieldOrderSheetID
        End Get
    End Property

    ReadOnly Property OrderDate() As clsData.tableFields
        Get
            OrderDate = fieldOrderDate
        End Get
    End Property

    ReadOnly Property PurchaseOrderNumber() As clsData.tableFields
        Get
            PurchaseOrderNumber = fieldPurchaseOrderNumber
        End Get
    End Property

    ReadOnly Property PurchaseOrderNotes() As clsData.tableFields
        Get
            PurchaseOrderNotes = fieldPurchaseOrderNotes
        End Get
    End Property


    ''' <summary>
    ''' Creates the descriptors first and fills the array afterwards, so no slot is copied from an
    ''' unassigned field.
    ''' </summary>
    Public Sub New()
        ' create table fields
        iFieldsCount = 5
        fieldPurchaseOrderID = New clsData.tableFields("Purchase Order ID", 0 , OleDbType.Integer , True )
        fieldOrderSheetID = New clsData.tableFields("Order Sheet ID", 0 , OleDbType.Integer , True )
        ' Order Date is the only date column here, typed OleDbType.DBDate; the two ID columns are
        ' Integer.
        fieldOrderDate = New clsData.tableFields("Order Date", 0 , OleDbType.DBDate , True )
        fieldPurchaseOrderNumber = New clsData.tableFields("Purchase Order Number", 0 , OleDbType.VarWChar, True )
        fieldPurchaseOrderNotes = New clsData.tableFields("Purchase Order Notes", 0 , OleDbType.VarWChar, True )


		' Indices follow creation order, with Purchase Order ID at 0 through Purchase Order Notes
		' at 4.
		ReDim arrayFields(iFieldsCount - 1)
		arrayFields(0) = fieldPurchaseOrderID
		arrayFields(1) = fieldOrderSheetID
		arrayFields(2) = fieldOrderDate
		arrayFields(3) = fieldPurchaseOrderNumber
		arrayFields(4) = fieldPurchaseOrderNotes

    End Sub

    ''' <summary>
    ''' Resets the five named descriptors; Fields still returns the array filled in New.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
		fieldPurchaseOrderID = Nothing
		fieldOrderSheetID = Nothing
		fieldOrderDate = Nothing
		fieldPurchaseOrderNumber = Nothing
		fieldPurchaseOrderNotes = Nothing
    End Sub
End Class

End Namespace
