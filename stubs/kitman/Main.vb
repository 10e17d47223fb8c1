Imports System.IO
Imports System.Reflection

' Stands in for kitman.exe, the application that KitManSelect starts, which is not part of this
' repository. Started, it reads kitman.ini in the folder it was started in and prints the
' database folder that the application would open.
Module Main

    Sub Main()
        ' KitManSelect starts this program by a path joined with "\", from which Mono takes the
        ' folder above this one as the base for loading assemblies: DevTools is looked up here.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf pResolve_Beside_Program
        mPrint_Database_Directory()
    End Sub

    Private Sub mPrint_Database_Directory()
        Dim oConfig As New DevTools.nsConfig.clsKitManConfig(Environment.CurrentDirectory)
        Console.WriteLine(oConfig.pGet_Value(DevTools.nsConfig.clsKitManConfig.VALUE_DB_DIR))
        oConfig.Dispose()
    End Sub

    Private Function pResolve_Beside_Program(ByVal sender As Object, ByVal e As ResolveEventArgs) As Assembly
        Dim sFolder As String = Path.GetDirectoryName(GetType(Main).Assembly.Location.Replace("\", "/"))
        Return Assembly.LoadFrom(Path.Combine(sFolder, New AssemblyName(e.Name).Name & ".dll"))
    End Function

End Module
