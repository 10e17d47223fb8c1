' Describes the "Product Details" table as eight column descriptors built in New. Each is kept in
' a private field behind a read-only property and is also copied into arrayFields in column order,
' which Fields returns for code that walks all columns. Text columns get a size: 30 for the name,
' 100 for the specification, and 20 each for unit of measure and supplier order code; the others
' get 0. Dispose resets the named descriptors and keeps the array.
Imports System.Data.OleDb

Namespace nsKitMan_v14_Data

Public Class clsv14ProductDetails
	Implements IDisposable


    Const tableName As String = "Product Details"
	Friend arrayFields As clsData.tableFields()
	''' <summary>
	''' Set to 8 in New; ReDim then gives arrayFields indices 0 to 7, one per assignment.
	''' </summary>
	Friend iFieldsCount As Short
	private fieldProductID As clsData.tableFields
	private fieldProductName As clsData.tableFields
	private fieldProductOrderSheetSequence As clsData.tableFields
	private fieldSupplierID As clsData.tableFields
	private fieldProductSpecification As clsData.tableFields
	private fieldUnitOfMeasure As clsData.tableFields
	private fieldSupplierOrderCode As clsData.tableFields
	private fieldMaximumUserOrderQuantity As clsData.tableFields

    ReadOnly Property Name() As String
        Get
            Name = tableName
        End Get
    End Property

    ''' <summary>
    ''' Returns the array itself, so a caller that writes an element changes it for every later
    ''' caller.
    ''' </summary>
    ReadOnly Property Fields() As clsData.tableFields()
        Get
            Fields = arrayFields
        End Get
    End Property

    ReadOnly Property ProductID() As clsData.tableFields
        Get
            ProductID = fieldProductID
        End Get
    End Property

    ReadOnly Property ProductName() As clsData.tableFields
        Get
            ProductName = fieldProductName
        End Get
    End Property

    ReadOnly Property ProductOrderSheetSequence() As clsData.tableFields
        Get
            ProductOrderSheetSequence = fieldProductOrderSheetSequence
        End Get
    End Property

    ReadOnly Property SupplierID() As clsData.tableFields
        Get
            SupplierID = fieldSupplierID
        End Get
    End Property

    ReadOnly Property ProductSpecification() As clsData.tableFields
        Get
            ProductSpecification = fieldProductSpecification
        End Get
    End Property

    ReadOnly Property UnitOfMeasure() As clsData.tableFields
        Get
            UnitOfMeasure = fieldUnitOfMeasure
        End Get
    End Property

    ReadOnly Property SupplierOrderCode() As clsData.tableFields
        Get
            SupplierOrderCode = fieldSupplierOrderCode
        End Get
    End Property

    ReadOnly Property MaximumUserOrderQuantity() As clsData.tableFields
        Get
            MaximumUserOrderQuantity = fieldMaximumUserOrderQuantity
        End Get
    End Property


    ''' <summary>
    ''' Creates every descriptor before the array is filled, so each slot copies a field that
    ''' already exists.
    ''' </summary>
    Public Sub New()
        ' create table fields
        iFieldsCount = 8
        fieldProductID = New clsData.tableFields("Product ID", 0 , OleDbType.Integer , True )
        fieldProductName = New clsData.tableFields("Product Name", 30 , OleDbType.VarWChar, True )
        fieldProductOrderSheetSequence = New clsData.tableFields("Product Order Sheet Sequence", 0 , OleDbType.Integer , True )
        fieldSupplierID = New clsData.tableFields("Supplier ID", 0 , OleDbType.Integer , True )
        fieldProductSpecification = New clsData.tableFields("Product Specification", 100 , OleDbType.VarWChar, True )
        fieldUnitOfMeasure = New clsData.tableFields("Unit of Measure", 20 , OleDbType.VarWChar, True )
        ' Supplier Order Code and Maximum User Order Quantity are the only columns here built with
        ' the flag False.
        fieldSupplierOrderCode = New clsData.tableFields("Supplier Order Code", 20 , OleDbType.VarWChar, False )
        ' Typed Single, unlike the Integer ID, sequence and supplier columns, so it can hold
        ' fractional quantities.
        fieldMaximumUserOrderQuantity = New clsData.tableFields("Maximum User Order Quantity", 0 , OleDbType.Single, False )


		' Index order follows creation order, from Product ID at 0 to Maximum User Order Quantity
		' at 7.
		ReDim arrayFields(iFieldsCount - 1)
		arrayFields(0) = fieldProductID
		arrayFields(1) = fieldProductName
		arrayFields(2) = fieldProductOrderSheetSequence
		arrayFields(3) = fieldSupplierID
		arrayFields(4) = fieldProductSpecification
		arrayFields(5) = fieldUnitOfMeasure
		arrayFields(6) = fieldSupplierOrderCode
		arrayFields(7) = fieldMaximumUserOrderQuantity

    End Sub

    ''' <summary>
    ''' Resets the eight named descriptors; arrayFields keeps its entries, so Fields still returns
    ''' them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
		fieldProductID = Nothing
		fieldProductName = Nothing
		fieldProductOrderSheetSequence = Nothing
		fieldSupplierID = Nothing
		fieldProductSpecification = Nothing
		fieldUnitOfMeasure = Nothing
		fieldSupplierOrderCode = Nothing
		fieldMaximumUserOrderQuantity = Nothing
    End Sub
End Class

End Namespace
