Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Under Mono a message box or a modal dialog is a managed Form: these helpers find one by its
''' title while it is shown, and find a form's controls by name, since they are Friend.
''' </summary>
Friend Module DialogAnswers

    ''' <summary>
    ''' Starts a timer on this thread that waits for a shown form titled sTitle, hands it to
    ''' oAnswer once and stops. Start it before the call that shows the dialog modally. After five
    ''' seconds it gives up and closes the modal dialogs that are open instead, so that a test that
    ''' meets another dialog fails instead of waiting for ever.
    ''' </summary>
    Friend Function pAnswerDialog(ByVal sTitle As String, ByVal oAnswer As Action(Of Form)) As Timer
        Dim oTimer As New Timer With {.Interval = 50}
        Dim iTicks As Integer = 0
        AddHandler oTimer.Tick,
            Sub()
                iTicks += 1
                For Each oForm As Form In Application.OpenForms
                    If oForm.Text = sTitle AndAlso oForm.Visible Then
                        oTimer.Stop()
                        oAnswer(oForm)
                        Exit Sub
                    End If
                Next
                If iTicks = 100 Then
                    oTimer.Stop()
                    For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        If oForm.Modal Then oForm.Close()
                    Next
                End If
            End Sub
        oTimer.Start()
        Return oTimer
    End Function

    ''' <summary>
    ''' Closes the next message box titled sTitle, adding its text to saSeen. Mono's MessageBox
    ''' keeps the text in a private field.
    ''' </summary>
    Friend Function pCloseMessage(ByVal sTitle As String, ByVal saSeen As List(Of String)) As Timer
        Return pAnswerDialog(sTitle,
            Sub(oBox)
                saSeen.Add(oBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oBox))
                oBox.Close()
            End Sub)
    End Function

    Friend Function pFind(Of T As Control)(ByVal oParent As Control, ByVal sName As String) As T
        Return CType(oParent.Controls.Find(sName, True)(0), T)
    End Function

    Friend Sub mClick(ByVal oParent As Control, ByVal sName As String)
        pFind(Of Button)(oParent, sName).PerformClick()
    End Sub

    ''' <summary>
    ''' Raises a control's DoubleClick as a double-click of the mouse does.
    ''' </summary>
    Friend Sub mDoubleClick(ByVal oParent As Control, ByVal sName As String)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pFind(Of Control)(oParent, sName), {EventArgs.Empty})
    End Sub

End Module
