' Edits the data source list file named by the shared sDBListFullFileName, which holds one
' "name|folder" entry per line, through a list box. The list is loaded from the file when the form
' loads and changed in memory by Add and Remove. It is written back only on Okay, and Cancel
' discards the changes. Okay with an empty list deletes the file instead of writing it. The shared
' oTools and sDBListFullFileName must be set before the form opens.
Imports System

Public Class frmCreateIni
  Inherits System.Windows.Forms.Form

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

  Private Sub mRead_DBList()
    Dim saFileContents() As String
    Dim iLoopCounter As Integer

    ' Clearing first means that a reload after the file is deleted leaves the list empty rather
    ' than stale.
    lstDatabase.Items.Clear()

    If oTools.pCheck_File_Exists(sDBListFullFileName) Then
      saFileContents = oTools.pRead_File(sDBListFullFileName)

      For iLoopCounter = 0 To UBound(saFileContents) - 1
        lstDatabase.Items.Add(saFileContents(iLoopCounter))
      Next iLoopCounter
    End If
    mCheckButtonsEnabled()
  End Sub

  Private Sub frmCreateIni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    mRead_DBList()
  End Sub

  Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
    Me.Close()
  End Sub

  Private Sub butOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOkay.Click
    ' With no items this declares an empty array with an upper bound of -1, so the declaration
    ' cannot fail. The Count check below then takes the delete path.
    Dim saFileContents(lstDatabase.Items.Count - 1) As String
    Dim iLoopCounter As Integer

    If lstDatabase.Items.Count > 0 Then
      For iLoopCounter = 0 To (lstDatabase.Items.Count - 1)
        saFileContents(iLoopCounter) = lstDatabase.Items.Item(iLoopCounter)
      Next iLoopCounter
      ' Overwrites the whole file with the entries in their displayed order.
      oTools.mWrite_File(sDBListFullFileName, saFileContents)
    Else
      If oTools.pCheck_File_Exists(sDBListFullFileName) Then
        oTools.mDelete_File(sDBListFullFileName)
      End If
    End If
    Me.Close()
  End Sub

  Private Sub butAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAdd.Click
    Dim sFolder As String

    If (txtName.Text <> "") Then
      sFolder = oTools.pGet_Folder("")
      If sFolder <> "" Then
        ' The entry is the typed name, a pipe, then the chosen folder. For example, "Main" and
        ' "C:\Data" give "Main|C:\Data", which is the form frmMain splits on the first "|". An
        ' empty folder result adds nothing and keeps the typed name.
        lstDatabase.Items.Add(txtName.Text & "|" & sFolder)
        txtName.Text = ""
      End If
    Else
      MessageBox.Show("Enter data source name", "Name Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If
    mCheckButtonsEnabled()
  End Sub

  Private Sub butRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRemove.Click
    Dim iLoopCounter As Integer

    ' Walks backwards so that RemoveAt only shifts items already visited. With items 0 to 3 and
    ' items 1 and 2 selected, item 2 is removed first and then item 1, leaving the former items 0
    ' and 3.
    For iLoopCounter = lstDatabase.Items.Count - 1 To 0 Step -1
      If lstDatabase.GetSelected(iLoopCounter) Then
        lstDatabase.Items.RemoveAt(iLoopCounter)
      End If
    Next iLoopCounter

    mCheckButtonsEnabled()
  End Sub

  ''' <summary>
  ''' Remove and Delete File can be used only while the list holds at least one entry.
  ''' </summary>
  Private Sub mCheckButtonsEnabled()
    If lstDatabase.Items.Count = 0 Then
      butRemove.Enabled = False
      butDeleteFile.Enabled = False
    Else
      butRemove.Enabled = True
      butDeleteFile.Enabled = True
    End If
  End Sub

  Private Sub butDeleteFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butDeleteFile.Click
    If MessageBox.Show("Are you sure you want to delete the ini file?", "Delete INI File?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
      ' Deletes the file on disk at once, without waiting for Okay, then reloads the list so it
      ' matches what is left.
      oTools.mDelete_File(sDBListFullFileName)
      mRead_DBList()
    End If
  End Sub
End Class
