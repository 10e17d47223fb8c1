' Windows form that writes a KitMan licence file. For a local licence, the file goes in the
' application's startup directory and holds two lines: the value in txtValue and the entered key.
' Selecting the local option fills txtValue with the processor ID. For a site licence, the file
' goes in the configured KitMan database directory and holds only the key. Selecting the site
' option fills txtValue with the OutletID from the first outlet-details row in kitman.mdb. The
' handlers rely on oConfig and oTools being created in Load, and Closing disposes the config.
Option Explicit On

Imports System.Data.OleDb
Imports DataDictionary
Imports DevTools
Imports DevTools.nsConfig
Imports HardwareProcessorId.nsProcessorID
Imports DataDictionary.nsKitMan_v155_Data

Public Class frmMain

	' Private Class Data Objects
	Private rowOutlet As DataRow
	Private rowOutletDetails As DataRow

	Private connectionKitMan As OleDbConnection
	Private dataOutletDetails As clsData
	Private adapterOutletDetails As OleDbDataAdapter
	Private datasetKitMan As DataSet
	Private tableOutletDetails As DataTable

	''' <summary>
	''' Declared As Object, so Name, Fields and OutletID are resolved by late binding at run time.
	''' </summary>
	Private kitmanOutletDetails As Object = New clsv155OutletDetails()

	Private oConfig As clsKitManConfig
	Private oTools As clsDevTools

	' Constants
	Private Const LOCAL_LICENCE As String = "kitman.licence"
	Private Const SITE_LICENCE As String = "kitman.site.licence"

	Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
		Me.Close()
	End Sub

	Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Get a handle on the Config and Tools objects
		oConfig = New clsKitManConfig(Application.StartupPath)
		oTools = New clsDevTools()
	End Sub

	Private Sub txtLicenceKey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLicenceKey.TextChanged
		' The Save button is enabled only while the key box has text, but butSave_Click checks for
		' an empty key again.
		If txtLicenceKey.Text = "" Then
			butSave.Enabled = False
		Else
			butSave.Enabled = True
		End If
	End Sub

	Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
		Dim strLicenceFile As String
		Dim strResult() As String

		' Has a Licence Key been entered by the GUI user?
		If txtLicenceKey.Text <> "" Then
			' A local licence is written as two lines: the trimmed txtValue text, then the trimmed
			' key.
			If optLocalLicence.Checked = True Then
				strLicenceFile = oTools.pMaybe_Add_Slash(Application.StartupPath) & _
					   LOCAL_LICENCE

				ReDim strResult(1)
				strResult(0) = Trim(txtValue.Text)
				strResult(1) = Trim(txtLicenceKey.Text)
			Else
				' A site licence goes next to the KitMan database and holds the key alone.
				strLicenceFile = oTools.pMaybe_Add_Slash(oConfig.pGet_Value("KitMan Database Directory")) & _
					   SITE_LICENCE

				ReDim strResult(0)
				strResult(0) = Trim(txtLicenceKey.Text)
			End If

			' Delete the Licence file if it exists
			If oTools.pCheck_File_Exists(strLicenceFile) = True Then
				oTools.mDelete_File(strLicenceFile)
			End If

			' Write the Licence text to a file
			oTools.mWrite_File(strLicenceFile, strResult)

			MessageBox.Show("The Licence file has been successfully created.", _
							"Licence File Complete", _
							MessageBoxButtons.OK, MessageBoxIcon.Information)
		Else
			MessageBox.Show("No Licence Key has been entered!", _
					"Licence Key Error", _
					MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End If
	End Sub

	Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' Disposes the config object that was created in frmMain_Load.
		oConfig.Dispose()
		oConfig = Nothing
		oTools = Nothing
	End Sub

	''' <summary>
	''' Runs whenever optLocalLicence is checked or unchecked, and each time puts the processor ID
	''' into txtValue.
	''' </summary>
	Private Sub optLocalLicence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLocalLicence.CheckedChanged
        'Display Unique ID
        Dim oLocalSettings As New CPUId

		txtValue.Text = oLocalSettings.GetProcessorId
	End Sub

	Private Sub optSiteLicence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSiteLicence.CheckedChanged
		' Loads from the database only when the site option becomes checked, not when it is
		' cleared.
		If Not optSiteLicence.Checked Then
			Exit Sub
		End If

        Dim oDataTools As New clsDataTools
        Dim strConnection As String = oTools.pMaybe_Add_Slash(oConfig.pGet_Value("KitMan Database Directory")) & _
          "kitman.mdb"

		Dim strPassword As String = ("<database-password>")
		Dim strConnString As String = oDataTools.pBuild_Conn_String_Access(strConnection, strPassword)

		connectionKitMan = New OleDbConnection(strConnString)
        dataOutletDetails = New clsData(connectionKitMan, _
                                     kitmanOutletDetails.Name, kitmanOutletDetails.Fields)

		datasetKitMan = New DataSet
		adapterOutletDetails = dataOutletDetails.AdapterObject

		Try
			' The connection stays open only long enough for Fill.
			connectionKitMan.Open()

			adapterOutletDetails.Fill(datasetKitMan, kitmanOutletDetails.Name)

			connectionKitMan.Close()

			tableOutletDetails = datasetKitMan.Tables(kitmanOutletDetails.Name)
			' Only the first row is read. If the table is empty, Rows(0) throws, the Catch below
			' shows the connection message, and txtValue keeps its previous text.
			rowOutletDetails = tableOutletDetails.Rows(0)

			txtValue.Text = CStr(rowOutletDetails.Item( _
				kitmanOutletDetails.OutletID.FieldName))
        Catch Excep As Exception
			MessageBox.Show("KitMan Licence Manager was unable to connect to the KitMan Database", "Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End Try
	End Sub

End Class
