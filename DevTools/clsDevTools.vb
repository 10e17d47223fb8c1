Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' File, ini, encryption and dialog helpers shared by every part.
''' </summary>
Public Class clsDevTools

    ''' <summary>
    ''' The key and vector of the cipher behind pEncrypt_String and pDecrypt_String. Changing either
    ''' makes every password already stored in an ini file unreadable.
    ''' </summary>
    Private Shared ReadOnly CIPHER_KEY As Byte() = {&H4B, &H69, &H74, &H4D, &H61, &H6E, &H53, &H65, &H6C, &H65, &H63, &H74, &H44, &H65, &H76, &H54}
    Private Shared ReadOnly CIPHER_IV As Byte() = {&H54, &H6F, &H6F, &H6C, &H73, &H20, &H49, &H6E, &H69, &H20, &H56, &H61, &H6C, &H75, &H65, &H73}

    ''' <summary>
    ''' The path with one "\" at its end, added only where it is missing.
    ''' </summary>
    Public Function pMaybe_Add_Slash(ByVal sPath As String) As String
        If Right(sPath, 1) = "\" Then
            Return sPath
        End If
        Return sPath & "\"
    End Function

    Public Function pCheck_File_Exists(ByVal sFile As String) As Boolean
        Return File.Exists(sFile)
    End Function

    Public Function pCheck_Folder_Exists(ByVal sFolder As String) As Boolean
        Return Directory.Exists(sFolder)
    End Function

    ''' <summary>
    ''' Every line of the file, then one empty element, so callers stop one short of UBound. A
    ''' missing file gives an empty array, UBound -1.
    ''' </summary>
    Public Function pRead_File(ByVal sFile As String) As String()
        Dim saLines() As String

        If Not pCheck_File_Exists(sFile) Then
            Return New String() {}
        End If
        saLines = File.ReadAllLines(sFile)
        ReDim Preserve saLines(saLines.Length)
        saLines(UBound(saLines)) = ""
        Return saLines
    End Function

    ''' <summary>
    ''' Replaces the file with the elements joined by line breaks. A trailing empty element, as
    ''' pRead_File gives, ends the last line, so a read followed by a write keeps the lines as they
    ''' were.
    ''' </summary>
    Public Sub mWrite_File(ByVal sFile As String, ByVal saLines() As String)
        File.WriteAllText(sFile, String.Join(vbCrLf, saLines))
    End Sub

    Public Sub mDelete_File(ByVal sFile As String)
        File.Delete(sFile)
    End Sub

    ''' <summary>
    ''' The flag line of a key in an ini file laid out as flag lines, each followed by its values.
    ''' </summary>
    Public Function pIni_Flag(ByVal sName As String) As String
        Return "[" & sName & "]"
    End Function

    ''' <summary>
    ''' The value lines that follow the key's flag line, up to the next flag line, blank lines not
    ''' counted. Nothing where the file is missing, the flag is absent or it has no value line.
    ''' </summary>
    Public Function pGet_Ini_Values(ByVal sFile As String, ByVal sName As String) As String()
        Dim saLines() As String = pRead_File(sFile)
        Dim oValues As New List(Of String)
        Dim i As Integer = Array.IndexOf(saLines, pIni_Flag(sName))

        If i < 0 Then
            Return Nothing
        End If
        For i = i + 1 To UBound(saLines)
            If Left(saLines(i), 1) = "[" Then
                Exit For
            End If
            If saLines(i) <> "" Then
                oValues.Add(saLines(i))
            End If
        Next
        If oValues.Count = 0 Then
            Return Nothing
        End If
        Return oValues.ToArray()
    End Function

    ''' <summary>
    ''' Encrypts the text into one Base64 line, which never begins with "[". "" gives "".
    ''' </summary>
    Public Function pEncrypt_String(ByVal sText As String) As String
        If sText = "" Then
            Return ""
        End If
        Return Convert.ToBase64String(pRun_Cipher(True, Text.Encoding.UTF8.GetBytes(sText)))
    End Function

    ''' <summary>
    ''' The text that pEncrypt_String encrypted. "" gives "".
    ''' </summary>
    Public Function pDecrypt_String(ByVal sText As String) As String
        If sText = "" Then
            Return ""
        End If
        Return Text.Encoding.UTF8.GetString(pRun_Cipher(False, Convert.FromBase64String(sText)))
    End Function

    Private Function pRun_Cipher(ByVal bEncrypt As Boolean, ByVal baInput() As Byte) As Byte()
        Using oCipher As Aes = Aes.Create()
            Dim oTransform As ICryptoTransform
            If bEncrypt Then
                oTransform = oCipher.CreateEncryptor(CIPHER_KEY, CIPHER_IV)
            Else
                oTransform = oCipher.CreateDecryptor(CIPHER_KEY, CIPHER_IV)
            End If
            Using oTransform
                Return oTransform.TransformFinalBlock(baInput, 0, baInput.Length)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Shows frmPassword modally and returns what it left in ReturnedPassword, "" after Cancel.
    ''' </summary>
    Public Function pGet_Password(ByVal sTitle As String, ByVal sMessage As String, ByVal sPasswordChar As Char) As String
        Using oForm As New frmPassword
            oForm.Text = sTitle
            oForm.labelMessage.Text = sMessage
            oForm.txtPassword.PasswordChar = sPasswordChar
            oForm.ShowDialog()
        End Using
        Return ReturnedPassword
    End Function

    ''' <summary>
    ''' The folder chosen in a folder browser opened at sStartFolder, or sStartFolder on Cancel.
    ''' </summary>
    Public Function pGet_Folder(ByVal sStartFolder As String) As String
        Using oDialog As New FolderBrowserDialog
            oDialog.SelectedPath = sStartFolder
            If oDialog.ShowDialog() = DialogResult.OK Then
                Return oDialog.SelectedPath
            End If
        End Using
        Return sStartFolder
    End Function

    ''' <summary>
    ''' The full name of the file chosen in an open-file dialog, or "" on Cancel.
    ''' </summary>
    Public Function pGet_File(ByVal sStartFile As String) As String
        Using oDialog As New OpenFileDialog
            oDialog.FileName = sStartFile
            If oDialog.ShowDialog() = DialogResult.OK Then
                Return oDialog.FileName
            End If
        End Using
        Return ""
    End Function

    Public Sub mError(ByVal sTitle As String, ByVal sMessage As String, ByVal iStyle As MsgBoxStyle)
        MsgBox(sMessage, iStyle, sTitle)
    End Sub

End Class
