Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents txt_telefono As System.Windows.Forms.TextBox
    Friend WithEvents lb_codigo As System.Windows.Forms.Label
    Friend WithEvents lb_mail As System.Windows.Forms.Label
    Friend WithEvents txt_mail As System.Windows.Forms.TextBox
    Friend WithEvents lb_descuento As System.Windows.Forms.Label
    Friend WithEvents txt_descuento As System.Windows.Forms.TextBox
    Friend WithEvents lb_Provincia As System.Windows.Forms.Label
    Friend WithEvents txt_provincia As System.Windows.Forms.TextBox
    Friend WithEvents lb_poblacion As System.Windows.Forms.Label
    Friend WithEvents txt_puerta As System.Windows.Forms.TextBox
    Friend WithEvents lb_puerta As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_numero As System.Windows.Forms.TextBox
    Friend WithEvents lb_piso As System.Windows.Forms.Label
    Friend WithEvents txt_piso As System.Windows.Forms.TextBox
    Friend WithEvents lb_observaciones As System.Windows.Forms.Label
    Friend WithEvents txt_observaciones As System.Windows.Forms.TextBox
    Friend WithEvents lb_direccion As System.Windows.Forms.Label
    Friend WithEvents txt_direccion As System.Windows.Forms.TextBox
    Friend WithEvents lb_apellidos As System.Windows.Forms.Label
    Friend WithEvents txt_apellidos As System.Windows.Forms.TextBox
    Friend WithEvents Lb_nombre As System.Windows.Forms.Label
    Friend WithEvents txt_nombre As System.Windows.Forms.TextBox
    Friend WithEvents txt_poblacion As System.Windows.Forms.TextBox
    Friend WithEvents txt_cp As System.Windows.Forms.TextBox
    Friend WithEvents sto_buscar As System.Windows.Forms.Label
    Friend WithEvents panel_datoscliente As System.Windows.Forms.Panel
    Friend WithEvents bt_salirbusqueda As System.Windows.Forms.Button
    Friend WithEvents bt_buscar As System.Windows.Forms.Button
    Friend WithEvents cmdnuevo As System.Windows.Forms.Button
    Friend WithEvents cmdmodificar As System.Windows.Forms.Button
    Friend WithEvents cmdeliminar As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents bt_salir As System.Windows.Forms.Button
End Class
