Imports System.IO
Imports DevTools

Public Class IniWriterTests

    <Fact>
    Public Sub IniWriterEditsSavesAndDeletesTheFile()
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim sFile As String = Path.Combine(sFolder, "test.ini")
        Dim oTools As New clsDevTools

        Directory.CreateDirectory(sFolder)
        File.WriteAllLines(sFile, {"alpha=1", "beta=2"})
        Try
            ' The form is shown modelessly, so the test drives its controls directly and needs no
            ' dialog timer.
            Dim oForm As New frmIniWriter With {.IniFilePath = sFolder, .IniFileName = "test.ini"}
            oForm.Show()
            Dim lstContents As ListBox = pFind(Of ListBox)(oForm, "lstContents")
            Dim txtContent As TextBox = pFind(Of TextBox)(oForm, "txtContent")
            ' The list box holds the file's lines in order, and has no trailing empty item.
            Assert.Equal({"alpha=1", "beta=2"}, lstContents.Items.Cast(Of String)())

            txtContent.Text = "secret"
            mClick(oForm, "btnEncrypt")
            ' btnEncrypt replaces the text box contents with their pEncrypt_String form.
            Assert.Equal(oTools.pEncrypt_String("secret"), txtContent.Text)
            mClick(oForm, "btnAdd")
            ' btnAdd appends the text box contents as a new item after the two lines already
            ' loaded.
            Assert.Equal(oTools.pEncrypt_String("secret"), lstContents.Items(2))
            txtContent.Text = ""
            ' The text box is cleared first, so btnDecrypt can only have taken its input from the
            ' selected list item.
            lstContents.SetSelected(2, True)
            mClick(oForm, "btnDecrypt")
            Assert.Equal("secret", txtContent.Text)

            mClick(oForm, "btnOkay")
            ' btnOkay writes the list items back as the file's lines, in list order.
            Assert.Equal({"alpha=1", "beta=2", oTools.pEncrypt_String("secret")}, File.ReadAllLines(sFile))

            oForm = New frmIniWriter With {.IniFilePath = sFolder, .IniFileName = "test.ini"}
            oForm.Show()
            ' btnDelete removes the file from disk and also empties the list.
            mClick(oForm, "btnDelete")
            Assert.False(File.Exists(sFile))
            Assert.Equal(0, pFind(Of ListBox)(oForm, "lstContents").Items.Count)
            oForm.Close()
        Finally
            ' The folder is removed even when an assertion fails part-way through.
            Directory.Delete(sFolder, True)
        End Try
    End Sub

End Class
