' Describes the Cut Down Forecaster table to the data layer: one clsData.tableFields descriptor
' for each of its eleven columns, plus the table name. The constructor builds every descriptor
' first and then copies the references into arrayFields in table order. The typed properties and
' Fields therefore expose the same objects. Dispose clears only the named references.
Namespace nsKitMan_v14_Data
''' <summary>
'''     New Kitchen Manager: v14_Data Access Layer
''' </summary>
''' <remarks></remarks>
Public Class clsv14CutDownForecaster
    Implements IDisposable

    Private Const tableName As String = "Cut Down Forecaster"

    Friend arrayFields() As clsData.tableFields
    ''' <summary>
    ''' Upper bound for the ReDim in the constructor is this minus one, so 11 gives slots 0 to 10:
    ''' four header columns plus seven daily revenue columns. Adding a column means raising this
    ''' value, creating the descriptor and assigning the next index. It is a Friend field and not a
    ''' constant, so changing it after construction does not resize the array.
    ''' </summary>
    Friend iFieldsCount As Short = 11

    Private fieldCutDownForecasterID As clsData.tableFields
    Private fieldForecasterPeriodID As clsData.tableFields
    Private fieldTargetFCOSpercent As clsData.tableFields
    Private fieldTargetGPpercent As clsData.tableFields

    ''' <summary>
    ''' Seven separate columns, one per day number 1 to 7, rather than one repeated column. Each
    ''' needs its own property, constructor line, array slot and Dispose line.
    ''' </summary>
    Private fieldNetRevenueDay1 As clsData.tableFields
    Private fieldNetRevenueDay2 As clsData.tableFields
    Private fieldNetRevenueDay3 As clsData.tableFields
    Private fieldNetRevenueDay4 As clsData.tableFields
    Private fieldNetRevenueDay5 As clsData.tableFields
    Private fieldNetRevenueDay6 As clsData.tableFields
    Private fieldNetRevenueDay7 As clsData.tableFields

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

    Public ReadOnly Property CutdownForecasterID() As clsData.tableFields
        Get
            Return fieldCutDownForecasterID
        End Get
    End Property

    Public ReadOnly Property ForecasterPeriodID() As clsData.tableFields
        Get
            Return fieldForecasterPeriodID
        End Get
    End Property

    Public ReadOnly Property TargetFCOSpercent() As clsData.tableFields
        Get
            Return fieldTargetFCOSpercent
        End Get
    End Property

    Public ReadOnly Property TargetGPpercent() As clsData.tableFields
        Get
            Return fieldTargetGPpercent
        End Get
    End Property

    Public ReadOnly Property NetRevenueDay1() As clsData.tableFields
        Get
            Return fieldNetRevenueDay1
        End Get
    End Property

    Public ReadOnly Property NetRevenueDay2() As clsData.tableFields
        Get
            Return fieldNetRevenueDay2
        End Get
    End Property

    Public ReadOnly Property NetRevenueDay3() As clsData.tableFields
        Get
            Return fieldNetRevenueDay3
        End Get
    End Property

    Public ReadOnly Property NetRevenueDay4() As clsData.tableFields
        Get
            Return fieldNetRevenueDay4
        End Get
    End Property
    Public ReadOnly Property NetRevenueDay5() As clsData.tableFields
        Get
            Return fieldNetRevenueDay5
        End Get
    End Property

    Public ReadOnly Property NetRevenueDay6() As clsData.tableFields
        Get
            Return fieldNetRevenueDay6
        End Get
    End Property

    Public ReadOnly Property NetRevenueDay7() As clsData.tableFields
        Get
            Return fieldNetRevenueDay7
        End Get
    End Property

    Public Sub New()
        ' The second argument is 0 for every column of this table. The fourth argument is True
        ' only for Forecaster Period ID.
        fieldCutDownForecasterID = New clsData.tableFields("Cut Down Forecaster ID", 0, OleDb.OleDbType.Integer, False)
        fieldForecasterPeriodID = New clsData.tableFields("Forecaster Period ID", 0, OleDb.OleDbType.Integer, True)
        ' OleDbType.Integer is a 32-bit whole number, so both percentage targets hold whole
        ' percentages; a value such as 32.5 has no exact representation here.
        fieldTargetFCOSpercent = New clsData.tableFields("Target FCOS percent", 0, OleDb.OleDbType.Integer, False)
        fieldTargetGPpercent = New clsData.tableFields("Target GP percent", 0, OleDb.OleDbType.Integer, False)

        ' OleDbType.Currency maps to Decimal with accuracy to a ten-thousandth of a unit, so the
        ' daily revenue figures keep up to four decimal places.
        fieldNetRevenueDay1 = New clsData.tableFields("Net Revenue Day 1", 0, OleDb.OleDbType.Currency, False)
        fieldNetRevenueDay2 = New clsData.tableFields("Net Revenue Day 2", 0, OleDb.OleDbType.Currency, False)
        fieldNetRevenueDay3 = New clsData.tableFields("Net Revenue Day 3", 0, OleDb.OleDbType.Currency, False)
        fieldNetRevenueDay4 = New clsData.tableFields("Net Revenue Day 4", 0, OleDb.OleDbType.Currency, False)
        fieldNetRevenueDay5 = New clsData.tableFields("Net Revenue Day 5", 0, OleDb.OleDbType.Currency, False)
        fieldNetRevenueDay6 = New clsData.tableFields("Net Revenue Day 6", 0, OleDb.OleDbType.Currency, False)
        fieldNetRevenueDay7 = New clsData.tableFields("Net Revenue Day 7", 0, OleDb.OleDbType.Currency, False)

        ' Runs after every descriptor exists, otherwise the slots would be filled with Nothing.
        ' The order of these assignments fixes each column's position in Fields: index 0 is the ID
        ' and indices 4 to 10 are days 1 to 7.
        ReDim arrayFields(iFieldsCount - 1)
        arrayFields(0) = fieldCutDownForecasterID
        arrayFields(1) = fieldForecasterPeriodID
        arrayFields(2) = fieldTargetFCOSpercent
        arrayFields(3) = fieldTargetGPpercent
        arrayFields(4) = fieldNetRevenueDay1
        arrayFields(5) = fieldNetRevenueDay2
        arrayFields(6) = fieldNetRevenueDay3
        arrayFields(7) = fieldNetRevenueDay4
        arrayFields(8) = fieldNetRevenueDay5
        arrayFields(9) = fieldNetRevenueDay6
        arrayFields(10) = fieldNetRevenueDay7


    End Sub

    ''' <summary>
    ''' Sets the eleven named references to Nothing but leaves arrayFields untouched. After this,
    ''' the typed properties return Nothing while Fields still returns all eleven descriptors.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        fieldCutDownForecasterID = Nothing
        fieldForecasterPeriodID = Nothing
        fieldTargetFCOSpercent = Nothing
        fieldTargetGPpercent = Nothing

        fieldNetRevenueDay1 = Nothing
        fieldNetRevenueDay2 = Nothing
        fieldNetRevenueDay3 = Nothing
        fieldNetRevenueDay4 = Nothing
        fieldNetRevenueDay5 = Nothing
        fieldNetRevenueDay6 = Nothing
        fieldNetRevenueDay7 = Nothing

    End Sub
End Class

End Namespace
