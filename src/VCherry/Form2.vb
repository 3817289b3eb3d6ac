''' <summary>
''' Import songs: the chosen song files (sjjm_S_N_r720p.mp4 videos and sjjm_S_N.mp3 audios) are
''' copied into DirectorioCanciones, which the caller sets before ShowDialog.
''' </summary>
Public Class Form2
    Public DirectorioCanciones As String

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ListBox1.Items.AddRange(OpenFileDialog1.FileNames)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ListBox1.Items.Count = 0 Then
            MuestraMensaje("Importar canciones", "No se seleccionó ninguna canción. No se copió ningún archivo.")
        Else
            For Each Archivo As String In ListBox1.Items
                My.Computer.FileSystem.CopyFile(Archivo, DirectorioCanciones & "/" & IO.Path.GetFileName(Archivo), True)
            Next
            MuestraMensaje("Importar canciones", "Se copiaron " & ListBox1.Items.Count & " archivos en << " & DirectorioCanciones & " >>.")
        End If
        ListBox1.Items.Clear()
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ListBox1.Items.Clear()
        Close()
    End Sub
End Class
