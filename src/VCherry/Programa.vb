''' <summary>
''' The program's start: the main window that runs is the default instance Principal, which the
''' modules and Form2 reach by that name.
''' </summary>
Module Programa
    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(Principal)
    End Sub
End Module
