Imports System.IO
Imports System.Reflection

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: the working folder that scripts/test.sh prepares as the start command does (a copy
''' of the shipped data behind a link "C:", with the download server stand-in that the script starts),
''' and one UI thread on which every test body runs, so that the parts' timers and events work as in
''' the program.
''' </summary>
Public Module Ayuda
    Public ReadOnly Raiz As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Ayuda).Assembly.Location), "../../../.."))
    Public ReadOnly Trabajo As String = Environment.GetEnvironmentVariable("VCHERRY_TRABAJO")
    Public ReadOnly Datos As String = Trabajo & "/disco/MelraTix/VCherry"
    Public ReadOnly Documentos As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/VCherry"
    Private ReadOnly Pendientes As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly Hilo As Threading.Thread

    Sub New()
        Environment.CurrentDirectory = Trabajo
        ' The UI thread takes each test body from a timer of its own, so that the bodies run in the
        ' thread's own context, where the parts' default instances (My.Forms) live, as in the program.
        ' The thread touches no field of this module, which is still being initialised.
        Dim Cola As Concurrent.BlockingCollection(Of Action) = Pendientes
        Hilo = New Threading.Thread(Sub()
                                        Dim Reloj As New Timer With {.Interval = 10}
                                        AddHandler Reloj.Tick, Sub()
                                                                   Dim Cuerpo As Action = Nothing
                                                                   If Cola.TryTake(Cuerpo) Then Cuerpo()
                                                               End Sub
                                        Reloj.Start()
                                        Application.Run()
                                    End Sub)
        Hilo.SetApartmentState(Threading.ApartmentState.STA)
        Hilo.IsBackground = True
        Hilo.Start()
    End Sub

    ''' <summary>Runs a test body on the UI thread and rethrows what it threw.</summary>
    Public Sub EnUI(Cuerpo As Action)
        Dim Fallo As Exception = Nothing
        Dim Hecho As New Threading.ManualResetEventSlim(False)
        Pendientes.Add(Sub()
                           Try
                               Cuerpo()
                           Catch ex As Exception
                               Fallo = ex
                           Finally
                               Hecho.Set()
                           End Try
                       End Sub)
        Hecho.Wait()
        If Fallo IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Fallo).Throw()
    End Sub

    ''' <summary>Lets the UI thread work (timers, downloads) until the condition holds or time runs out.</summary>
    Public Function Espera(Condicion As Func(Of Boolean), Optional Segundos As Double = 15) As Boolean
        Dim Limite As DateTime = DateTime.Now.AddSeconds(Segundos)
        Do Until Condicion() OrElse DateTime.Now > Limite
            Application.DoEvents()
            Threading.Thread.Sleep(15)
        Loop
        Return Condicion()
    End Function

    Public Function IniciaServidor(Carpeta As String, Puerto As Integer) As Process
        Dim Servidor As Process = Process.Start(New ProcessStartInfo("python3", "-m http.server " & Puerto & " --bind 127.0.0.1 --directory """ & Carpeta & """") With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        Dim Cliente As New Net.WebClient()
        Dim Limite As DateTime = DateTime.Now.AddSeconds(10)
        Do
            Try
                Cliente.DownloadString("http://127.0.0.1:" & Puerto & "/")
                Exit Do
            Catch ex As Net.WebException When DateTime.Now < Limite
                Threading.Thread.Sleep(100)
            End Try
        Loop
        Return Servidor
    End Function

    ''' <summary>Ends a process that a test started, by its id, and waits for its end.</summary>
    Public Sub TerminaProceso(Proceso As Process)
        Process.Start("kill", Proceso.Id.ToString()).WaitForExit()
        Proceso.WaitForExit()
    End Sub

    ''' <summary>
    ''' After the last test, while the working folder is still the prepared one: closes the program's
    ''' windows (the main window saves its settings as it closes) and ends the UI thread.
    ''' </summary>
    Public Sub TerminaEjecucion()
        EnUI(Sub()
                 For Each Abierta As Form In Application.OpenForms.Cast(Of Form).ToArray()
                     Abierta.Close()
                 Next
                 Application.ExitThread()
             End Sub)
        Hilo.Join()
    End Sub

    ''' <summary>A control of a part, found by the name its designer gives it.</summary>
    Public Function Busca(Of T As Control)(Padre As Control, Nombre As String) As T
        Return CType(Padre.Controls.Find(Nombre, True)(0), T)
    End Function

    ''' <summary>Raises a control's event the way user input does, through its protected On... method.</summary>
    Public Sub Dispara(Elemento As Control, Metodo As String, Argumentos As EventArgs)
        Dim Info As MethodInfo = Elemento.GetType().GetMethod(Metodo, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {Argumentos.GetType()}, Nothing)
        Info.Invoke(Elemento, New Object() {Argumentos})
    End Sub

    Public Sub Clic(Elemento As Control)
        Dispara(Elemento, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub Tecla(Elemento As Control, Clave As Keys)
        Dispara(Elemento, "OnKeyDown", New KeyEventArgs(Clave))
    End Sub

    ''' <summary>While a modal dialog runs, does what the user would do in it once it is open.</summary>
    Public Sub AlAbrirseDialogo(Abierto As Func(Of Form, Boolean), Accion As Action(Of Form))
        Dim Reloj As New Timer With {.Interval = 50}
        AddHandler Reloj.Tick, Sub()
                                   For Each Ventana As Form In Application.OpenForms
                                       If Ventana.Visible AndAlso Abierto(Ventana) Then
                                           Reloj.Stop()
                                           Accion(Ventana)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Reloj.Start()
    End Sub

    ''' <summary>Puts the shipped data back in the working folder.</summary>
    Public Sub RestauraDatos()
        My.Computer.FileSystem.CopyDirectory(Raiz & "/src/VCherry/MelraTix/VCherry", Datos, True)
    End Sub

    Public Sub CopiaCancion(Numero As Integer)
        My.Computer.FileSystem.CreateDirectory(Documentos & "/Canciones")
        File.Copy(Raiz & "/stubs/servidor/media/sjjm_S_" & Numero & "_r720p.mp4", Documentos & "/Canciones/sjjm_S_" & Numero & "_r720p.mp4", True)
    End Sub

    Public Function Multimedia() As SndScrVry.FormMultimedia
        Return Application.OpenForms.OfType(Of SndScrVry.FormMultimedia)().First()
    End Function

    Public Function Reproductor() As AxWMPLib.AxWindowsMediaPlayer
        Return Busca(Of AxWMPLib.AxWindowsMediaPlayer)(Multimedia(), "AxWindowsMediaPlayer1")
    End Function

    ''' <summary>The main window as the program runs it (its default instance), shown and started.</summary>
    Public Function Ventana() As Global.VCherry.Principal
        Dim Principal As Global.VCherry.Principal = Global.VCherry.My.MyProject.Forms.Principal
        If Not Principal.Visible Then
            Principal.Show()
            Espera(Function() Principal.TIEMPO_USO.Enabled)
        End If
        Return Principal
    End Function
End Module

''' <summary>
''' Every test class belongs to this one collection, whose fixture is disposed after its last test,
''' so that the run ends by itself with the program's windows closed.
''' </summary>
<Xunit.CollectionDefinition("Programa")>
Public Class Programa
    Implements Xunit.ICollectionFixture(Of FinDeEjecucion)
End Class

Public Class FinDeEjecucion
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        TerminaEjecucion()
    End Sub
End Class
