Imports System.IO
Imports Microsoft.Win32
Imports DevTools

''' <summary>
''' KitManSelect's forms as its Sub Main and frmMain open them. The program finds kitmanselect.ini
''' and the database list by bare name in the folder it starts in, and kitman.ini beside itself:
''' here both are Application.StartupPath, and the files made there are removed afterwards.
''' </summary>
Public Class KitManSelectTests
    Implements IDisposable

    ''' <summary>
    ''' KitManSelect looks for kitmanselect.ini and the list by bare name in the current folder and
    ''' for kitman.ini beside itself, so both point here.
    ''' </summary>
    Private ReadOnly sStart As String = Application.StartupPath
    ''' <summary>
    ''' The current directory belongs to the whole process, so it is saved here and put back in
    ''' Dispose.
    ''' </summary>
    Private ReadOnly sOldDirectory As String = Environment.CurrentDirectory
    ''' <summary>
    ''' A separate folder lets a test move the database list elsewhere through the DBListFileDir
    ''' flag.
    ''' </summary>
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly oTools As New clsDevTools
    ''' <summary>
    ''' pCloseMessage adds each message box's text here in the order the boxes appear.
    ''' </summary>
    Private ReadOnly saMessages As New List(Of String)

    Public Sub New()
        Environment.CurrentDirectory = sStart
        Directory.CreateDirectory(sFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = sOldDirectory
        Directory.Delete(sFolder, True)
        ' File.Delete does not fail on a missing file, so all three names are cleared whichever
        ' ones a test wrote.
        For Each sName As String In {"kitmanselect.ini", "kitmanselectdbs.ini", "kitman.ini"}
            File.Delete(Path.Combine(sStart, sName))
        Next
    End Sub

    Private Sub mWrite(ByVal sName As String, ByVal ParamArray saLines() As String)
        File.WriteAllLines(Path.Combine(sStart, sName), saLines)
    End Sub

    Private Function pShowMain() As Form
        ' Showing the form modelessly loads its lists, so the assertions that follow can read its
        ' controls right away.
        Dim oForm As New KitManSelect.frmMain
        oForm.Show()
        Return oForm
    End Function

    <Fact>
    Public Sub MainWindowListsTheDatabasesSortedAndIsDisabledWithoutAList()
        ' DBListFileDir sends the list lookup to sFolder, and the list there is written out of
        ' order on purpose.
        mWrite("kitmanselect.ini", "[DBListFileDir]", sFolder)
        File.WriteAllLines(Path.Combine(sFolder, "kitmanselectdbs.ini"), {"Zeta|/data/z", "Alpha|/data/a"})
        Dim oForm As Form = pShowMain()
        ' The combo box shows only the part before "|" and sorts it, so "Zeta|..." and "Alpha|..."
        ' appear as Alpha, Zeta.
        Assert.Equal({"Alpha", "Zeta"}, pFind(Of ComboBox)(oForm, "cboDatabase").Items.Cast(Of String)())
        Assert.True(pFind(Of Button)(oForm, "butOkay").Enabled)
        oForm.Close()

        ' With the list gone, a freshly shown form disables both the combo box and Okay.
        File.Delete(Path.Combine(sFolder, "kitmanselectdbs.ini"))
        oForm = pShowMain()
        Assert.False(pFind(Of ComboBox)(oForm, "cboDatabase").Enabled)
        Assert.False(pFind(Of Button)(oForm, "butOkay").Enabled)
        oForm.Close()
    End Sub

    ''' <summary>
    ''' The launch itself ends the process with End, so the application folder here holds no
    ''' kitman.exe.
    ''' </summary>
    <Fact>
    Public Sub OkayWritesTheChosenFolderIntoKitManIniThenLooksForTheApplication()
        ' kitman.ini starts with an empty value, so the line seen afterwards can only have come
        ' from butOkay.
        mWrite("kitman.ini", "KitMan Database Directory=")
        mWrite("kitmanselectdbs.ini", "Live|/data/live", "Test|/data/test")
        mWrite("kitmanselect.ini", "[KitManAppDir]", sFolder)
        Dim oForm As Form = pShowMain()
        ' The entry is chosen by its shown name, and its path part "/data/test" is what must reach
        ' kitman.ini.
        pFind(Of ComboBox)(oForm, "cboDatabase").SelectedItem = "Test"

        ' The message timer starts before the click, because the box is modal and would block the
        ' click until it closes.
        pCloseMessage("KitMan Select", saMessages)
        mClick(oForm, "butOkay")
        ' kitman.ini is written before the application is looked for, so the file changes even
        ' though the launch then fails.
        Assert.Equal({"KitMan Database Directory=/data/test"}, File.ReadAllLines(Path.Combine(sStart, "kitman.ini")))
        Assert.StartsWith("Unable to find KitMan Application", Assert.Single(saMessages))

        ' The same open form picks up the rewritten file on the next click, so kitmanselect.ini is
        ' read again at click time.
        mWrite("kitmanselect.ini", "[KitManAppDir]")
        pCloseMessage("KitMan Select", saMessages)
        mClick(oForm, "butOkay")
        ' A flag with no value line gives this different message, second in the list after the
        ' first click's.
        Assert.Equal("No KitMan application directory has been set", saMessages(1))
        oForm.Close()
    End Sub

    <Fact>
    Public Sub SettingsAreWrittenWithHiddenPasswordsAndShownAgain()
        ' The list sits in sFolder, but kitmanselect.ini does not point there until the settings
        ' dialog saves it.
        File.WriteAllLines(Path.Combine(sFolder, "kitmanselectdbs.ini"), {"Moved|/data/moved"})
        Dim oForm As Form = pShowMain()
        ' This callback fills every field and saves, so the written file below covers every flag.
        pAnswerDialog("Configuration Settings",
            Sub(oConfig)
                pFind(Of TextBox)(oConfig, "txtKitManAppDir").Text = "/opt/kitman"
                pFind(Of TextBox)(oConfig, "txtKitManSelectDBListDir").Text = sFolder
                pFind(Of CheckBox)(oConfig, "checkAutoLogon").Checked = True
                pFind(Of TextBox)(oConfig, "txtAutoLogonUser").Text = "chef"
                pFind(Of TextBox)(oConfig, "txtAutoLogonPassword").Text = "pw1"
                pFind(Of CheckBox)(oConfig, "checkProtectDBList").Checked = True
                pFind(Of TextBox)(oConfig, "txtProtectDBListPassword").Text = "pw2"
                pFind(Of CheckBox)(oConfig, "checkProtectConfig").Checked = True
                pFind(Of TextBox)(oConfig, "txtProtectConfigPassword").Text = "pw3"
                pFind(Of CheckBox)(oConfig, "checkShowAdminLogon").Checked = True
                mClick(oConfig, "butOkay")
            End Sub)
        ' The settings dialog is reached by double-clicking picClientLogo and then picConfig.
        mDoubleClick(oForm, "picClientLogo")
        mDoubleClick(oForm, "picConfig")
        ' The list is read again from the folder just chosen.
        Assert.Equal({"Moved"}, pFind(Of ComboBox)(oForm, "cboDatabase").Items.Cast(Of String)())
        ' The main form must be enabled again after the modal settings dialog closes.
        Assert.True(oForm.Enabled, "the main window is usable again once the settings are closed")

        Dim saWritten() As String = File.ReadAllLines(Path.Combine(sStart, "kitmanselect.ini"))
        ' Each flag is followed by one value line, check boxes are written as True, and passwords
        ' are written as pEncrypt_String output.
        Assert.Equal({"[KitManAppDir]", "/opt/kitman", "[DBListFileDir]", sFolder, "[AutoLogon]", "True",
                      "[AutoLogonUser]", "chef", "[AutoLogonPassword]", oTools.pEncrypt_String("pw1"),
                      "[ProtectDBList]", "True", "[ProtectDBListPassword]", oTools.pEncrypt_String("pw2"),
                      "[ProtectConfig]", "True", "[ProtectConfigPassword]", oTools.pEncrypt_String("pw3"),
                      "[ShowAdminLogon]", "True"}, saWritten)
        Assert.DoesNotContain("pw1", saWritten)

        ' Protected now: the password comes first. Then an emptied password fails validation.
        Dim saShown As New List(Of String)
        ' ProtectConfig is True now, so the password dialog opens before the settings, and each
        ' timer waits for its own title.
        pAnswerDialog("Password Required",
            Sub(oPassword)
                pFind(Of TextBox)(oPassword, "txtPassword").Text = "pw3"
                mClick(oPassword, "btnOkay")
            End Sub)
        ' On reopening, the fields show the saved values with the passwords decrypted, and the
        ' flag's Boolean turns into "True" when it is added to the string list.
        pAnswerDialog("Configuration Settings",
            Sub(oConfig)
                For Each sName As String In {"txtKitManAppDir", "txtKitManSelectDBListDir", "txtAutoLogonUser", "txtAutoLogonPassword", "txtProtectDBListPassword", "txtProtectConfigPassword"}
                    saShown.Add(pFind(Of TextBox)(oConfig, sName).Text)
                Next
                saShown.Add(pFind(Of CheckBox)(oConfig, "checkShowAdminLogon").Checked)
                ' Emptying a password whose protect box is still checked makes butOkay fail
                ' validation, and butCancel then closes without writing.
                pFind(Of TextBox)(oConfig, "txtProtectDBListPassword").Text = ""
                pCloseMessage("Validation Error", saMessages)
                mClick(oConfig, "butOkay")
                mClick(oConfig, "butCancel")
            End Sub)
        mDoubleClick(oForm, "picClientLogo")
        mDoubleClick(oForm, "picConfig")
        oForm.Close()

        Assert.Equal({"/opt/kitman", sFolder, "chef", "pw1", "pw2", "pw3", "True"}, saShown)
        Assert.Equal({"Unable to complete validation - please ensure all required fields are complete"}, saMessages)
        ' After the failed validation and Cancel, the file is exactly as the first save wrote it.
        Assert.Equal(saWritten, File.ReadAllLines(Path.Combine(sStart, "kitmanselect.ini")))
    End Sub

    <Fact>
    Public Sub ListEditorRemovesEntriesAndDeletesAnEmptyList()
        ' No kitmanselect.ini is written here, so the list is found by bare name in StartupPath.
        Dim sList As String = Path.Combine(sStart, "kitmanselectdbs.ini")
        mWrite("kitmanselectdbs.ini", "Live|/data/live", "Test|/data/test")
        Dim oForm As Form = pShowMain()

        ' Double-clicking Label1 opens the list editor, which this callback answers by removing
        ' the first entry and saving.
        pAnswerDialog("Database List",
            Sub(oEditor)
                pFind(Of ListBox)(oEditor, "lstDatabase").SetSelected(0, True)
                mClick(oEditor, "butRemove")
                mClick(oEditor, "butOkay")
            End Sub)
        mDoubleClick(oForm, "Label1")
        ' Only the remaining entry is written back.
        Assert.Equal({"Test|/data/test"}, File.ReadAllLines(sList))
        Assert.True(oForm.Enabled, "the main window is usable again once the editor is closed")
        ' The main combo box is refilled from the saved list.
        Assert.Equal({"Test"}, pFind(Of ComboBox)(oForm, "cboDatabase").Items.Cast(Of String)())

        pAnswerDialog("Database List",
            Sub(oEditor)
                pFind(Of ListBox)(oEditor, "lstDatabase").SetSelected(0, True)
                mClick(oEditor, "butRemove")
                mClick(oEditor, "butOkay")
            End Sub)
        mDoubleClick(oForm, "Label1")
        ' Removing the last entry deletes the list file rather than leaving it empty.
        Assert.False(File.Exists(sList))
        oForm.Close()
    End Sub

    <Fact>
    Public Sub ProtectedListEditorRefusesAWrongPassword()
        Dim bOpened As Boolean = False
        ' The stored password is the pEncrypt_String form of "right", as the settings dialog would
        ' write it.
        mWrite("kitmanselect.ini", "[ProtectDBList]", "True", "[ProtectDBListPassword]", oTools.pEncrypt_String("right"))
        Dim oForm As Form = pShowMain()

        pAnswerDialog("Password Required",
            Sub(oPassword)
                pFind(Of TextBox)(oPassword, "txtPassword").Text = "wrong"
                mClick(oPassword, "btnOkay")
            End Sub)
        ' A wrong password is expected to bring up the Incorrect Password box, which is captured
        ' and closed here.
        pCloseMessage("Incorrect Password", saMessages)
        ' This watch records whether the editor opens anyway.
        Dim oEditorWatch As Timer = pAnswerDialog("Database List",
            Sub(oEditor)
                bOpened = True
                oEditor.Close()
            End Sub)
        mDoubleClick(oForm, "Label1")
        ' The watch never fires here, so it is stopped; otherwise its five-second fallback would
        ' close whatever modal dialog a later test has open.
        oEditorWatch.Stop()
        oForm.Close()

        Assert.Equal({"Incorrect password - access denied"}, saMessages)
        Assert.False(bOpened)
    End Sub

    ''' <summary>
    ''' With the protect flag False, a stored password asks for nothing: both dialogs open.
    ''' </summary>
    <Fact>
    Public Sub UnprotectedEditorsOpenThoughAPasswordIsStored()
        Dim saOpened As New List(Of String)
        ' Both protect flags are False while passwords are stored, so only the flags decide
        ' whether a password is asked for.
        mWrite("kitmanselect.ini", "[ProtectDBList]", "False", "[ProtectDBListPassword]", oTools.pEncrypt_String("pw"),
               "[ProtectConfig]", "False", "[ProtectConfigPassword]", oTools.pEncrypt_String("pw"))
        Dim oForm As Form = pShowMain()

        Dim oWatch As Timer = pAnswerDialog("Database List",
            Sub(oEditor)
                saOpened.Add(oEditor.Text)
                mClick(oEditor, "butCancel")
            End Sub)
        mDoubleClick(oForm, "Label1")
        ' Stopping a watch that has already fired does nothing, and it keeps the fallback out of
        ' the next step if the editor did not open.
        oWatch.Stop()
        oWatch = pAnswerDialog("Configuration Settings",
            Sub(oConfig)
                saOpened.Add(oConfig.Text)
                mClick(oConfig, "butCancel")
            End Sub)
        mDoubleClick(oForm, "picClientLogo")
        mDoubleClick(oForm, "picConfig")
        oWatch.Stop()
        oForm.Close()

        Assert.Equal({"Database List", "Configuration Settings"}, saOpened)
    End Sub

    ''' <summary>
    ''' The registry settings keep the passwords encrypted, as kitmanselect.ini does, and give
    ''' them back as they were set.
    ''' </summary>
    <Fact>
    Public Sub RegistrySettingsKeepThePasswordsEncrypted()
        ' Passwords are given as plain text, and UpdateRegistryValues writes them under
        ' LocalMachine.
        Using oSettings As New KitManSelect.nsMinoza_Reg.clsRegKitManSelect
            oSettings.ValueAutoLogonPassword = "pw1"
            oSettings.ValueProtectIniPassword = "pw2"
            oSettings.ValueProtectConfigPassword = "pw3"
            oSettings.UpdateRegistryValues()
        End Using
        Try
            Using oKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\MinozaAssociatesLimited\KitManSelect")
                ' The raw registry values must equal pEncrypt_String of each password.
                Assert.Equal({oTools.pEncrypt_String("pw1"), oTools.pEncrypt_String("pw2"), oTools.pEncrypt_String("pw3")},
                             {oKey.GetValue("AutoLogonPassword"), oKey.GetValue("ProtectIniPassword"), oKey.GetValue("ProtectConfigPassword")})
            End Using
            ' A new instance reads the key afresh and must decrypt the passwords back to the text
            ' that was set.
            Using oSettings As New KitManSelect.nsMinoza_Reg.clsRegKitManSelect
                Assert.Equal({"pw1", "pw2", "pw3"}, {oSettings.ValueAutoLogonPassword, oSettings.ValueProtectIniPassword, oSettings.ValueProtectConfigPassword})
            End Using
        Finally
            ' The key tree is removed even when an assertion fails, so later runs start with no
            ' settings.
            Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\MinozaAssociatesLimited\KitManSelect")
        End Try
    End Sub

End Class
