' Stand-in for the maker's Avisos library (no registry serves it): plain dialogs that say that
' the demo's limit of items is reached or that the licence has expired. Each closes with its button.
Imports System.Data.OleDb
Imports UtilidadesNet

Namespace Global.Avisos

    Public Class frmAviso
        Inherits Form

        Protected Sub New(ByVal mensaje As String)
            Dim etiqueta As New Label With {.Text = mensaje, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
            Dim boton As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            Controls.Add(etiqueta)
            Controls.Add(boton)
            AcceptButton = boton
            StartPosition = FormStartPosition.CenterScreen
        End Sub
    End Class

    Public Class frmAvisoLimite
        Inherits frmAviso

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal resizer As RedimensionarNet, ByVal idioma As String, ByVal tabla As String)
            MyBase.New("Se ha alcanzado el límite de elementos de " & tabla & " de la versión de demostración.")
        End Sub
    End Class

    Public Class frmModCaducado
        Inherits frmAviso

        Public Sub New(ByVal nombrePrograma As String, ByVal versionPrograma As String, ByVal rutaDatos As String, ByVal resizer As RedimensionarNet, ByVal icono As Icon)
            MyBase.New("La licencia de " & nombrePrograma & " " & versionPrograma & " ha caducado.")
        End Sub

        Public Sub New(ByVal conexion As OleDbConnection, ByVal colorFondo As Color, ByVal rutaDatos As String, ByVal resizer As RedimensionarNet, ByVal idioma As String)
            MyBase.New("La licencia ha caducado.")
            BackColor = colorFondo
        End Sub
    End Class

End Namespace
