' A form for editing a file as a list of lines. Whenever both the file name and the folder boxes
' are non-empty and the joined path exists, mRead_File replaces the list with that file's lines.
' Entries are added from the content box, removed by selection, and can be encrypted or decrypted
' through clsDevTools; Okay writes them back in list order. mCheckButtonsEnabled runs after every
' list change to keep Okay, Remove and Delete disabled while the list is empty. IniFileName and
' IniFilePath are read only in Load, so they must be set before the form is shown.
Imports VB = Microsoft.VisualBasic
Public Class frmIniWriter
    Dim sIniFileName As String
    Dim sIniFilePath As String

    Public Property IniFileName() As String
        Get
            Return sIniFileName
        End Get
        Set(ByVal Value As String)
            sIniFileName = Value
        End Set
    End Property

    Public Property IniFilePath() As String
        Get
            Return sIniFilePath
        End Get
        Set(ByVal Value As String)
            sIniFilePath = Value
        End Set
    End Property

    Private Sub btnWriteFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            btnWriteFolder.Click
        Dim oDev As New clsDevTools
        ' Setting Text raises txtIniFileLocation_TextChanged, so a file loads at once if a name is
        ' already present. ReadOnly stops typing but not later changes made by btnGetFile.
        Me.txtIniFileLocation.Text = oDev.pGet_Folder("")
        Me.txtIniFileLocation.ReadOnly = True
        oDev = Nothing
    End Sub

    ''' <summary>
    ''' Empty text is ignored and duplicates are allowed. SelectAll leaves the text selected so the
    ''' next typed entry replaces it.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Me.txtContent.Text <> "" Then
            Me.lstContents.Items.Add(Me.txtContent.Text)
        End If
        Me.txtContent.SelectAll()
        mCheckButtonsEnabled()
    End Sub

    ''' <summary>
    ''' Mirrors txtIniFileLocation_TextChanged so the file loads whichever box completes the path
    ''' last. Every keystroke that happens to match an existing file reloads the list and discards
    ''' unsaved entries.
    ''' </summary>
    Private Sub txtIniFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIniFileName.TextChanged
        Dim oDevTools As New clsDevTools
        If Me.txtIniFileLocation.Text <> "" Then
            Dim sFullFileName As String = oDevTools.pMaybe_Add_Slash(Me.txtIniFileLocation.Text) & Me.txtIniFileName.Text
            If oDevTools.pCheck_File_Exists(sFullFileName) Then
                mRead_File(sFullFileName)
            End If
        End If
        oDevTools = Nothing
    End Sub

    Private Sub txtIniFileLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIniFileLocation.TextChanged
        Dim oDevTools As New clsDevTools
        If Me.txtIniFileName.Text <> "" Then
            Dim sFullFileName As String = oDevTools.pMaybe_Add_Slash(Me.txtIniFileLocation.Text) & Me.txtIniFileName.Text
            If oDevTools.pCheck_File_Exists(sFullFileName) Then
                mRead_File(sFullFileName)
            End If
        End If
        oDevTools = Nothing
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Walks from the last index down so RemoveAt never shifts an unvisited item. For example,
        ' with items 1 and 2 selected, removing 2 first leaves item 1 at index 1.
        For i As Integer = Me.lstContents.Items.Count - 1 To 0 Step -1
            If Me.lstContents.GetSelected(i) = True Then
                Me.lstContents.Items.RemoveAt(i)
            End If
        Next
        mCheckButtonsEnabled()
    End Sub

    Private Sub mCheckButtonsEnabled()
        If Me.lstContents.Items.Count = 0 Then
            Me.btnOkay.Enabled = False
            Me.btnRemove.Enabled = False
            Me.btnDelete.Enabled = False
        Else
            Me.btnOkay.Enabled = True
            Me.btnRemove.Enabled = True
            Me.btnDelete.Enabled = True
        End If
    End Sub

    Private Sub frmIniWriter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs first because the list starts empty. The name is set before the path, so when both
        ' are given, the path's TextChanged handler does the load.
        mCheckButtonsEnabled()
        If sIniFileName <> "" Then
            Me.txtIniFileName.Text = sIniFileName
        End If
        If sIniFilePath <> "" Then
            Me.txtIniFileLocation.Text = sIniFilePath
        End If
    End Sub

    ''' <summary>
    ''' Re-reading the same path after deleting refreshes the list from what pRead_File returns,
    ''' rather than clearing the list here. Delete is enabled only while the list has entries, even
    ''' though it acts on the file.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim oDevTools As New clsDevTools
        If Me.txtIniFileLocation.Text <> "" Then
            Dim sFullFileName As String = oDevTools.pMaybe_Add_Slash(Me.txtIniFileLocation.Text) & Me.txtIniFileName.Text
            oDevTools.mDelete_File(sFullFileName)
            mRead_File(sFullFileName)
        End If
        oDevTools = Nothing
    End Sub

    Private Sub mRead_File(ByVal sFullFileName)
        Dim oDevTools As New clsDevTools
        Dim sList() As String
        sList = oDevTools.pRead_File(sFullFileName)

        ' Clears first so the list is replaced by the file's lines, not appended to. Stops one
        ' short of UBound, as the last element returned by pRead_File is not a line of the file.
        Me.lstContents.Items.Clear()
        For i As Integer = 0 To UBound(sList) - 1
            Me.lstContents.Items.Add(sList(i))
        Next
        mCheckButtonsEnabled()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        Dim i As Integer
        Dim oDevTools As New clsDevTools
        Dim sFullFileName As String = oDevTools.pMaybe_Add_Slash(Me.txtIniFileLocation.Text) & Me.txtIniFileName.Text
        ' Okay is enabled only when the list is non-empty, so this array always has at least one
        ' element.
        Dim sList(Me.lstContents.Items.Count - 1) As String
        For i = 0 To Me.lstContents.Items.Count - 1
            sList(i) = Me.lstContents.Items(i)
        Next
        oDevTools.mWrite_File(sFullFileName, sList)
        ' Dispose ends the form after writing, while Cancel only calls Close.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Encrypts the content box in place; Add must still be used to put the result into the list.
    ''' </summary>
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        Dim oDevTools As New clsDevTools
        If Me.txtContent.Text <> "" Then
            Me.txtContent.Text = oDevTools.pEncrypt_String(Me.txtContent.Text)
        End If
        oDevTools = Nothing
    End Sub

    Private Sub lstContents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstContents.SelectedIndexChanged
    End Sub

    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        Dim i As Integer
        Dim oDevTools As New clsDevTools
        ' Only the first selected item is decrypted, into the content box; the list entry itself
        ' is unchanged.
        For i = 0 To Me.lstContents.Items.Count - 1
            If Me.lstContents.GetSelected(i) = True Then
                Me.txtContent.Text = oDevTools.pDecrypt_String(Me.lstContents.Items(i))
                Exit For
            End If
        Next
        oDevTools = Nothing
    End Sub

    Private Sub btnGetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFile.Click
        Dim oDevTools As New clsDevTools
        Dim sFullFileName As String = oDevTools.pGet_File("")
        Dim sFileName As String
        Dim sPath As String
        ' Splits at the last backslash. For example, "C:\cfg\app.ini" (14 chars) gives iIndex 6,
        ' so the name is the right 7 chars "app.ini" and the path is the left 7 chars "C:\cfg\".
        ' With no backslash, iIndex is -1, the whole string becomes the name and the path is
        ' empty.
        Dim iIndex As Integer = sFullFileName.LastIndexOf("\")

        sFileName = VB.Right(sFullFileName, sFullFileName.Length - (iIndex + 1))
        sPath = VB.Left(sFullFileName, iIndex + 1)
        Me.txtIniFileName.Text = sFileName
        Me.txtIniFileLocation.Text = sPath
    End Sub

    Private Sub lstContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstContents.Click
        ' Copies the first selected item into the content box for editing or decrypting; editing
        ' there does not alter the list until it is re-added.
        For i As Integer = 0 To Me.lstContents.Items.Count - 1
            If Me.lstContents.GetSelected(i) Then
                Me.txtContent.Text = Me.lstContents.Items(i)
                Exit For
            End If
        Next
    End Sub
End Class
