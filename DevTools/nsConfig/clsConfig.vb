Namespace nsConfig
''' <summary>
''' Holds the whole file as an array of lines. Lookups scan it from the top and ignore section
''' headers, so the first matching name in any section wins.
''' </summary>
Public Class clsConfig
    Implements IDisposable

    ''' <summary>
    ''' As pRead_File gives it: the lines, then one empty element.
    ''' </summary>
    Friend sIniContents() As String = {""}
    Friend sFullFileName As String
    Friend oTools As New clsDevTools

    Friend Const CONTROL_HEAD_L As String = "["
    Friend Const CONTROL_HEAD_R As String = "]"
    Friend Const CONTROL_COMMENT As String = "#"
    Friend Const CONTROL_VAL_SEP As String = "="

    Friend Const LINE_HEADER As Integer = 1
    Friend Const LINE_COMMENT As Integer = 2
    Friend Const LINE_VALUE As Integer = 3

    Public Sub New(ByVal IniLocation As String, ByVal IniName As String)
        sFullFileName = oTools.pMaybe_Add_Slash(IniLocation) & IniName
        'If a file has been past in, then read it in.  Otherwise it's assumed 
        'that this is a new file for creation, so keep the array empty.
        If oTools.pCheck_File_Exists(sFullFileName) Then
            mRead_File()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTools = Nothing
    End Sub

    Public Sub mRead_File()
        sIniContents = oTools.pRead_File(sFullFileName)
    End Sub

    Public Sub mWrite_File()
        oTools.mWrite_File(sFullFileName, sIniContents)
    End Sub

    ''' <summary>
    ''' Replaces the name's line, or adds one for a name not yet in the file, such as a new file.
    ''' The line written always uses a bare "=".
    ''' </summary>
    Public Sub mSet_Value(ByVal ValueName As String, ByVal Value As String)
        Dim i As Short

        If ValueName <> "" Then
            For i = 0 To sIniContents.GetUpperBound(0)
                If sIniContents(i) <> "" Then
                    If pLine_Type(sIniContents(i)) = LINE_VALUE Then
                        If pGet_Value_Name(sIniContents(i)) = ValueName Then
                            sIniContents(i) = ValueName & "=" & Value
                            Exit For
                        End If
                    End If
                End If
            Next
            ' Not found: the line goes in last, before the empty element that ends the array.
            If i > sIniContents.GetUpperBound(0) Then
                ReDim Preserve sIniContents(i)
                sIniContents(i - 1) = ValueName & "=" & Value
                sIniContents(i) = ""
            End If
        Else
            MessageBox.Show("ValueName passed is blank - unable to proceed", "Incorrect ValueName", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing when no line matches. Everything after the first "=" is kept, so "Logon
    ''' Status=1" gives "1": "=" is at 13, and 14 - 13 leaves 1 character.
    ''' </summary>
    Public Function pGet_Value(ByVal ValueName As String) As String
        Dim i, j As Short

        If ValueName <> "" Then
            For i = 0 To sIniContents.GetUpperBound(0)
                If sIniContents(i) <> "" Then
                    If pLine_Type(sIniContents(i)) = LINE_VALUE Then
                        If pGet_Value_Name(sIniContents(i)) = ValueName Then
                            j = InStr(1, sIniContents(i), CONTROL_VAL_SEP)
                            pGet_Value = Right(sIniContents(i), Len(sIniContents(i)) - j)
                            Exit For
                        End If
                    End If
                End If
            Next
        Else
            MessageBox.Show("ValueName passed is blank - unable to proceed", "Incorrect ValueName", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            pGet_Value = ""
        End If

    End Function


    'PRIVATE functions
    Private Function pLine_Type(ByVal Line As String) As Integer
        Dim sFirstChar As String
        If Line = "" Then
            pLine_Type = 0
        Else
            ' Only the first character decides, so an indented "[" or "#" line counts as a value
            ' line.
            sFirstChar = Left(Line, 1)
            If sFirstChar = CONTROL_HEAD_L Then
                pLine_Type = LINE_HEADER
            ElseIf sFirstChar = CONTROL_COMMENT Then
                pLine_Type = LINE_COMMENT
            Else
                pLine_Type = LINE_VALUE
            End If
        End If
    End Function

    Private Function pGet_Value_Name(ByVal Line As String) As String
        Dim i As Integer
        i = InStr(1, Line, CONTROL_VAL_SEP)
        ' A line without "=" names nothing, so it gives "". The name is not trimmed, so
        ' "Name = x" yields the name "Name ".
        pGet_Value_Name = Left(Line, Math.Max(i - 1, 0))
    End Function

End Class
End Namespace
