' Saves a form's size, location and window state to a small XML file and restores them from it.
' GuardaPosicionFormulario writes the file, and MueveFormularioAPosicion reads it back, so a save
' must come before any restore.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml

Public Class Posicion

    Public Shared Sub MueveFormularioAPosicion(ByRef Formulario As Form, ArchivoXMLDeConfiguracion As String)
        Dim posX As Integer
        Dim posY As Integer
        Dim alto As Integer
        Dim ancho As Integer
        Dim ModoVentana As Integer

        Dim doc As New Xml.XmlDocument
        Dim nodos As XmlNodeList

        ' With no resolver, loading never fetches external DTDs or entities.
        doc.XmlResolver = Nothing
        doc.Load(ArchivoXMLDeConfiguracion)
        ' If several Posicion elements exist, the loop keeps the last; with none, every value
        ' stays 0.
        nodos = CType(doc.GetElementsByTagName("Ventana").Item(0), Xml.XmlElement).GetElementsByTagName("Posicion")
        For Each x As XmlElement In nodos
            ancho = x.GetAttribute("Width")
            alto = x.GetAttribute("Height")
            posX = x.GetAttribute("LocX")
            posY = x.GetAttribute("LocY")
            ModoVentana = x.GetAttribute("ModoVentana")
        Next

        ' Only 0 (Normal) restores bounds; a saved 1 (Minimized) or 2 (Maximized) both reopen
        ' maximized.
        If ModoVentana = 0 Then
            ' Leaving Normal first makes Size and Location apply to the restored window.
            Formulario.WindowState = Windows.Forms.FormWindowState.Normal
            Formulario.Size = New Size(ancho, alto)
            Formulario.Location = New Point(posX, posY)
        Else
            Formulario.WindowState = Windows.Forms.FormWindowState.Maximized
        End If
    End Sub

    Public Shared Sub GuardaPosicionFormulario(ByRef Formulario As Form, ArchivoXMLDeConfiguracion As String)
        Dim ModoVentana As Integer
        Dim Cambiodelinea As String = vbCrLf

        ModoVentana = Formulario.WindowState

        Dim xml As String = "<?xml version=""1.0"" encoding=""utf-8""?>" & Cambiodelinea & _
                            "<Ventana>" & Cambiodelinea & _
                            "    <Posicion Width=""" & Formulario.Width & """ Height=""" & Formulario.Height & """ LocX=""" & _
                            Formulario.Location.X & """ LocY=""" & Formulario.Location.Y & """ ModoVentana=""" & ModoVentana & """/>" & Cambiodelinea
        xml = xml & "</Ventana>"

        ' False overwrites the whole file rather than appending.
        My.Computer.FileSystem.WriteAllText(ArchivoXMLDeConfiguracion, xml, False)

    End Sub

End Class
