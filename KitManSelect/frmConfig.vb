''' <summary>
''' Edits the settings kept in kitmanselect.ini beside the executable. On load it reads each key
''' into the matching text box or check box, decrypting the three passwords, and then sets which
''' fields are enabled. Unticking an option disables its fields and clears their text, so the file
''' only keeps values for enabled options. OK checks that every ticked option has its required text,
''' then rebuilds the whole file from the controls with pCreateIni and writes it. Every close,
''' whether through OK, Cancel or the title bar, refreshes sDBListFullFileName from
''' pKitManSelectDBListFullFileName.
''' </summary>
Public Class frmConfig

    ''' <summary>
    ''' Created in the Load handler and used by every later handler, so no button or check box code
    ''' can run before Load has run.
    ''' </summary>
    Dim oTools As DevTools.clsDevTools
    ''' <summary>
    ''' Set by mRead_KitManSelect_Ini and reused by butOkay_Click, so the file that was read is the
    ''' one rewritten.
    ''' </summary>
    Dim sIniFileName As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    '============================================================================================================================
    ' Form Load Sub
    '    Creates the tools object
    '    Reads kitmanselect.ini file
    '    Sets the ini file name
    '============================================================================================================================
    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must exist before mRead_KitManSelect_Ini, which builds the ini path and reads every key
        ' through it.
        oTools = New DevTools.clsDevTools

        'Populate fields with current settings
        mRead_KitManSelect_Ini()

        'Mkae sure correct elements are enabled
        mCheck_checkAutoLogon()
        ' Setting Checked while reading raises CheckedChanged only when the value differs from the
        ' designer default, so these explicit calls make sure the enabled state also matches
        ' options whose stored value equals that default.
        mCheck_checkProtectDBList()
        mCheck_checkProtectConfig()

    End Sub 'frmConfig_Load

    '============================================================================================================================
    ' Read the KitManSelect Ini file
    '    - If nothing is picked up from the ini file or if the ini file doesn't exist, the text fields are left empty
    '    - Sets the required fields from whatever is read from the ini file
    '============================================================================================================================
    Private Sub mRead_KitManSelect_Ini()
        Dim sKitManAppDir As String()
        Dim sProtectConfigPassword As String()
        Dim sProtectConfig As String()
        Dim sAutoLogon As String()
        Dim sAutoLogonUser As String()
        Dim sAutoLogonPassword As String()
        Dim sDBListFileDir As String()
        Dim sProtectDBList As String()
        Dim sProtectDBListPassword As String()
        Dim sShowAdminLogon As String()

        ' The ini path is the startup folder with a separator added when needed, followed by the
        ' fixed file name.
        sIniFileName = oTools.pMaybe_Add_Slash(Application.StartupPath) & "kitmanselect.ini"

        ' Each result is tested for Nothing below, and only its first element is used.
        sKitManAppDir = oTools.pGet_Ini_Values(sIniFileName, "KitManAppDir")
        sDBListFileDir = oTools.pGet_Ini_Values(sIniFileName, "DBListFileDir")

        sAutoLogon = oTools.pGet_Ini_Values(sIniFileName, "AutoLogon")
        sAutoLogonUser = oTools.pGet_Ini_Values(sIniFileName, "AutoLogonUser")
        sAutoLogonPassword = oTools.pGet_Ini_Values(sIniFileName, "AutoLogonPassword")

        sProtectDBList = oTools.pGet_Ini_Values(sIniFileName, "ProtectDBList")
        sProtectDBListPassword = oTools.pGet_Ini_Values(sIniFileName, "ProtectDBListPassword")

        sProtectConfig = oTools.pGet_Ini_Values(sIniFileName, "ProtectConfig")
        sProtectConfigPassword = oTools.pGet_Ini_Values(sIniFileName, "ProtectConfigPassword")

        sShowAdminLogon = oTools.pGet_Ini_Values(sIniFileName, "ShowAdminLogon")

        If Not sKitManAppDir Is Nothing Then
            txtKitManAppDir.Text = sKitManAppDir(0)
        Else
            txtKitManAppDir.Text = ""
        End If

        If Not sDBListFileDir Is Nothing Then
            txtKitManSelectDBListDir.Text = sDBListFileDir(0)
        Else
            txtKitManSelectDBListDir.Text = ""
        End If

        If Not sAutoLogon Is Nothing Then
            ' The stored text is converted implicitly to Boolean, as with the True or False that
            ' pCreateIni writes. When the key is absent there is no Else branch, so the box keeps
            ' its designer state.
            checkAutoLogon.Checked = sAutoLogon(0)
        End If

        If Not sAutoLogonUser Is Nothing Then
            txtAutoLogonUser.Text = sAutoLogonUser(0)
        Else
            txtAutoLogonUser.Text = ""
        End If

        If Not sAutoLogonPassword Is Nothing Then
            ' Passwords are stored encrypted by pCreateIni and are decrypted only for display in
            ' the text box.
            txtAutoLogonPassword.Text = oTools.pDecrypt_String(sAutoLogonPassword(0))
        Else
            txtAutoLogonPassword.Text = ""
        End If

        If Not sProtectDBList Is Nothing Then
            checkProtectDBList.Checked = sProtectDBList(0)
        End If

        If Not sProtectDBListPassword Is Nothing Then
            txtProtectDBListPassword.Text = oTools.pDecrypt_String(sProtectDBListPassword(0))
        Else
            txtProtectDBListPassword.Text = ""
        End If

        If Not sProtectConfig Is Nothing Then
            checkProtectConfig.Checked = sProtectConfig(0)
        End If

        If Not sProtectConfigPassword Is Nothing Then
            txtProtectConfigPassword.Text = oTools.pDecrypt_String(sProtectConfigPassword(0))
        Else
            txtProtectConfigPassword.Text = ""
        End If

        If Not sShowAdminLogon Is Nothing Then
            checkShowAdminLogon.Checked = sShowAdminLogon(0)
        End If

    End Sub 'mRead_KitManSelect_Ini


    Private Sub frmConfig_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Runs on every close, including Cancel, so the value is refreshed even when nothing was
        ' saved.
        sDBListFullFileName = pKitManSelectDBListFullFileName()
    End Sub

    Private Sub butOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOkay.Click
        Dim bValid As Boolean

        bValid = True

        ' A ticked auto logon needs both the user and the password. For example, user "admin" with
        ' an empty password sets bValid to False, shows the message and leaves the form open with
        ' nothing written.
        If (checkAutoLogon.CheckState = CheckState.Checked) AndAlso ((txtAutoLogonUser.Text = "") Or (txtAutoLogonPassword.Text = "")) Then
            bValid = False
        End If

        If (checkProtectDBList.CheckState = CheckState.Checked) AndAlso (txtProtectDBListPassword.Text = "") Then bValid = False

        If (checkProtectConfig.CheckState = CheckState.Checked) AndAlso (txtProtectConfigPassword.Text = "") Then bValid = False

        If bValid Then
            ' Every key is rewritten from the current controls, and the form closes only after the
            ' write.
            oTools.mWrite_File(sIniFileName, pCreateIni)
            Me.Close()
        Else
            MessageBox.Show("Unable to complete validation - please ensure all required fields are complete", "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub butKitManAppDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butKitManAppDir.Click
        ' The current text is passed to pGet_Folder, and whatever it returns replaces the box
        ' contents.
        txtKitManAppDir.Text = oTools.pGet_Folder(txtKitManAppDir.Text)
    End Sub

    Private Sub butKitManSelectIniDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butKitManSelectIniDir.Click
        ' This button fills the DB list folder box, not an ini path.
        txtKitManSelectDBListDir.Text = oTools.pGet_Folder(txtKitManSelectDBListDir.Text)
    End Sub

    Private Sub checkAutoLogon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAutoLogon.CheckedChanged
        mCheck_checkAutoLogon()
    End Sub

    ''' <summary>
    ''' Clearing the text on untick matters for saving: pCreateIni then writes the key with no value
    ''' line, and butOkay_Click skips validation for that option.
    ''' </summary>
    Private Sub mCheck_checkAutoLogon()
        If checkAutoLogon.Checked Then
            txtAutoLogonUser.Enabled = True
            txtAutoLogonPassword.Enabled = True
            labelAutoLogonUser.Enabled = True
            labelAutoLogonPassword.Enabled = True
        Else
            txtAutoLogonUser.Enabled = False
            txtAutoLogonPassword.Enabled = False
            labelAutoLogonUser.Enabled = False
            labelAutoLogonPassword.Enabled = False
            txtAutoLogonUser.Text = ""
            txtAutoLogonPassword.Text = ""
        End If
    End Sub

    Private Sub checkProtectDBList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkProtectDBList.CheckedChanged
        mCheck_checkProtectDBList()
    End Sub

    Private Sub mCheck_checkProtectDBList()
        If checkProtectDBList.Checked Then
            txtProtectDBListPassword.Enabled = True
            labelProtectDBListPassword.Enabled = True
        Else
            txtProtectDBListPassword.Enabled = False
            labelProtectDBListPassword.Enabled = False
            txtProtectDBListPassword.Text = ""
        End If
    End Sub

    Private Sub checkProtectConfig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkProtectConfig.CheckedChanged
        mCheck_checkProtectConfig()
    End Sub

    Private Sub mCheck_checkProtectConfig()
        If checkProtectConfig.Checked Then
            txtProtectConfigPassword.Enabled = True
            labelProtectConfigPassword.Enabled = True
        Else
            txtProtectConfigPassword.Enabled = False
            labelProtectConfigPassword.Enabled = False
            txtProtectConfigPassword.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds the file as a sequence of lines: a flag line from pIni_Flag for each key, then its
    ''' value line. Text fields add a value line only when they are non-empty. Check boxes always
    ''' add True or False. Ten flags and four Boolean values are always present, so the array holds
    ''' between 14 and 20 elements. For example, app dir "C:\Kit", an empty DB list dir and auto
    ''' logon off give KitManAppDir flag, "C:\Kit", DBListFileDir flag, AutoLogon flag, "False", and
    ''' so on.
    ''' </summary>
    Private Function pCreateIni() As String()
        Dim sOut As String()

        ' sOut starts as Nothing, and ReDim Preserve makes it a one-element array with UBound 0.
        ' Each later step grows it by one and fills the new last slot.
        ReDim Preserve sOut(0)
        sOut(UBound(sOut)) = oTools.pIni_Flag("KitManAppDir")
        If Not (txtKitManAppDir.Text = "") Then
            ReDim Preserve sOut(UBound(sOut) + 1)
            sOut(UBound(sOut)) = txtKitManAppDir.Text
        End If

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("DBListFileDir")
        If Not (txtKitManSelectDBListDir.Text = "") Then
            ReDim Preserve sOut(UBound(sOut) + 1)
            sOut(UBound(sOut)) = txtKitManSelectDBListDir.Text
        End If

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("AutoLogon")
        ReDim Preserve sOut(UBound(sOut) + 1)
        ' The Boolean is stored as the text True or False, which mRead_KitManSelect_Ini converts
        ' back when assigning Checked.
        sOut(UBound(sOut)) = checkAutoLogon.Checked

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("AutoLogonUser")
        If Not (txtAutoLogonUser.Text = "") Then
            ReDim Preserve sOut(UBound(sOut) + 1)
            sOut(UBound(sOut)) = txtAutoLogonUser.Text
        End If

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("AutoLogonPassword")
        If Not (txtAutoLogonPassword.Text = "") Then
            ReDim Preserve sOut(UBound(sOut) + 1)
            ' Encrypted here so that pDecrypt_String in mRead_KitManSelect_Ini can restore the
            ' plain text on the next load.
            sOut(UBound(sOut)) = oTools.pEncrypt_String(txtAutoLogonPassword.Text)
        End If

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("ProtectDBList")
        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = checkProtectDBList.Checked

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("ProtectDBListPassword")
        If Not (txtProtectDBListPassword.Text = "") Then
            ReDim Preserve sOut(UBound(sOut) + 1)
            sOut(UBound(sOut)) = oTools.pEncrypt_String(txtProtectDBListPassword.Text)
        End If

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("ProtectConfig")
        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = checkProtectConfig.Checked

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("ProtectConfigPassword")
        If Not (txtProtectConfigPassword.Text = "") Then
            ReDim Preserve sOut(UBound(sOut) + 1)
            sOut(UBound(sOut)) = oTools.pEncrypt_String(txtProtectConfigPassword.Text)
        End If

        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = oTools.pIni_Flag("ShowAdminLogon")
        ReDim Preserve sOut(UBound(sOut) + 1)
        sOut(UBound(sOut)) = checkShowAdminLogon.Checked

        ' The order of keys matches the order in which mRead_KitManSelect_Ini looks them up,
        ' although that lookup is by key name.
        pCreateIni = sOut
    End Function

End Class
