' Stand-in for VCherry's updater program. It installs nothing: it shows that it was started, and
' writes UpdateApp.log beside itself so that the start can be checked.
Module UpdateApp
    Sub Main()
        Dim Carpeta As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        IO.File.AppendAllText(IO.Path.Combine(Carpeta, "UpdateApp.log"), "Actualizador iniciado " & DateTime.Now.ToString("s") & Environment.NewLine)
        MessageBox.Show("El actualizador de VCherry se ha iniciado.", "Actualizar VCherry")
    End Sub
End Module
