''' <summary>
''' Starts the program by showing the kennel name form as a modal dialog.
''' </summary>
Module Startup

    <STAThread()> _
    Sub main()
        Dim frmName As New frmName
        ' ShowDialog blocks until the form closes, and then main returns.
        frmName.ShowDialog()

    End Sub

End Module
