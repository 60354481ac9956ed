' Stand-in for the maker's UtilidadesNet.ColorearNet (no registry serves it): one fixed colour
' scheme in place of the maker's schemes, and the painting of a form with it.
Imports System.Data.OleDb

Namespace Global.UtilidadesNet

    Public Class ColorearNet

        Public ReadOnly Property ObtenerColorPadre As Color = Color.FromArgb(210, 225, 240)
        Public ReadOnly Property ObtenercolorHijo As Color = Color.WhiteSmoke
        Public ReadOnly Property Obtenercolorletra As Color = Color.Black
        Public ReadOnly Property ObtenerColor_Resalto As Color = Color.DarkOrange
        Public ReadOnly Property ObtenercolorFondoBoton As Color = Color.FromArgb(180, 205, 230)
        Public ReadOnly Property ObtenerColor_MarcoBoton As Color = Color.SteelBlue
        Public ReadOnly Property ObtenercolorTextBox As Color = Color.White
        Public ReadOnly Property ObtenerColor_Foco As Color = Color.LightYellow
        Public ReadOnly Property ObtenerColor_Barras As Color = Color.SteelBlue

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal clave As String)
        End Sub

        Public Sub ColorearFormulario(ByVal formulario As Form)
            formulario.BackColor = ObtenerColorPadre
            formulario.ForeColor = Obtenercolorletra
            Colorear(formulario.Controls)
        End Sub

        Private Sub Colorear(ByVal controles As Control.ControlCollection)
            For Each control As Control In controles
                If TypeOf control Is TextBox Then
                    control.BackColor = ObtenercolorTextBox
                ElseIf TypeOf control Is Button Then
                    Dim boton As Button = control
                    boton.BackColor = ObtenercolorFondoBoton
                    boton.FlatStyle = FlatStyle.Flat
                    boton.FlatAppearance.BorderColor = ObtenerColor_MarcoBoton
                ElseIf TypeOf control Is Panel Then
                    control.BackColor = ObtenercolorHijo
                End If
                Colorear(control.Controls)
            Next
        End Sub
    End Class

End Namespace
