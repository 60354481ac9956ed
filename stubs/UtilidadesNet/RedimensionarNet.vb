' Stand-in for the maker's UtilidadesNet.RedimensionarNet (no registry serves it): the size to
' fit is the primary screen's working area, and a form is scaled with its controls.
Imports System.Data.OleDb

Namespace Global.UtilidadesNet

    Public Class RedimensionarNet

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
        End Sub

        Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
            ancho = Screen.PrimaryScreen.WorkingArea.Width
            alto = Screen.PrimaryScreen.WorkingArea.Height
        End Sub

        ''' <summary>
        ''' Gives the form the new size and, with conControles, scales the place and size of each
        ''' of its controls by the same ratios.
        ''' </summary>
        Public Sub CambiarTamaño(ByVal formulario As Form, ByVal anchoActual As Double, ByVal altoActual As Double, ByVal anchoNuevo As Double, ByVal altoNuevo As Double, ByVal conControles As Boolean)
            formulario.Width = anchoNuevo
            formulario.Height = altoNuevo
            If conControles Then Escalar(formulario.Controls, anchoNuevo / anchoActual, altoNuevo / altoActual)
        End Sub

        Private Sub Escalar(ByVal controles As Control.ControlCollection, ByVal factorAncho As Double, ByVal factorAlto As Double)
            For Each control As Control In controles
                control.SetBounds(control.Left * factorAncho, control.Top * factorAlto, control.Width * factorAncho, control.Height * factorAlto)
                Escalar(control.Controls, factorAncho, factorAlto)
            Next
        End Sub
    End Class

End Namespace
