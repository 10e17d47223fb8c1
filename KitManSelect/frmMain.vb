' Start-up form that lets the user pick a data source by name from the list file, store that
' source's folder in the KitMan configuration and launch the KitMan application. Load creates the
' shared oTools and sets the shared sDBListFullFileName. mRead_DBList, butOkay_Click and
' frmCreateIni all depend on these, so Load must run before any of them. Double-clicking Label1
' opens the list editor, and double-clicking picConfig opens frmConfig, each behind an optional
' password read from kitmanselect.ini. The combo box is re-read after either form closes.
Imports System.Drawing.Graphics
Imports System.Drawing.Bitmap
Imports DevTools

Public Class frmMain
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

#End Region

  Private grpClientLogo As System.Drawing.Graphics
  Private bmpClientLogo As System.Drawing.Bitmap

  'Main program
  <STAThread()> Public Shared Sub Main()
    ' Runs the default frmMain instance as the main window.
    System.Windows.Forms.Application.Run(My.Forms.frmMain)
  End Sub

#Region " Event Handlers "

  ''' <summary>
  ''' End stops the whole process at once instead of just closing this form.
  ''' </summary>
  Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
    End
  End Sub

  Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Every later handler, and frmCreateIni, calls through this instance, so it must exist before
    ' mRead_DBList runs.
    oTools = New DevTools.clsDevTools

    sDBListFullFileName = pKitManSelectDBListFullFileName()
    mRead_DBList()
  End Sub

  Private Sub butOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOkay.Click
    Dim sDBTitle As String
    Dim saDBDetails() As String
    Dim iLoopCounter As Integer
    Dim sListDBName As String
    Dim saDBPaths(0) As String

    sDBTitle = cboDatabase.SelectedItem

    ' SelectedItem is Nothing when nothing is picked, and Nothing compares equal to "", so nothing
    ' happens.
    If sDBTitle <> "" Then
      saDBDetails = oTools.pRead_File(sDBListFullFileName)
      For iLoopCounter = 0 To UBound(saDBDetails)
        ' For "Main|C:\Data", InStr gives 5, so Left takes 4 characters ("Main") and the line
        ' below takes 12 - 5 = 7 characters from the right ("C:\Data"). A line with no "|" makes
        ' InStr return 0 and Left receive -1, which raises an exception.
        sListDBName = Strings.Left(saDBDetails(iLoopCounter), InStr(saDBDetails(iLoopCounter), "|") - 1)
        If sDBTitle = sListDBName Then
          saDBPaths(0) = Strings.Right(saDBDetails(iLoopCounter), Len(saDBDetails(iLoopCounter)) - InStr(saDBDetails(iLoopCounter), "|"))

          ' Only the first KitManAppDir value is used as the application folder.
          Dim saValueArr() As String = oTools.pGet_Ini_Values("kitmanselect.ini", "KitManAppDir")

          If Not IsNothing(saValueArr) Then
            If (oTools.pCheck_Folder_Exists(oTools.pMaybe_Add_Slash(saValueArr(0)))) Then
              Dim kcConfig As New nsConfig.clsKitManConfig(Application.StartupPath)
              ' The chosen folder is written to the configuration, which is built from the startup
              ' folder, before the application is started.
              kcConfig.mSet_Value("KitMan Database Directory", saDBPaths(0))
              kcConfig.mWrite_File()
              kcConfig.Dispose()

              Dim sKitManFullFileName As String = pKitManAppFullFileName()

              If (oTools.pCheck_File_Exists(sKitManFullFileName)) Then
                ' After a start, End exits this program. On every error path the form stays open
                ' for another choice.
                System.Diagnostics.Process.Start(sKitManFullFileName)
                End
              Else
                oTools.mError("KitMan Select", "Unable to find KitMan Application: " & vbLf & sKitManFullFileName, MsgBoxStyle.Exclamation)
              End If
            Else
              oTools.mError("KitMan Select", "Unable to find the KitMan Application Directory: " & vbLf & saValueArr(0), MsgBoxStyle.Exclamation)
            End If
          Else
            oTools.mError("KitMan Select", "No KitMan application directory has been set", MsgBoxStyle.Exclamation)
          End If
          ' Stops at the first matching name, so a later line with the same name is never used.
          Exit For
        End If
      Next iLoopCounter
    End If


  End Sub

  Private Sub mRead_DBList()
    Dim saFileContents() As String
    Dim iLoopCounter As Integer
    Dim sDBName As String
    Dim bPopulate As Boolean


    cboDatabase.Items.Clear()

    If oTools.pCheck_File_Exists(sDBListFullFileName) Then
      saFileContents = oTools.pRead_File(sDBListFullFileName)

      For iLoopCounter = 0 To UBound(saFileContents) - 1
        ' Shows only the part before the first "|". A line without one makes IndexOf return -1,
        ' and Substring then throws.
        sDBName = saFileContents(iLoopCounter).Substring(0, saFileContents(iLoopCounter).IndexOf("|"))

        cboDatabase.Items.Add(sDBName)
      Next iLoopCounter
      bPopulate = True
    Else
      bPopulate = False
    End If

    ' The combo and Okay are enabled whenever the file exists, even if it lists no names.
    If bPopulate Then
      cboDatabase.Enabled = True
      butOkay.Enabled = True
    Else
      cboDatabase.Enabled = False
      butOkay.Enabled = False
    End If

  End Sub

  Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
    Dim saProtectArr() As String = oTools.pGet_Ini_Values("kitmanselect.ini", "ProtectDBList")
    Dim saPasswordArr() As String = oTools.pGet_Ini_Values("kitmanselect.ini", "ProtectDBListPassword")

    ' Unless both settings are there and the flag is True, the list editor opens without a
    ' password. The flag throws InvalidCastException unless it converts to Boolean, such as
    ' "True" or "False".
    If (Not IsNothing(saProtectArr)) AndAlso (Not IsNothing(saPasswordArr)) AndAlso (CType(saProtectArr(0), Boolean)) Then
      Dim sPassword As String

      sPassword = oTools.pGet_Password("Password Required", "Please enter the required password:", "*")

      ' An empty entry does nothing. Otherwise the typed text must equal the decrypted stored
      ' password.
      If sPassword <> "" Then
        If sPassword = oTools.pDecrypt_String(saPasswordArr(0)) Then
          Dim myCreateIni As New frmCreateIni

          myCreateIni.ShowDialog()
          ' Re-read so that names added or removed in the editor appear in the combo.
          mRead_DBList()
        Else
          MessageBox.Show("Incorrect password - access denied", "Incorrect Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
      End If
    Else
      Dim myCreateIni As New frmCreateIni

      myCreateIni.ShowDialog()
      mRead_DBList()
    End If
  End Sub

  Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    ' Drops the shared tools reference when the form closes.
    oTools = Nothing
  End Sub

  Private Sub picConfig_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picConfig.DoubleClick
    Dim saProtectArr() As String = oTools.pGet_Ini_Values("kitmanselect.ini", "ProtectConfig")
    Dim saPasswordArr() As String = oTools.pGet_Ini_Values("kitmanselect.ini", "ProtectConfigPassword")

    ' Same gating as Label1_DoubleClick, but using the ProtectConfig keys.
    If (Not IsNothing(saProtectArr)) AndAlso (Not IsNothing(saPasswordArr)) AndAlso (CType(saProtectArr(0), Boolean)) Then
      Dim sPassword As String

      sPassword = oTools.pGet_Password("Password Required", "Please enter the required password:", "*")

      If sPassword <> "" Then
        If sPassword = oTools.pDecrypt_String(saPasswordArr(0)) Then
          ' The config trigger is hidden once used and only reappears after a double-click on the
          ' client logo.
          picConfig.Visible = False
          Dim frmMyConfig As New frmConfig
          frmMyConfig.ShowDialog()
          mRead_DBList()
        Else
          MessageBox.Show("Incorrect password - access denied", "Incorrect Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
      End If
    Else
      picConfig.Visible = False
      Dim frmMyConfig As New frmConfig
      frmMyConfig.ShowDialog()
      mRead_DBList()
    End If
  End Sub

  Private Sub picClientLogo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClientLogo.DoubleClick
    picConfig.Visible = True
  End Sub

#End Region

End Class
