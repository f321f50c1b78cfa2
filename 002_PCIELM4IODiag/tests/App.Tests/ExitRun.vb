''' <summary>
''' The EXIT test's own process: shows the form as the program does and clicks EXIT once it is up.
''' EXIT ends the process with code 0; code 1 tells that the form closed without ending it.
''' </summary>
Module ExitRun
    Sub Main()
        Dim form As New PCIELM4_IO_Diag.frm_Diag()
        AddHandler form.Shown, Sub() Find(Of Button)(form, "cmdExit").PerformClick()
        Application.Run(form)
        Environment.Exit(1)
    End Sub
End Module
