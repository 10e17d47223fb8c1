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

End Class
