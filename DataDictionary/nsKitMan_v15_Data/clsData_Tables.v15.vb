' Carries five v14 table descriptions into the nsKitMan_v15_Data namespace without adding columns.
' Each constructor adds a NEW_FIELDS_COUNT of 0 to the inherited iFieldsCount and re-dimensions
' arrayFields to the same length, and each Dispose only calls the base Dispose.
Namespace nsKitMan_v15_Data

Public Class clsv15AccountingPeriods
    Inherits nsKitMan_v14_Data.clsv14AccountingPeriods

    ''' <summary>
    ''' Raising this also requires writing the new descriptors into arrayFields after the ReDim, at
    ''' indices starting from the inherited count.
    ''' </summary>
    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)
    End Sub

    ''' <summary>
    ''' Shadows rather than overrides, so only calls made through a variable of this class's type
    ''' reach this method.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv15CosterPriceByServiceArea
    Inherits nsKitMan_v14_Data.clsv14CosterPriceByServiceArea

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class


Public Class clsv15CosterServiceAreaDefns
    Inherits nsKitMan_v14_Data.clsv14CosterServiceAreaDefns

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv15Country
    Inherits nsKitMan_v14_Data.clsv14Country

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class

Public Class clsv15CutDownForecaster
    Inherits nsKitMan_v14_Data.clsv14CutDownForecaster

    Private Const NEW_FIELDS_COUNT As Integer = 0

    Public Sub New()
        iFieldsCount += NEW_FIELDS_COUNT

        ReDim Preserve arrayFields(iFieldsCount - 1)

    End Sub

    Public Shadows Sub Dispose()
        MyBase.Dispose()

    End Sub
End Class


End Namespace
