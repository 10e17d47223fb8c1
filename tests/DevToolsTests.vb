Imports System.IO
Imports DevTools

''' <summary>
''' xUnit makes a new instance of this class for each test, so every test gets its own folder from
''' the constructor and loses it in Dispose.
''' </summary>
Public Class DevToolsTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh Guid names the folder, so tests never read files that another test or an earlier run
    ''' left behind.
    ''' </summary>
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly oTools As New clsDevTools

    Public Sub New()
        Directory.CreateDirectory(sFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete removes every file a test wrote into the folder along with the
        ' folder itself.
        Directory.Delete(sFolder, True)
    End Sub

    ''' <summary>
    ''' A file laid out as frmConfig writes kitmanselect.ini: flag lines, each followed by its
    ''' value lines, if any.
    ''' </summary>
    <Fact>
    Public Sub IniValuesAreTheLinesUnderTheirFlag()
        Dim sFile As String = Path.Combine(sFolder, "kitmanselect.ini")
        ' The blank line after "/opt/kitman" and the flag with no value line under it test where
        ' one flag's values end.
        oTools.mWrite_File(sFile, {"[KitManAppDir]", "/opt/kitman", "", "[DBListFileDir]", "[AutoLogon]", "False"})

        ' Only the non-empty line before the next flag comes back, so the blank line is not
        ' counted as a value.
        Assert.Equal({"/opt/kitman"}, oTools.pGet_Ini_Values(sFile, "KitManAppDir"))
        Assert.Equal({"False"}, oTools.pGet_Ini_Values(sFile, "AutoLogon"))
        ' A flag followed at once by another flag gives Nothing rather than an empty array, the
        ' same as an absent flag or a missing file.
        Assert.Null(oTools.pGet_Ini_Values(sFile, "DBListFileDir"))
        Assert.Null(oTools.pGet_Ini_Values(sFile, "ProtectConfig"))
        Assert.Null(oTools.pGet_Ini_Values(Path.Combine(sFolder, "missing.ini"), "KitManAppDir"))
    End Sub

    <Fact>
    Public Sub ReadGivesTheLinesAndOneEmptyElementAndWriteKeepsThem()
        Dim sFile As String = Path.Combine(sFolder, "list.ini")

        ' Unlike pGet_Ini_Values, pRead_File gives an empty array, not Nothing, for a file that is
        ' not there.
        Assert.Empty(oTools.pRead_File(Path.Combine(sFolder, "missing.ini")))
        oTools.mWrite_File(sFile, {"Live|/data/live", "Test|/data/test"})
        Dim saRead() As String = oTools.pRead_File(sFile)
        ' Two lines written come back as three, the last one "", which is the element after the
        ' final line break.
        Assert.Equal({"Live|/data/live", "Test|/data/test", ""}, saRead)
        ' Writing the three elements back must not add another empty line, or each read and write
        ' cycle would grow the file.
        oTools.mWrite_File(sFile, saRead)
        Assert.Equal(saRead, oTools.pRead_File(sFile))
    End Sub

    <Fact>
    Public Sub DecryptGivesBackWhatEncryptHid()
        ' Other tests compare stored passwords with a fresh pEncrypt_String of the same text, so
        ' they rely on the same input always giving the same output.
        Dim sStored As String = oTools.pEncrypt_String("s3cret pass")

        Assert.NotEqual("s3cret pass", sStored)
        Assert.Equal("s3cret pass", oTools.pDecrypt_String(sStored))
    End Sub

    <Fact>
    Public Sub KitManConfigSetsTheDatabaseDirectory()
        ' The section header, the line holding one space and the other key must all survive the
        ' rewrite unchanged.
        oTools.mWrite_File(Path.Combine(sFolder, "kitman.ini"), {"[Paths]", " ", "KitMan Database Directory=/old", "Logon Status=1"})
        Dim oConfig As New nsConfig.clsKitManConfig(sFolder)

        Assert.Equal("/old", oConfig.pGet_Value(nsConfig.clsKitManConfig.VALUE_DB_DIR))
        ' mSet_Value only changes the copy in memory, and nothing reaches the disk until
        ' mWrite_File.
        oConfig.mSet_Value(nsConfig.clsKitManConfig.VALUE_DB_DIR, "/data/live")
        oConfig.mWrite_File()

        ' Only the value after "=" on the matching line changes, and the trailing "" is
        ' pRead_File's usual last element.
        Assert.Equal({"[Paths]", " ", "KitMan Database Directory=/data/live", "Logon Status=1", ""}, oTools.pRead_File(Path.Combine(sFolder, "kitman.ini")))

        ' A file that is not there yet is made with the value.
        Dim sNewFolder As String = Path.Combine(sFolder, "new")
        Directory.CreateDirectory(sNewFolder)
        oConfig = New nsConfig.clsKitManConfig(sNewFolder)
        ' A folder with no kitman.ini gives Nothing for the value instead of failing.
        Assert.Null(oConfig.pGet_Value(nsConfig.clsKitManConfig.VALUE_DB_DIR))
        oConfig.mSet_Value(nsConfig.clsKitManConfig.VALUE_DB_DIR, "/data/live")
        oConfig.mWrite_File()

        Assert.Equal({"KitMan Database Directory=/data/live", ""}, oTools.pRead_File(Path.Combine(sNewFolder, "kitman.ini")))
    End Sub

    <Fact>
    Public Sub PasswordDialogReturnsTheTypedTextAfterOkayAndNothingAfterCancel()
        Dim sMessage As String = Nothing
        ' The timer has to be running before pGet_Password, because the modal dialog blocks this
        ' thread and only its message loop fires the timer's Tick.
        pAnswerDialog("Password Required",
            Sub(oForm)
                ' The label is read inside the callback, because the form is closed once
                ' pGet_Password returns.
                sMessage = pFind(Of Label)(oForm, "labelMessage").Text
                pFind(Of TextBox)(oForm, "txtPassword").Text = "typed"
                mClick(oForm, "btnOkay")
            End Sub)
        Assert.Equal("typed", oTools.pGet_Password("Password Required", "Enter it:", "*"))
        Assert.Equal("Enter it:", sMessage)

        pAnswerDialog("Password Required",
            Sub(oForm)
                pFind(Of TextBox)(oForm, "txtPassword").Text = "typed"
                mClick(oForm, "btnCancel")
            End Sub)
        ' After Cancel the typed text is dropped and an empty string comes back.
        Assert.Equal("", oTools.pGet_Password("Password Required", "Enter it:", "*"))
    End Sub

End Class
