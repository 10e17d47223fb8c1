' Builds full paths to the database list file, the kitman ini and the kitman executable by reading
' folder settings from kitmanselect.ini through a shared DevTools helper. When a setting is
' missing or blank, each function falls back to the application's startup folder. The helper in
' oTools must be assigned before any of these functions runs, because each one calls it straight
' away.
Imports DevTools

Module Main
    Public Const INI_FILE As String = "kitmanselect.ini"
    Public Const DB_LIST_FILE As String = "kitmanselectdbs.ini"
    Public Const INI_SEP As String = "|"
    Public Const KITMAN_DIR As String = "c:\program files\kitman\"
    Public Const KITMAN_EXE As String = "kitman.exe"
    Public Const KITMAN_INI As String = "kitman.ini"

    Public Const IF_KITMAN_APP_DIR As String = "KitManAppDir"
    Public Const IF_DB_LIST_FILE_DIR As String = "DBListFileDir"
    Public Const IF_AUTOLOGON As String = "AutoLogon"
    Public Const IF_AUTOLOGON_USER As String = "AutoLogonUser"
    Public Const IF_AUTOLOGON_PASSWORD As String = "AutoLogonPassword"
    Public Const IF_PROTECT_DB_LIST As String = "ProtectDBList"
    Public Const IF_PROTECT_DB_LIST_PASSWORD As String = "ProtectDBListPassword"
    Public Const IF_PROTECT_CONFIG As String = "ProtectConfig"
    Public Const IF_PROTECT_CONFIG_PASSWORD As String = "ProtectConfigPassword"
    Public Const IF_SHOW_ADMIN_LOGON As String = "ShowAdminLogon"

    Public sDBListFullFileName As String ' varies, no need to make const
    ''' <summary>
    ''' Shared by all three functions below. Until it is assigned, each of them throws a
    ''' NullReferenceException on its first line.
    ''' </summary>
    Public oTools As DevTools.clsDevTools

    Public Function pKitManSelectDBListFullFileName() As String
        Dim sResult() As String
        ' Only the first value returned is used. A Nothing result is handled below by building a
        ' one-element array.
        sResult = oTools.pGet_Ini_Values(INI_FILE, IF_DB_LIST_FILE_DIR)

        If Not sResult Is Nothing Then
            If sResult(0) = "" Then sResult(0) = Application.StartupPath
        Else
            ' A fresh one-element array lets the single return statement serve both branches. For
            ' example, with no DBListFileDir setting and a startup folder of C:\Apps, the result
            ' is C:\Apps passed through pMaybe_Add_Slash, followed by kitmanselectdbs.ini.
            ReDim sResult(0)
            sResult(0) = Application.StartupPath
        End If

        Return oTools.pMaybe_Add_Slash(sResult(0)) & DB_LIST_FILE
    End Function

    Public Function pKitManIniFullFileName() As String
        Dim sResult() As String
        ' kitman.ini is looked for in the KitManAppDir folder, the same setting the executable
        ' path uses. There is no separate setting for its folder.
        sResult = oTools.pGet_Ini_Values(INI_FILE, IF_KITMAN_APP_DIR)

        If Not sResult Is Nothing Then
            If sResult(0) = "" Then sResult(0) = Application.StartupPath
        Else
            ReDim sResult(0)
            sResult(0) = Application.StartupPath
        End If

        pKitManIniFullFileName = oTools.pMaybe_Add_Slash(sResult(0)) & KITMAN_INI
    End Function

    Public Function pKitManAppFullFileName() As String
        Dim sResult() As String
        sResult = oTools.pGet_Ini_Values(INI_FILE, IF_KITMAN_APP_DIR)

        ' Same fallback as the functions above, written as two assignments instead of rebuilding
        ' the array.
        If Not sResult Is Nothing Then
            If sResult(0) = "" Then sResult(0) = Application.StartupPath
            pKitManAppFullFileName = oTools.pMaybe_Add_Slash(sResult(0)) & KITMAN_EXE
        Else
            pKitManAppFullFileName = oTools.pMaybe_Add_Slash(Application.StartupPath) & KITMAN_EXE
        End If
    End Function
End Module
