Imports System.Data.OleDb
Namespace nsKitMan_v155_Data

    ''' <summary>
    ''' Same table as clsv15AccountingPeriods. This version adds no columns, so the field list is
    ''' the parent's list unchanged.
    ''' </summary>
    Public Class clsv155AccountingPeriods
        Inherits nsKitMan_v15_Data.clsv15AccountingPeriods

        ''' <summary>
        ''' Number of columns this version adds to the parent's list, 0 here.
        ''' </summary>
        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            ' The parent constructor has already run before this body, so iFieldsCount and
            ' arrayFields already hold the parent's values.
            With Me
                ' If the parent set 6, adding 0 leaves 6, and a count of 2 would give 8.
                .iFieldsCount += NEW_FIELDS_COUNT
                ' Preserve keeps the parent's entries from slot 0 onwards. Any new slots start as
                ' Nothing and must be assigned after this line. With 0 new fields the length is
                ' unchanged.
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            ' Overloads with the same signature hides the parent's Dispose only for calls made
            ' through this class. A call through IDisposable goes straight to the parent's
            ' Dispose, so any cleanup added here would not run there.
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15CosterPriceByServiceArea, with no columns added.
    ''' </summary>
    Public Class clsv155CosterPriceByServiceArea
        Inherits nsKitMan_v15_Data.clsv15CosterPriceByServiceArea

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15CosterServiceAreaDefns, with no columns added.
    ''' </summary>
    Public Class clsv155CosterServiceAreaDefns
        Inherits nsKitMan_v15_Data.clsv15CosterServiceAreaDefns

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15Country, with no columns added.
    ''' </summary>
    Public Class clsv155Country
        Inherits nsKitMan_v15_Data.clsv15Country

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15CutDownForecaster, with no columns added.
    ''' </summary>
    Public Class clsv155CutDownForecaster
        Inherits nsKitMan_v15_Data.clsv15CutDownForecaster

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15DishDetails, with no columns added.
    ''' </summary>
    Public Class clsv155DishDetails
        Inherits nsKitMan_v15_Data.clsv15DishDetails

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15DishTypeDefns, with no columns added.
    ''' </summary>
    Public Class clsv155DishTypeDefns
        Inherits nsKitMan_v15_Data.clsv15DishTypeDefns

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15ForecasterCoversRow, with no columns added.
    ''' </summary>
    Public Class clsv155ForecasterCoversRow
        Inherits nsKitMan_v15_Data.clsv15ForecasterCoversRow

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15ForecasterPeriodDetails, with no columns added.
    ''' </summary>
    Public Class clsv155ForecasterPeriodDetails
        Inherits nsKitMan_v15_Data.clsv15ForecasterPeriodDetails

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15ForecasterServiceAreas, with no columns added.
    ''' </summary>
    Public Class clsv155ForecasterServiceAreas
        Inherits nsKitMan_v15_Data.clsv15ForecasterServiceAreas

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15ForecasterWeek, with no columns added.
    ''' </summary>
    Public Class clsv155ForecasterWeek
        Inherits nsKitMan_v15_Data.clsv15ForecasterWeek

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15HealthandSafetyData, with no columns added.
    ''' </summary>
    Public Class clsv155HealthandSafetyData
        Inherits nsKitMan_v15_Data.clsv15HealthandSafetyData

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15HealthandSafetyDefns, with no columns added.
    ''' </summary>
    Public Class clsv155HealthandSafetyDefns
        Inherits nsKitMan_v15_Data.clsv15HealthandSafetyDefns

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

    ''' <summary>
    ''' Same table as clsv15IngredientDetailsRow, with no columns added.
    ''' </summary>
    Public Class clsv155IngredientDetailsRow
        Inherits nsKitMan_v15_Data.clsv15IngredientDetailsRow

        Private Const NEW_FIELDS_COUNT = 0

        ''' <summary>
        ''' Object creation (extends the parent's field list by the new fields)
        ''' </summary>

        Public Sub New()
            With Me
                .iFieldsCount += NEW_FIELDS_COUNT
                ReDim Preserve .arrayFields(0 To .iFieldsCount - 1)
            End With
        End Sub

        ''' <summary>
        ''' Object destruction.
        ''' </summary>

        Public Overloads Sub Dispose()
            MyBase.Dispose()
        End Sub

    End Class

End Namespace
