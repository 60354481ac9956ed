Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelFondo As Panel
    Friend WithEvents SeparacionSuperior As Panel
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lb_cp As Label
    Friend WithEvents panel_historico As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents Lb_datoscliente As Label
    Friend WithEvents Panel_datosbusqueda As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_cif1 As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents txt_movil1 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txt_telefono1 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txt_mail1 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txt_provincia1 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents txt_apellidos1 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents txt_nombre1 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents grid_resultado As DataGridView
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_poblacion1 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents Lb_datoscliente1 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents bt_situacionpaneles As Button
    Friend WithEvents txt_cif As TextBox
    Friend WithEvents lb_cif As Label
    Friend WithEvents lb_movil As Label
    Friend WithEvents txt_movil As TextBox
    Friend WithEvents lb_telefono As Label
End Class
