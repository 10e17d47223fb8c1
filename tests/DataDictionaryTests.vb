Imports System.Reflection

Public Class DataDictionaryTests

    ''' <summary>
    ''' Every table class, created, names its table and lists each of its columns once, none left
    ''' Nothing.
    ''' </summary>
    <Fact>
    Public Sub EveryTableClassListsItsColumnsOnce()
        Dim oAssembly As Assembly = GetType(DataDictionary.clsData).Assembly
        Dim iTables As Integer = 0

        For Each oType As Type In oAssembly.GetTypes()
            Dim oFieldsProperty As PropertyInfo = oType.GetProperty("Fields")
            If oFieldsProperty Is Nothing OrElse oType.IsAbstract Then Continue For

            Dim oTable As Object = Activator.CreateInstance(oType)
            Dim saNames As New List(Of String)
            Assert.False(String.IsNullOrEmpty(oType.GetProperty("Name").GetValue(oTable)), oType.Name)
            For Each oField As DataDictionary.clsData.tableFields In oFieldsProperty.GetValue(oTable)
                Assert.True(oField IsNot Nothing, oType.Name & " has a Nothing entry in Fields")
                Assert.DoesNotContain(oField.FieldName, saNames)
                saNames.Add(oField.FieldName)
            Next
            iTables += 1
        Next
        Assert.True(iTables > 80, "found " & iTables & " table classes")
    End Sub

    ''' <summary>
    ''' A later version of a table, such as clsv155SalesTrackerPeriodDetails, names the same table
    ''' as every other version of it.
    ''' </summary>
    <Fact>
    Public Sub EveryVersionOfATableNamesTheSameTable()
        Dim oNames As New Dictionary(Of String, String)

        For Each oType As Type In GetType(DataDictionary.clsData).Assembly.GetTypes()
            If oType.GetProperty("Fields") Is Nothing OrElse oType.IsAbstract Then Continue For
            Dim sTable As String = Text.RegularExpressions.Regex.Replace(oType.Name, "^clsv\d+", "")
            Dim sName As String = oType.GetProperty("Name").GetValue(Activator.CreateInstance(oType))
            If oNames.ContainsKey(sTable) Then
                Assert.True(oNames(sTable) = sName, oType.Name & " names " & sName & ", not " & oNames(sTable))
            Else
                oNames.Add(sTable, sName)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each column of the nutrition layout is the one its property names: GlutenFree reads the
    ''' GlutenFree column, Nutrition100gFibre reads "Nutrition/100g - Fibre".
    ''' </summary>
    <Fact>
    Public Sub NutritionColumnsAreTheOnesTheirPropertiesName()
        Dim oTable As New DataDictionary.nsKitMan_v155_Data.clsv155NutritionalInformation

        For Each oProperty As PropertyInfo In oTable.GetType().GetProperties()
            If oProperty.PropertyType IsNot GetType(DataDictionary.clsData.tableFields) Then Continue For
            Dim sColumn As String = CType(oProperty.GetValue(oTable), DataDictionary.clsData.tableFields).FieldName
            Assert.Equal(oProperty.Name, Text.RegularExpressions.Regex.Replace(sColumn, "[^A-Za-z0-9]", ""), ignoreCase:=True)
        Next
    End Sub

End Class
