Imports System.IO
Imports HardwareProcessorId.nsProcessorID

Public Class LicenceManagerTests

    ''' <summary>
    ''' The form as its start creates it, with Local Licence chosen.
    ''' </summary>
    <Fact>
    Public Sub LocalLicenceSaveWritesTheProcessorIdAndTheKey()
        ' The licence file is written beside the program, so it is removed in Finally.
        Dim sLicence As String = Path.Combine(Application.StartupPath, "kitman.licence")
        Dim oForm As New KitManLicenceManager.frmMain
        Dim saMessages As New List(Of String)

        Try
            oForm.Show()
            ' Showing the form fills txtValue with this machine's processor id.
            Assert.Equal(CPUId.GetProcessorId(), pFind(Of TextBox)(oForm, "txtValue").Text)

            pFind(Of TextBox)(oForm, "txtLicenceKey").Text = "KEY-1234"
            ' The timer starts before the click, because the success box is modal.
            pCloseMessage("Licence File Complete", saMessages)
            mClick(oForm, "butSave")
            Assert.Equal({"The Licence file has been successfully created."}, saMessages)
            ' The licence file holds the processor id on the first line and the key on the second.
            Assert.Equal({CPUId.GetProcessorId(), "KEY-1234"}, File.ReadAllLines(sLicence))

            pFind(Of TextBox)(oForm, "txtLicenceKey").Text = ""
            ' Clearing the key disables Save at once, without any other action.
            Assert.False(pFind(Of Button)(oForm, "butSave").Enabled)
        Finally
            oForm.Close()
            File.Delete(sLicence)
        End Try
    End Sub

End Class
