Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private _resizer As UtilidadesNet.RedimensionarNet
    ''' <summary>
    ''' Size the controls were last scaled for; each ResizeEnd scales from it to the new size and
    ''' then replaces it.
    ''' </summary>
    Private _lastWidth As Double
    Private _lastHeight As Double

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

#Region "Formulario"

    Private Sub HandleResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Aquí cambiamos el tamaño del formulario en caso de que se maximize.
        '
        ' En tiempo de codificación, el ancho del formulario debe ser
        ' mayor que el ancho del plano y el alto del formulario que el alto del plano
        '
        ' El evento ResizeEnd solo se lanza en Windows si se redimensiona a mano
        '

        Dim anchoActual As Double
        Dim altoActual As Double

        ' Obtenemos el ancho y alto actual
        '
        anchoActual = Me.Width
        ' Both values must be read before the next lines put back the previous size, or the new
        ' size the user chose would be lost.
        altoActual = Me.Height

        ' Al formulario le ponemos el ancho y alto que tenía cuando
        ' se diseñó
        Me.Width = _lastWidth
        Me.Height = _lastHeight

        ' Redimensionamos
        _resizer.CambiarTamaño(Me, _lastWidth, _lastHeight, anchoActual, altoActual, True)

        ' y colocamos el ancho y alto actual como primitivos para la
        ' posterior llamada a CambiarTamaño
        _lastWidth = Me.Width
        _lastHeight = Me.Height

    End Sub

    Private Sub OnFormResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>
    ''' The first tick turns the timer off, so each enabling yields one tick.
    ''' </summary>
    Private Sub DisableLanguageTimer(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
    End Sub

#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Finally makes the base Dispose run even if releasing components throws.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
