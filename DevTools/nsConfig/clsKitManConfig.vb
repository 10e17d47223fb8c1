' Gives the kitman.ini settings their fixed names and ties clsConfig to that file. Each constant
' is the text to the left of the first "=" on a line of the file, and callers pass it to the
' inherited pGet_Value and mSet_Value. The base class reads the file at construction if it exists.
' Changes stay in the inherited line array until mWrite_File saves them, so Dispose must come
' after that last save.
Namespace nsConfig
Public Class clsKitManConfig
    Inherits clsConfig

    ''' <summary>
    ''' A key must match the file's text before the first "=" exactly, spaces included, because
    ''' names are not trimmed, so changing a constant's string stops older files from matching. A
    ''' key must not contain "=" or start with "[" or "#". Otherwise its line would split at the
    ''' wrong place or be read as a header or a comment.
    ''' </summary>
    Public Const VALUE_DB_DIR As String = "KitMan Database Directory"
    Private Const VALUE_PHOTO_DIR As String = "KitMan Photos Directory"
    Private Const VALUE_ALL_SUPPLIERS_COSTER_SUPPLIERS As String = "Set All Suppliers as Coster Suppliers"
    Private Const VALUE_LOGON_STATUS As String = "Logon Status"
    Private Const VALUE_CHEFS_OFFICE_URL As String = "Chefs Office URL"
    Private Const VALUE_INTERNET_CONNECTION_CHECK_URL As String = "Internet Connection Check URL"

    Private Const VALUE_UPGRADE_CONTROL As String = "Upgrade Control"

    ''' <summary>
    ''' A value comes back as the raw text after the first "=". In "Printer Top Margin=10" the "="
    ''' is at position 19 of 21 characters, so Right keeps 21 - 19 = 2 characters, giving "10". Any
    ''' conversion to a number is left to the caller.
    ''' </summary>
    Private Const VALUE_MAR_TOP As String = "Printer Top Margin"
    Private Const VALUE_MAR_BOTTOM As String = "Printer Bottom Margin"
    Private Const VALUE_MAR_LEFT As String = "Printer Left Margin"
    Private Const VALUE_MAR_RIGHT As String = "Printer Right Margin"

    Private Const VALUE_TERM_COSTER As String = "Coster Module Name"
    Private Const VALUE_TERM_FORECASTER As String = "Forecaster Module Name"
    Private Const VALUE_TERM_SALES_TRACKER As String = "Sales Tracker Module Name"
    Private Const VALUE_TERM_PURCHASE_TRACKER As String = "Purchase Tracker Module Name"
    Private Const VALUE_TERM_PURCHASE_ORDER As String = "Purchase Order Module Name"
    Private Const VALUE_TERM_STOCK_TAKE As String = "Stock Take Module Name"
    Private Const VALUE_TERM_REVENUE As String = "Term: Revenue"
    Private Const VALUE_TERM_COVER As String = "Term: Cover"
    Private Const VALUE_TERM_FCOS As String = "Term: FCOS"
    Private Const VALUE_TERM_GP As String = "Term: GP"
    Private Const VALUE_TERM_SALES As String = "Term: Sales"
    Private Const VALUE_TERM_PURCHASE As String = "Term: Purchase"
    Private Const VALUE_TERM_SPEND As String = "Term: Spend"
    Private Const VALUE_TERM_PROFIT As String = "Term: Profit"
    Private Const VALUE_TERM_CREDIT As String = "Term: Credit"

    ''' <summary>
    ''' Lookups scan every line and ignore [section] headers. A short name such as "Status" or
    ''' "Type" therefore matches the first such line anywhere in the file, whatever section it sits
    ''' in.
    ''' </summary>
    Private Const VALUE_AU_STATUS As String = "Status"
    Private Const VALUE_AU_TYPE As String = "Type"
    Public Const VALUE_AU_DOWNLOAD_DIR As String = "Download Directory"

    Public Const VALUE_AU_CONTROL_FILE_NAME As String = "Control File Name"
    Public Const VALUE_AU_CURRENT_FILE_VERSION As String = "Current File Version"

    Private Const VALUE_US_RM_STATUS As String = "Remember Me Status"
    Private Const VALUE_US_RM_USER_ID As String = "Remember Me User"

    Private Const VALUE_KDE_STATUS As String = "KitMan Data Export Status"
    Private Const VALUE_KDE_FILE_DIR As String = "KitMan Data Export File Location"
    ''' <summary>
    ''' The export and import keys for one table differ only in their suffix, so both can live in
    ''' the same file without clashing.
    ''' </summary>
    Private Const VALUE_KDE_TABLE_AP As String = "Accounting Periods: Export"
    Private Const VALUE_KDE_TABLE_CPSA As String = "Coster Price By Service Area: Export"
    Private Const VALUE_KDE_TABLE_CSADEFS As String = "Coster Service Area Definitions: Export"
    Private Const VALUE_KDE_TABLE_C As String = "Country: Export"
    Private Const VALUE_KDE_TABLE_DD As String = "Dish Details: Export"
    Private Const VALUE_KDE_TABLE_DTDEFS As String = "Dish Type Definitions: Export"
    Private Const VALUE_KDE_TABLE_FPD As String = "Forecaster Period Details: Export"
    Private Const VALUE_KDE_TABLE_FSA As String = "Forecaster Service Areas: Export"
    Private Const VALUE_KDE_TABLE_FW As String = "Forecaster Week: Export"
    Private Const VALUE_KDE_TABLE_HSD As String = "Health And Safety Data: Export"
    Private Const VALUE_KDE_TABLE_HSDEFS As String = "Health And Safety Definitions: Export"
    Private Const VALUE_KDE_TABLE_IDR As String = "Ingredient Details Row: Export"
    Private Const VALUE_KDE_TABLE_PH As String = "Price History: Export"
    Private Const VALUE_KDE_TABLE_PD As String = "Product Details: Export"
    Private Const VALUE_KDE_TABLE_PTPD As String = "Purchase Tracker Period Details: Export"
    Private Const VALUE_KDE_TABLE_STPD As String = "Sales Tracker Period Details: Export"
    Private Const VALUE_KDE_TABLE_SD As String = "Supplier Details: Export"
    Private Const VALUE_KDE_TABLE_ST As String = "Supplier Type: Export"
    Private Const VALUE_KDE_TABLE_TPD As String = "Taste Panel Data: Export"
    Private Const VALUE_KDE_TABLE_TPDEFS As String = "Taste Panel Definitions: Export"
    Private Const VALUE_KDE_TABLE_U As String = "Users: Export"

    Private Const VALUE_KDI_STATUS As String = "KitMan Data Import Status"
    Private Const VALUE_KDI_FILE_DIR As String = "KitMan Data Import File Location"
    Private Const VALUE_KDI_TABLE_AP As String = "Accounting Periods: Import"
    Private Const VALUE_KDI_TABLE_CPSA As String = "Coster Price By Service Area: Import"
    Private Const VALUE_KDI_TABLE_CSADEFS As String = "Coster Service Area Definitions: Import"
    Private Const VALUE_KDI_TABLE_C As String = "Country: Import"
    Private Const VALUE_KDI_TABLE_DD As String = "Dish Details: Import"
    Private Const VALUE_KDI_TABLE_DTDEFS As String = "Dish Type Definitions: Import"
    Private Const VALUE_KDI_TABLE_FPD As String = "Forecaster Period Details: Import"
    Private Const VALUE_KDI_TABLE_FSA As String = "Forecaster Service Areas: Import"
    Private Const VALUE_KDI_TABLE_FW As String = "Forecaster Week: Import"
    Private Const VALUE_KDI_TABLE_HSD As String = "Health And Safety Data: Import"
    Private Const VALUE_KDI_TABLE_HSDEFS As String = "Health And Safety Definitions: Import"
    Private Const VALUE_KDI_TABLE_IDR As String = "Ingredient Details Row: Import"
    Private Const VALUE_KDI_TABLE_PH As String = "Price History: Import"
    Private Const VALUE_KDI_TABLE_PD As String = "Product Details: Import"
    Private Const VALUE_KDI_TABLE_PTPD As String = "Purchase Tracker Period Details: Import"
    Private Const VALUE_KDI_TABLE_STPD As String = "Sales Tracker Period Details: Import"
    Private Const VALUE_KDI_TABLE_SD As String = "Supplier Details: Import"
    Private Const VALUE_KDI_TABLE_ST As String = "Supplier Type: Import"
    Private Const VALUE_KDI_TABLE_TPD As String = "Taste Panel Data: Import"
    Private Const VALUE_KDI_TABLE_TPDEFS As String = "Taste Panel Definitions: Import"
    Private Const VALUE_KDI_TABLE_U As String = "Users: Import"

    Private Const VALUE_KPU_STATUS As String = "KitMan Price Update Status"
    Private Const VALUE_KPU_FILE_DIR As String = "KitMan Price Update File Location"

    Private Const VALUE_EDI_STATUS As String = "External Data Import Status"
    Private Const VALUE_EDI_TYPE As String = "External Data Import Type"
    Private Const VALUE_EDI_FILE_DIR As String = "External Data Import File Location"


    Private Const INI_NAME As String = "kitman.ini"

    ''' <summary>
    ''' With no file at the location, the line array stays {""}. A first mSet_Value("Logon Status",
    ''' "1") then gives {"Logon Status=1", ""}, which reaches disk only after mWrite_File.
    ''' </summary>
    Public Sub New(ByVal IniLocation As String)
        MyBase.New(IniLocation, INI_NAME)
    End Sub

    ''' <summary>
    ''' This shadows rather than overrides, so a call through a clsConfig or IDisposable reference
    ''' runs the base Dispose directly, which has the same effect here.
    ''' </summary>
    Public Shadows Sub Dispose()
        MyBase.Dispose()
    End Sub

End Class
End Namespace
