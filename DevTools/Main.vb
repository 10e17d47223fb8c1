''' <summary>
''' Shared slot that frmPassword clears on load and fills on OK.
''' </summary>
Module Main

    Friend ReturnedPassword As String

End Module
