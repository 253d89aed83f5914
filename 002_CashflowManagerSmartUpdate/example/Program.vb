''' <summary>
''' Starts the client's main form.
''' </summary>
Module Program
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New frmMain)
    End Sub
End Module
