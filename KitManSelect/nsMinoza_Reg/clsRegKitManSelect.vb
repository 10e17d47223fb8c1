' Reads and writes the KitManSelect settings kept under
' HKEY_LOCAL_MACHINE\SOFTWARE\MinozaAssociatesLimited, creating the company key and its
' KitManSelect subkey if either is absent. clsRegMinozaTopLevel opens the company key for writing.
' clsRegKitManSelect opens its own subkey beneath it and copies ten string values into fields when
' constructed. Property setters change only those fields. Nothing reaches the registry until
' UpdateRegistryValues runs, so the expected order is: construct, set properties, call
' UpdateRegistryValues, then call Dispose. Opening or creating these keys for writing under
' LocalMachine needs rights to write there.
Imports Microsoft.Win32

Namespace nsMinoza_Reg
    ''' <summary>
    ''' Gives callers the writable company key that product-specific keys are created under.
    ''' </summary>
    Public Class clsRegMinozaTopLevel
        Private regkeyTopLevel As RegistryKey = Registry.LocalMachine
        Private regkeyOAL As RegistryKey
        Private keynameOAL As String = "SOFTWARE\MinozaAssociatesLimited\"

        Public ReadOnly Property KeyTopLevel() As RegistryKey
            Get
                Return regkeyTopLevel
            End Get
        End Property

        Public ReadOnly Property KeyOAL() As RegistryKey
            Get
                Return regkeyOAL
            End Get
        End Property

        Sub New()
            regkeyTopLevel = Registry.LocalMachine
            ' The key is opened writable (True) so that subkeys can be created under it later.
            ' CreateSubKey both creates the key and returns it open for writing.
            regkeyOAL = regkeyTopLevel.OpenSubKey(keynameOAL, True)
            If regkeyOAL Is Nothing Then regkeyOAL = regkeyTopLevel.CreateSubKey(keynameOAL)
        End Sub
    End Class

    Public Class clsRegKitManSelect
        Implements IDisposable

        ''' <summary>
        ''' Kept so that the company key it opened can be closed in Dispose, via
        ''' regkeyMinozaTopLevel.
        ''' </summary>
        Private clsRegistryMinozaTopLevel As clsRegMinozaTopLevel
        Private regkeyMinozaTopLevel As RegistryKey
        Private regkeyKitManSelectTopLevel As RegistryKey

        ''' <summary>
        ''' Relative to the company key, giving SOFTWARE\MinozaAssociatesLimited\KitManSelect under
        ''' LocalMachine.
        ''' </summary>
        Private keynameKitManSelectTopLevel As String = "KitManSelect\"
        Private valnameKitManAppDir As String = "KitManAppDir"
        Private valnameKitManSelectIniDir As String = "KitManSelectIniDir"
        ''' <summary>
        ''' Some of these value names differ from the ini keys in Main. For example,
        ''' ShowAdminLogonDetails here corresponds to ShowAdminLogon there, and ProtectIni
        ''' corresponds to ProtectDBList. The two stores therefore cannot share the same constants.
        ''' </summary>
        Private valnameShowAdminLogonDetails As String = "ShowAdminLogonDetails"
        Private valnameAutoLogon As String = "AutoLogon"
        Private valnameAutoLogonUser As String = "AutoLogonUser"
        Private valnameAutoLogonPassword As String = "AutoLogonPassword"
        Private valnameProtectIni As String = "ProtectIni"
        Private valnameProtectIniPassword As String = "ProtectIniPassword"
        Private valnameProtectConfig As String = "ProtectConfig"
        Private valnameProtectConfigPassword As String = "ProtectConfigPassword"

        ''' <summary>
        ''' In-memory copies of the stored values. The three password fields hold the decrypted
        ''' text.
        ''' </summary>
        Private regvalKitManAppDir As String
        Private regvalKitManSelectIniDir As String
        Private regvalShowAdminLogonDetails As String
        Private regvalAutoLogon As String
        Private regvalAutoLogonUser As String
        Private regvalAutoLogonPassword As String
        Private regvalProtectIni As String
        Private regvalProtectIniPassword As String
        Private regvalProtectConfig As String
        Private regvalProtectConfigPassword As String

        ''' <summary>
        ''' Encrypts the three passwords for the registry and decrypts them when read, as
        ''' kitmanselect.ini keeps them.
        ''' </summary>
        Private oTools As New DevTools.clsDevTools

        Public Sub New()
            clsRegistryMinozaTopLevel = New clsRegMinozaTopLevel
            regkeyMinozaTopLevel = clsRegistryMinozaTopLevel.KeyOAL
            ' Opened writable because UpdateRegistryValues calls SetValue on this same key. If the
            ' subkey does not exist, it is created below.
            regkeyKitManSelectTopLevel = regkeyMinozaTopLevel.OpenSubKey(keynameKitManSelectTopLevel, True)
            If regkeyKitManSelectTopLevel Is Nothing Then
                regkeyKitManSelectTopLevel = regkeyMinozaTopLevel.CreateSubKey(keynameKitManSelectTopLevel)
            End If

            ' A value that is not present comes back as the default "". So after construction,
            ' each field holds either the stored text or "", never Nothing, unless a setter
            ' changes it later.
            Me.regvalKitManAppDir = CType(regkeyKitManSelectTopLevel.GetValue(valnameKitManAppDir, ""), String)
            Me.regvalKitManSelectIniDir = CType(regkeyKitManSelectTopLevel.GetValue(valnameKitManSelectIniDir, ""), String)
            Me.regvalShowAdminLogonDetails = CType(regkeyKitManSelectTopLevel.GetValue(valnameShowAdminLogonDetails, ""), String)
            Me.regvalAutoLogon = CType(regkeyKitManSelectTopLevel.GetValue(valnameAutoLogon, ""), String)
            Me.regvalAutoLogonUser = CType(regkeyKitManSelectTopLevel.GetValue(valnameAutoLogonUser, ""), String)
            ' oTools is created by its field initializer, which runs before this constructor body.
            ' That is why it can already decrypt here.
            Me.regvalAutoLogonPassword = oTools.pDecrypt_String(CType(regkeyKitManSelectTopLevel.GetValue(valnameAutoLogonPassword, ""), String))
            Me.regvalProtectIni = CType(regkeyKitManSelectTopLevel.GetValue(valnameProtectIni, ""), String)
            Me.regvalProtectIniPassword = oTools.pDecrypt_String(CType(regkeyKitManSelectTopLevel.GetValue(valnameProtectIniPassword, ""), String))
            Me.regvalProtectConfig = CType(regkeyKitManSelectTopLevel.GetValue(valnameProtectConfig, ""), String)
            Me.regvalProtectConfigPassword = oTools.pDecrypt_String(CType(regkeyKitManSelectTopLevel.GetValue(valnameProtectConfigPassword, ""), String))
        End Sub


        ''' <summary>
        ''' Returns the same key object that Dispose closes, so it cannot be used after Dispose.
        ''' </summary>
        Public ReadOnly Property KeyKitManSelectTopLevel() As RegistryKey
            Get
                Return regkeyKitManSelectTopLevel
            End Get
        End Property

        ''' <summary>
        ''' The setters here and in the properties below only change the field. The registry keeps
        ''' its old value until UpdateRegistryValues is called.
        ''' </summary>
        Public Property ValueKitManAppDir() As String
            Get
                Return regvalKitManAppDir
            End Get
            Set(ByVal value As String)
                regvalKitManAppDir = value
            End Set
        End Property

        Public Property ValueKitManSelectIniDir() As String
            Get
                Return regvalKitManSelectIniDir
            End Get
            Set(ByVal value As String)
                regvalKitManSelectIniDir = value
            End Set
        End Property

        Public Property ValueShowAdminLogonDetails() As String
            Get
                Return regvalShowAdminLogonDetails
            End Get
            Set(ByVal value As String)
                regvalShowAdminLogonDetails = value
            End Set
        End Property

        Public Property ValueAutoLogon() As String
            Get
                Return regvalAutoLogon
            End Get
            Set(ByVal value As String)
                regvalAutoLogon = value
            End Set
        End Property

        Public Property ValueAutoLogonUser() As String
            Get
                Return regvalAutoLogonUser
            End Get
            Set(ByVal value As String)
                regvalAutoLogonUser = value
            End Set
        End Property


        ''' <summary>
        ''' This property gets and sets plain text. Encryption is applied only when the value is
        ''' written out.
        ''' </summary>
        Public Property ValueAutoLogonPassword() As String
            Get
                Return regvalAutoLogonPassword
            End Get
            Set(ByVal value As String)
                regvalAutoLogonPassword = value
            End Set
        End Property

        Public Property ValueProtectIni() As String
            Get
                Return regvalProtectIni
            End Get
            Set(ByVal value As String)
                regvalProtectIni = value
            End Set
        End Property

        Public Property ValueProtectIniPassword() As String
            Get
                Return regvalProtectIniPassword
            End Get
            Set(ByVal value As String)
                regvalProtectIniPassword = value
            End Set
        End Property

        Public Property ValueProtectConfig() As String
            Get
                Return regvalProtectConfig
            End Get
            Set(ByVal value As String)
                regvalProtectConfig = value
            End Set
        End Property

        Public Property ValueProtectConfigPassword() As String
            Get
                Return regvalProtectConfigPassword
            End Get
            Set(ByVal value As String)
                regvalProtectConfigPassword = value
            End Set
        End Property

        ''' <summary>
        ''' Writes all ten values back as string values, overwriting what is stored, including
        ''' values left unchanged, the passwords encrypted. A field set to Nothing makes SetValue
        ''' throw partway through, after the earlier values have already been written.
        ''' </summary>
        Public Sub UpdateRegistryValues()
            regkeyKitManSelectTopLevel.SetValue(Me.valnameKitManAppDir, Me.regvalKitManAppDir)
            regkeyKitManSelectTopLevel.SetValue(Me.valnameKitManSelectIniDir, Me.regvalKitManSelectIniDir)
            regkeyKitManSelectTopLevel.SetValue(Me.valnameShowAdminLogonDetails, Me.regvalShowAdminLogonDetails)
            regkeyKitManSelectTopLevel.SetValue(Me.valnameAutoLogon, Me.regvalAutoLogon)
            regkeyKitManSelectTopLevel.SetValue(Me.valnameAutoLogonUser, Me.regvalAutoLogonUser)
            ' The field itself keeps the plain text after this call; only the stored copy is
            ' encrypted. Calling UpdateRegistryValues again re-encrypts from that plain text.
            regkeyKitManSelectTopLevel.SetValue(Me.valnameAutoLogonPassword, oTools.pEncrypt_String(Me.regvalAutoLogonPassword))
            regkeyKitManSelectTopLevel.SetValue(Me.valnameProtectIni, Me.regvalProtectIni)
            regkeyKitManSelectTopLevel.SetValue(Me.valnameProtectIniPassword, oTools.pEncrypt_String(Me.regvalProtectIniPassword))
            regkeyKitManSelectTopLevel.SetValue(Me.valnameProtectConfig, Me.regvalProtectConfig)
            regkeyKitManSelectTopLevel.SetValue(Me.valnameProtectConfigPassword, oTools.pEncrypt_String(Me.regvalProtectConfigPassword))
        End Sub

        ''' <summary>
        ''' Closes both registry keys and drops the reference to the top-level helper.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose
            ' The child key is closed before its parent. After this, UpdateRegistryValues would
            ' fail on the closed key, although the properties still return their field values.
            Me.regkeyKitManSelectTopLevel.Close()
            Me.regkeyMinozaTopLevel.Close()
            ' The helper's KeyOAL is the same object closed on the previous line, so only the
            ' reference is left to drop.
            Me.clsRegistryMinozaTopLevel = Nothing
        End Sub
    End Class

End Namespace
