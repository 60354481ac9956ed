' Stand-in for the maker's UtilidadesNet.IdiomasNet (no registry serves it): translates the texts
' of a form with the table Traducciones of the data file, which holds them in the program's
' language. A text with no translation stays.
Imports System.Data.OleDb

Namespace Global.UtilidadesNet

    Public Class IdiomasNet

        Public Sub TraducirFormulario(ByVal conexion As OleDbConnection, ByVal formulario As Form)
            Dim traducciones As New Dictionary(Of String, String)
            For Each fila As DataRow In New ConexionNet(conexion).ConsultaBD_DataTable("select texto, traduccion from Traducciones").Rows
                traducciones(fila("texto")) = fila("traduccion")
            Next
            Traducir(formulario, traducciones)
        End Sub

        Private Sub Traducir(ByVal control As Control, ByVal traducciones As Dictionary(Of String, String))
            If traducciones.ContainsKey(control.Text) Then control.Text = traducciones(control.Text)
            For Each hijo As Control In control.Controls
                Traducir(hijo, traducciones)
            Next
        End Sub
    End Class

End Namespace
