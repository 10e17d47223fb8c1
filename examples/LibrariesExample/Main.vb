Imports DataDictionary.nsKitMan_v160_Data
Imports HardwareProcessorId.nsProcessorID

''' <summary>
''' One short use of each library: the processor id, one table layout, and the ini writer dialog.
''' </summary>
Module Main

    ''' <summary>
    ''' saArgs(0) is the folder and saArgs(1) the name of the ini file that the dialog opens.
    ''' </summary>
    <STAThread()> Sub Main(ByVal saArgs() As String)
        Dim oTable As New clsv160ProductDetails
        Dim oIniWriter As New DevTools.frmIniWriter

        Console.WriteLine("Processor id: " & CPUId.GetProcessorId())

        Console.WriteLine("Table: " & oTable.Name)
        For Each oField As DataDictionary.clsData.tableFields In oTable.Fields
            Console.WriteLine("  " & oField.FieldName)
        Next

        oIniWriter.IniFilePath = saArgs(0)
        oIniWriter.IniFileName = saArgs(1)
        System.Windows.Forms.Application.Run(oIniWriter)
    End Sub

End Module
