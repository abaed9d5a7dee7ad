''' <summary>
''' Starts the program by running the message loop on a new LoginForm.
''' </summary>
Module Program
    Sub Main()
        Application.Run(New LoginForm())
    End Sub
End Module
