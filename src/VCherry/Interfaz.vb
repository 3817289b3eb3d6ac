Module Interfaz
    ''' <summary>
    ''' Shows a message at the foot of the main window; TiempoMensaje hides it again.
    ''' </summary>
    Sub MuestraMensaje(Titulo As String, Mensaje As String)
        Principal.Label11.Text = Titulo
        Principal.Label12.Text = Mensaje
        Principal.Panel4.Visible = True
        Principal.TiempoMensaje.Stop()
        Principal.TiempoMensaje.Start()
    End Sub

    ''' <summary>
    ''' Recolours the main window's own bars and buttons and every part it holds.
    ''' </summary>
    Sub CambiaColorElementosInterfazGrafica(Color As Color)
        With Principal
            For Each Elemento As Control In New Control() {.Panel2, .Panel3, .Panel4, .Button1, .Button2, .Button3, .Button4, .Button5, .Button6,
                                                          .Button7, .Button8, .Button9, .Button10, .Button11, .BtMin, .BtMax, .BtClose}
                Elemento.BackColor = Color
            Next
            .ExploradorArchivos1.CambiaColor(Color)
            .VistaPrevia1.ColorTema = Color
            .ControlCanciones1.ColorTema = Color
            .ControlMultimedia1.ColorTema(Color)
            .CentroDescargas1.ColorTema = Color
        End With
    End Sub
End Module
