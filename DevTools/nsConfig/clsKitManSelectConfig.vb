' Gives the kitmanselect.ini settings their fixed names and binds clsConfig to that file name.
' Callers get and set these values through the inherited pGet_Value and mSet_Value, using the
' constants as the text left of the first "=".
Namespace nsConfig
Public Class clsKitManSelectConfig
    Inherits clsConfig

    Private Const VALUE_KITMAN_APP_DIR As String = "KitMan Application Directory"
    Private Const VALUE_DB_LIST_DIR As String = "Database List Directory"
    Private Const VALUE_AUTO_LOGON As String = "Auto Logon"
    Private Const VALUE_AUTO_LOGON_USER As String = "Auto Logon User"
    Private Const VALUE_AUTO_LOGON_PASSWORD As String = "Auto Logon Password"
    Private Const VALUE_PROTECT_DB_LIST As String = "Protect Database List"
    Private Const VALUE_PROTECT_DB_LIST_PASSWORD As String = "Protect Database List Password"
    Private Const VALUE_PROTECT_CONFIG As String = "Protect Config"
    Private Const VALUE_PROTECT_CONFIG_PASSWORD As String = "Protect Config Password"
    Private Const VALUE_SHOW_ADMIN_LOGON As String = "Show Admin Logon"

    Private Const INI_NAME As String = "kitmanselect.ini"

    ''' <summary>
    ''' The file is read at construction only if it exists. Otherwise the object starts empty, and
    ''' nothing reaches disk until mWrite_File.
    ''' </summary>
    Public Sub New(ByVal IniLocation As String)
        MyBase.New(IniLocation, INI_NAME)
    End Sub

    ''' <summary>
    ''' Shadows the base Dispose and only forwards to it.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()
    End Sub

End Class
End Namespace
