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
    Friend WithEvents LineaHorizontal2 As LineaHorizontal.LineaHorizontal
    Friend WithEvents Lb_datoscliente1 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents bt_situacionpaneles As Button
    Friend WithEvents txt_cif As TextBox
    Friend WithEvents lb_cif As Label
    Friend WithEvents lb_movil As Label
    Friend WithEvents txt_movil As TextBox
    Friend WithEvents lb_telefono As Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.sto_buscar = New System.Windows.Forms.Label()
        Me.bt_situacionpaneles = New System.Windows.Forms.Button()
        Me.panel_datoscliente = New System.Windows.Forms.Panel()
        Me.Lb_datoscliente = New System.Windows.Forms.Label()
        Me.lb_codigo = New System.Windows.Forms.Label()
        Me.Lb_datoscliente1 = New System.Windows.Forms.Label()
        Me.Lb_nombre = New System.Windows.Forms.Label()
        Me.txt_nombre = New System.Windows.Forms.TextBox()
        Me.lb_apellidos = New System.Windows.Forms.Label()
        Me.txt_apellidos = New System.Windows.Forms.TextBox()
        Me.lb_cif = New System.Windows.Forms.Label()
        Me.txt_cif = New System.Windows.Forms.TextBox()
        Me.lb_telefono = New System.Windows.Forms.Label()
        Me.txt_telefono = New System.Windows.Forms.TextBox()
        Me.lb_movil = New System.Windows.Forms.Label()
        Me.txt_movil = New System.Windows.Forms.TextBox()
        Me.lb_mail = New System.Windows.Forms.Label()
        Me.txt_mail = New System.Windows.Forms.TextBox()
        Me.lb_descuento = New System.Windows.Forms.Label()
        Me.txt_descuento = New System.Windows.Forms.TextBox()
        Me.lb_direccion = New System.Windows.Forms.Label()
        Me.txt_direccion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_numero = New System.Windows.Forms.TextBox()
        Me.lb_piso = New System.Windows.Forms.Label()
        Me.txt_piso = New System.Windows.Forms.TextBox()
        Me.lb_puerta = New System.Windows.Forms.Label()
        Me.txt_puerta = New System.Windows.Forms.TextBox()
        Me.lb_poblacion = New System.Windows.Forms.Label()
        Me.txt_poblacion = New System.Windows.Forms.TextBox()
        Me.lb_cp = New System.Windows.Forms.Label()
        Me.txt_cp = New System.Windows.Forms.TextBox()
        Me.lb_Provincia = New System.Windows.Forms.Label()
        Me.txt_provincia = New System.Windows.Forms.TextBox()
        Me.lb_observaciones = New System.Windows.Forms.Label()
        Me.txt_observaciones = New System.Windows.Forms.TextBox()
        Me.panel_historico = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grid_Clientes = New System.Windows.Forms.DataGridView()
        Me.Panel_datosbusqueda = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_nombre1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_apellidos1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_cif1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_telefono1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_movil1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt_mail1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_poblacion1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_provincia1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grid_resultado = New System.Windows.Forms.DataGridView()
        Me.bt_busquedacliente = New System.Windows.Forms.Button()
        Me.bt_cancelarbusqueda = New System.Windows.Forms.Button()
        Me.bt_salirbusqueda = New System.Windows.Forms.Button()
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.Digit1Button = New System.Windows.Forms.Button()
        Me.Digit2Button = New System.Windows.Forms.Button()
        Me.Digit3Button = New System.Windows.Forms.Button()
        Me.Digit4Button = New System.Windows.Forms.Button()
        Me.Digit5Button = New System.Windows.Forms.Button()
        Me.Digit6Button = New System.Windows.Forms.Button()
        Me.Digit7Button = New System.Windows.Forms.Button()
        Me.Digit8Button = New System.Windows.Forms.Button()
        Me.Digit9Button = New System.Windows.Forms.Button()
        Me.Digit0Button = New System.Windows.Forms.Button()
        Me.ClearEntryButton = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.cmdnuevo = New System.Windows.Forms.Button()
        Me.cmdmodificar = New System.Windows.Forms.Button()
        Me.cmdeliminar = New System.Windows.Forms.Button()
        Me.bt_buscar = New System.Windows.Forms.Button()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.bt_cancelar = New System.Windows.Forms.Button()
        Me.bt_aceptar = New System.Windows.Forms.Button()
        Me.lblCod = New System.Windows.Forms.Label()
        Me.LineaHorizontal2 = New LineaHorizontal.LineaHorizontal()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apellidos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._components)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox2)
        Me.SeparacionSuperior.Controls.Add(Me.Label2)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1024, 60)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.Location = New System.Drawing.Point(70, 5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.Label2.Location = New System.Drawing.Point(120, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 25)
        Me.Label2.Text = "Clientes"
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 62)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 4)
        Me.sto_buscar.Location = New System.Drawing.Point(10, 72)
        Me.sto_buscar.Name = "sto_buscar"
        Me.sto_buscar.Size = New System.Drawing.Size(10, 10)
        Me.sto_buscar.Visible = False
        Me.bt_situacionpaneles.Location = New System.Drawing.Point(520, 72)
        Me.bt_situacionpaneles.Name = "bt_situacionpaneles"
        Me.bt_situacionpaneles.Size = New System.Drawing.Size(10, 10)
        Me.bt_situacionpaneles.Visible = False
        Me.panel_datoscliente.Controls.Add(Me.Lb_datoscliente)
        Me.panel_datoscliente.Controls.Add(Me.lb_codigo)
        Me.panel_datoscliente.Controls.Add(Me.Lb_datoscliente1)
        Me.panel_datoscliente.Controls.Add(Me.Lb_nombre)
        Me.panel_datoscliente.Controls.Add(Me.txt_nombre)
        Me.panel_datoscliente.Controls.Add(Me.lb_apellidos)
        Me.panel_datoscliente.Controls.Add(Me.txt_apellidos)
        Me.panel_datoscliente.Controls.Add(Me.lb_cif)
        Me.panel_datoscliente.Controls.Add(Me.txt_cif)
        Me.panel_datoscliente.Controls.Add(Me.lb_telefono)
        Me.panel_datoscliente.Controls.Add(Me.txt_telefono)
        Me.panel_datoscliente.Controls.Add(Me.lb_movil)
        Me.panel_datoscliente.Controls.Add(Me.txt_movil)
        Me.panel_datoscliente.Controls.Add(Me.lb_mail)
        Me.panel_datoscliente.Controls.Add(Me.txt_mail)
        Me.panel_datoscliente.Controls.Add(Me.lb_descuento)
        Me.panel_datoscliente.Controls.Add(Me.txt_descuento)
        Me.panel_datoscliente.Controls.Add(Me.lb_direccion)
        Me.panel_datoscliente.Controls.Add(Me.txt_direccion)
        Me.panel_datoscliente.Controls.Add(Me.Label4)
        Me.panel_datoscliente.Controls.Add(Me.txt_numero)
        Me.panel_datoscliente.Controls.Add(Me.lb_piso)
        Me.panel_datoscliente.Controls.Add(Me.txt_piso)
        Me.panel_datoscliente.Controls.Add(Me.lb_puerta)
        Me.panel_datoscliente.Controls.Add(Me.txt_puerta)
        Me.panel_datoscliente.Controls.Add(Me.lb_poblacion)
        Me.panel_datoscliente.Controls.Add(Me.txt_poblacion)
        Me.panel_datoscliente.Controls.Add(Me.lb_cp)
        Me.panel_datoscliente.Controls.Add(Me.txt_cp)
        Me.panel_datoscliente.Controls.Add(Me.lb_Provincia)
        Me.panel_datoscliente.Controls.Add(Me.txt_provincia)
        Me.panel_datoscliente.Controls.Add(Me.lb_observaciones)
        Me.panel_datoscliente.Controls.Add(Me.txt_observaciones)
        Me.panel_datoscliente.Location = New System.Drawing.Point(10, 72)
        Me.panel_datoscliente.Name = "panel_datoscliente"
        Me.panel_datoscliente.Size = New System.Drawing.Size(500, 400)
        Me.Lb_datoscliente.Location = New System.Drawing.Point(10, 8)
        Me.Lb_datoscliente.Name = "Lb_datoscliente"
        Me.Lb_datoscliente.Size = New System.Drawing.Size(200, 20)
        Me.Lb_datoscliente.Text = "Datos del cliente"
        Me.lb_codigo.Location = New System.Drawing.Point(400, 8)
        Me.lb_codigo.Name = "lb_codigo"
        Me.lb_codigo.Size = New System.Drawing.Size(90, 20)
        Me.Lb_datoscliente1.Location = New System.Drawing.Point(10, 30)
        Me.Lb_datoscliente1.Name = "Lb_datoscliente1"
        Me.Lb_datoscliente1.Size = New System.Drawing.Size(480, 20)
        Me.Lb_nombre.Location = New System.Drawing.Point(10, 60)
        Me.Lb_nombre.Name = "Lb_nombre"
        Me.Lb_nombre.Size = New System.Drawing.Size(85, 20)
        Me.Lb_nombre.Text = "Nombre"
        Me.txt_nombre.Location = New System.Drawing.Point(95, 60)
        Me.txt_nombre.Name = "txt_nombre"
        Me.txt_nombre.Size = New System.Drawing.Size(145, 20)
        Me.lb_apellidos.Location = New System.Drawing.Point(10, 90)
        Me.lb_apellidos.Name = "lb_apellidos"
        Me.lb_apellidos.Size = New System.Drawing.Size(85, 20)
        Me.lb_apellidos.Text = "Apellidos"
        Me.txt_apellidos.Location = New System.Drawing.Point(95, 90)
        Me.txt_apellidos.Name = "txt_apellidos"
        Me.txt_apellidos.Size = New System.Drawing.Size(145, 20)
        Me.lb_cif.Location = New System.Drawing.Point(10, 120)
        Me.lb_cif.Name = "lb_cif"
        Me.lb_cif.Size = New System.Drawing.Size(85, 20)
        Me.lb_cif.Text = "CIF"
        Me.txt_cif.Location = New System.Drawing.Point(95, 120)
        Me.txt_cif.Name = "txt_cif"
        Me.txt_cif.Size = New System.Drawing.Size(145, 20)
        Me.lb_telefono.Location = New System.Drawing.Point(10, 150)
        Me.lb_telefono.Name = "lb_telefono"
        Me.lb_telefono.Size = New System.Drawing.Size(85, 20)
        Me.lb_telefono.Text = "Teléfono"
        Me.txt_telefono.Location = New System.Drawing.Point(95, 150)
        Me.txt_telefono.Name = "txt_telefono"
        Me.txt_telefono.Size = New System.Drawing.Size(145, 20)
        Me.lb_movil.Location = New System.Drawing.Point(10, 180)
        Me.lb_movil.Name = "lb_movil"
        Me.lb_movil.Size = New System.Drawing.Size(85, 20)
        Me.lb_movil.Text = "Móvil"
        Me.txt_movil.Location = New System.Drawing.Point(95, 180)
        Me.txt_movil.Name = "txt_movil"
        Me.txt_movil.Size = New System.Drawing.Size(145, 20)
        Me.lb_mail.Location = New System.Drawing.Point(10, 210)
        Me.lb_mail.Name = "lb_mail"
        Me.lb_mail.Size = New System.Drawing.Size(85, 20)
        Me.lb_mail.Text = "Correo"
        Me.txt_mail.Location = New System.Drawing.Point(95, 210)
        Me.txt_mail.Name = "txt_mail"
        Me.txt_mail.Size = New System.Drawing.Size(145, 20)
        Me.lb_descuento.Location = New System.Drawing.Point(10, 240)
        Me.lb_descuento.Name = "lb_descuento"
        Me.lb_descuento.Size = New System.Drawing.Size(85, 20)
        Me.lb_descuento.Text = "Descuento"
        Me.txt_descuento.Location = New System.Drawing.Point(95, 240)
        Me.txt_descuento.Name = "txt_descuento"
        Me.txt_descuento.Size = New System.Drawing.Size(145, 20)
        Me.lb_direccion.Location = New System.Drawing.Point(250, 60)
        Me.lb_direccion.Name = "lb_direccion"
        Me.lb_direccion.Size = New System.Drawing.Size(85, 20)
        Me.lb_direccion.Text = "Dirección"
        Me.txt_direccion.Location = New System.Drawing.Point(335, 60)
        Me.txt_direccion.Name = "txt_direccion"
        Me.txt_direccion.Size = New System.Drawing.Size(155, 20)
        Me.Label4.Location = New System.Drawing.Point(250, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 20)
        Me.Label4.Text = "Número"
        Me.txt_numero.Location = New System.Drawing.Point(335, 90)
        Me.txt_numero.Name = "txt_numero"
        Me.txt_numero.Size = New System.Drawing.Size(155, 20)
        Me.lb_piso.Location = New System.Drawing.Point(250, 120)
        Me.lb_piso.Name = "lb_piso"
        Me.lb_piso.Size = New System.Drawing.Size(85, 20)
        Me.lb_piso.Text = "Piso"
        Me.txt_piso.Location = New System.Drawing.Point(335, 120)
        Me.txt_piso.Name = "txt_piso"
        Me.txt_piso.Size = New System.Drawing.Size(155, 20)
        Me.lb_puerta.Location = New System.Drawing.Point(250, 150)
        Me.lb_puerta.Name = "lb_puerta"
        Me.lb_puerta.Size = New System.Drawing.Size(85, 20)
        Me.lb_puerta.Text = "Puerta"
        Me.txt_puerta.Location = New System.Drawing.Point(335, 150)
        Me.txt_puerta.Name = "txt_puerta"
        Me.txt_puerta.Size = New System.Drawing.Size(155, 20)
        Me.lb_poblacion.Location = New System.Drawing.Point(250, 180)
        Me.lb_poblacion.Name = "lb_poblacion"
        Me.lb_poblacion.Size = New System.Drawing.Size(85, 20)
        Me.lb_poblacion.Text = "Población"
        Me.txt_poblacion.Location = New System.Drawing.Point(335, 180)
        Me.txt_poblacion.Name = "txt_poblacion"
        Me.txt_poblacion.Size = New System.Drawing.Size(155, 20)
        Me.lb_cp.Location = New System.Drawing.Point(250, 210)
        Me.lb_cp.Name = "lb_cp"
        Me.lb_cp.Size = New System.Drawing.Size(85, 20)
        Me.lb_cp.Text = "C.P."
        Me.txt_cp.Location = New System.Drawing.Point(335, 210)
        Me.txt_cp.Name = "txt_cp"
        Me.txt_cp.Size = New System.Drawing.Size(155, 20)
        Me.lb_Provincia.Location = New System.Drawing.Point(250, 240)
        Me.lb_Provincia.Name = "lb_Provincia"
        Me.lb_Provincia.Size = New System.Drawing.Size(85, 20)
        Me.lb_Provincia.Text = "Provincia"
        Me.txt_provincia.Location = New System.Drawing.Point(335, 240)
        Me.txt_provincia.Name = "txt_provincia"
        Me.txt_provincia.Size = New System.Drawing.Size(155, 20)
        Me.lb_observaciones.Location = New System.Drawing.Point(10, 275)
        Me.lb_observaciones.Name = "lb_observaciones"
        Me.lb_observaciones.Size = New System.Drawing.Size(85, 20)
        Me.lb_observaciones.Text = "Observaciones"
        Me.txt_observaciones.Location = New System.Drawing.Point(95, 275)
        Me.txt_observaciones.Name = "txt_observaciones"
        Me.txt_observaciones.Size = New System.Drawing.Size(395, 110)
        Me.txt_observaciones.Multiline = True
        Me.panel_historico.Controls.Add(Me.Label8)
        Me.panel_historico.Controls.Add(Me.grid_Clientes)
        Me.panel_historico.Location = New System.Drawing.Point(520, 72)
        Me.panel_historico.Name = "panel_historico"
        Me.panel_historico.Size = New System.Drawing.Size(490, 400)
        Me.Label8.Location = New System.Drawing.Point(10, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 20)
        Me.Label8.Text = "Clientes"
        Me.grid_Clientes.Location = New System.Drawing.Point(10, 30)
        Me.grid_Clientes.Name = "grid_Clientes"
        Me.grid_Clientes.Size = New System.Drawing.Size(470, 360)
        Me.grid_Clientes.AllowUserToAddRows = False
        Me.grid_Clientes.ReadOnly = True
        Me.grid_Clientes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre, Me.Apellidos})
        Me.nombre.DataPropertyName = "nombre"
        Me.nombre.HeaderText = "Nombre"
        Me.nombre.Name = "nombre"
        Me.Apellidos.DataPropertyName = "Apellidos"
        Me.Apellidos.HeaderText = "Apellidos"
        Me.Apellidos.Name = "Apellidos"
        Me.Panel_datosbusqueda.Controls.Add(Me.Label11)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label10)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label19)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label26)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_nombre1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label25)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_apellidos1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label3)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_cif1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label13)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_telefono1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label12)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_movil1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label15)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_mail1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label6)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_poblacion1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label18)
        Me.Panel_datosbusqueda.Controls.Add(Me.txt_provincia1)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label5)
        Me.Panel_datosbusqueda.Controls.Add(Me.Label7)
        Me.Panel_datosbusqueda.Controls.Add(Me.grid_resultado)
        Me.Panel_datosbusqueda.Controls.Add(Me.bt_busquedacliente)
        Me.Panel_datosbusqueda.Controls.Add(Me.bt_cancelarbusqueda)
        Me.Panel_datosbusqueda.Controls.Add(Me.bt_salirbusqueda)
        Me.Panel_datosbusqueda.Location = New System.Drawing.Point(520, 72)
        Me.Panel_datosbusqueda.Name = "Panel_datosbusqueda"
        Me.Panel_datosbusqueda.Size = New System.Drawing.Size(490, 400)
        Me.Panel_datosbusqueda.Visible = False
        Me.Label11.Location = New System.Drawing.Point(10, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 20)
        Me.Label11.Text = "Buscar clientes"
        Me.Label10.Location = New System.Drawing.Point(10, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(230, 20)
        Me.Label10.Text = "Criterios de búsqueda"
        Me.Label19.Location = New System.Drawing.Point(250, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(230, 20)
        Me.Label19.Text = "Escriba uno o más datos"
        Me.Label26.Location = New System.Drawing.Point(10, 55)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 20)
        Me.Label26.Text = "Nombre"
        Me.txt_nombre1.Location = New System.Drawing.Point(90, 55)
        Me.txt_nombre1.Name = "txt_nombre1"
        Me.txt_nombre1.Size = New System.Drawing.Size(150, 20)
        Me.Label25.Location = New System.Drawing.Point(10, 83)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.Text = "Apellidos"
        Me.txt_apellidos1.Location = New System.Drawing.Point(90, 83)
        Me.txt_apellidos1.Name = "txt_apellidos1"
        Me.txt_apellidos1.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Location = New System.Drawing.Point(10, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.Text = "CIF"
        Me.txt_cif1.Location = New System.Drawing.Point(90, 111)
        Me.txt_cif1.Name = "txt_cif1"
        Me.txt_cif1.Size = New System.Drawing.Size(150, 20)
        Me.Label13.Location = New System.Drawing.Point(10, 139)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.Text = "Teléfono"
        Me.txt_telefono1.Location = New System.Drawing.Point(90, 139)
        Me.txt_telefono1.Name = "txt_telefono1"
        Me.txt_telefono1.Size = New System.Drawing.Size(150, 20)
        Me.Label12.Location = New System.Drawing.Point(250, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 20)
        Me.Label12.Text = "Móvil"
        Me.txt_movil1.Location = New System.Drawing.Point(330, 55)
        Me.txt_movil1.Name = "txt_movil1"
        Me.txt_movil1.Size = New System.Drawing.Size(150, 20)
        Me.Label15.Location = New System.Drawing.Point(250, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 20)
        Me.Label15.Text = "Correo"
        Me.txt_mail1.Location = New System.Drawing.Point(330, 83)
        Me.txt_mail1.Name = "txt_mail1"
        Me.txt_mail1.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Location = New System.Drawing.Point(250, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.Text = "Población"
        Me.txt_poblacion1.Location = New System.Drawing.Point(330, 111)
        Me.txt_poblacion1.Name = "txt_poblacion1"
        Me.txt_poblacion1.Size = New System.Drawing.Size(150, 20)
        Me.Label18.Location = New System.Drawing.Point(250, 139)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 20)
        Me.Label18.Text = "Provincia"
        Me.txt_provincia1.Location = New System.Drawing.Point(330, 139)
        Me.txt_provincia1.Name = "txt_provincia1"
        Me.txt_provincia1.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Location = New System.Drawing.Point(10, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.Label5.Text = "Resultados"
        Me.Label7.Location = New System.Drawing.Point(250, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(230, 20)
        Me.Label7.Text = "Pulse en uno para verlo"
        Me.grid_resultado.Location = New System.Drawing.Point(10, 190)
        Me.grid_resultado.Name = "grid_resultado"
        Me.grid_resultado.Size = New System.Drawing.Size(470, 160)
        Me.grid_resultado.AllowUserToAddRows = False
        Me.grid_resultado.ReadOnly = True
        Me.bt_busquedacliente.Location = New System.Drawing.Point(10, 355)
        Me.bt_busquedacliente.Name = "bt_busquedacliente"
        Me.bt_busquedacliente.Size = New System.Drawing.Size(150, 38)
        Me.bt_busquedacliente.Text = "Buscar"
        Me.bt_cancelarbusqueda.Location = New System.Drawing.Point(170, 355)
        Me.bt_cancelarbusqueda.Name = "bt_cancelarbusqueda"
        Me.bt_cancelarbusqueda.Size = New System.Drawing.Size(150, 38)
        Me.bt_cancelarbusqueda.Text = "Limpiar"
        Me.bt_salirbusqueda.Location = New System.Drawing.Point(330, 355)
        Me.bt_salirbusqueda.Name = "bt_salirbusqueda"
        Me.bt_salirbusqueda.Size = New System.Drawing.Size(150, 38)
        Me.bt_salirbusqueda.Text = "Salir"
        Me.PanelTeclado.Controls.Add(Me.Digit1Button)
        Me.PanelTeclado.Controls.Add(Me.Digit2Button)
        Me.PanelTeclado.Controls.Add(Me.Digit3Button)
        Me.PanelTeclado.Controls.Add(Me.Digit4Button)
        Me.PanelTeclado.Controls.Add(Me.Digit5Button)
        Me.PanelTeclado.Controls.Add(Me.Digit6Button)
        Me.PanelTeclado.Controls.Add(Me.Digit7Button)
        Me.PanelTeclado.Controls.Add(Me.Digit8Button)
        Me.PanelTeclado.Controls.Add(Me.Digit9Button)
        Me.PanelTeclado.Controls.Add(Me.Digit0Button)
        Me.PanelTeclado.Controls.Add(Me.ClearEntryButton)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.PanelTeclado.Controls.Add(Me.Button35)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.PanelTeclado.Controls.Add(Me.Button2)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.PanelTeclado.Controls.Add(Me.Button34)
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.PanelTeclado.Location = New System.Drawing.Point(10, 480)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Size = New System.Drawing.Size(610, 170)
        Me.Digit1Button.Location = New System.Drawing.Point(5, 5)
        Me.Digit1Button.Name = "Digit1Button"
        Me.Digit1Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit1Button.Text = "1"
        Me.Digit1Button.Tag = "1"
        Me.Digit2Button.Location = New System.Drawing.Point(60, 5)
        Me.Digit2Button.Name = "Digit2Button"
        Me.Digit2Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit2Button.Text = "2"
        Me.Digit2Button.Tag = "2"
        Me.Digit3Button.Location = New System.Drawing.Point(115, 5)
        Me.Digit3Button.Name = "Digit3Button"
        Me.Digit3Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit3Button.Text = "3"
        Me.Digit3Button.Tag = "3"
        Me.Digit4Button.Location = New System.Drawing.Point(170, 5)
        Me.Digit4Button.Name = "Digit4Button"
        Me.Digit4Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit4Button.Text = "4"
        Me.Digit4Button.Tag = "4"
        Me.Digit5Button.Location = New System.Drawing.Point(225, 5)
        Me.Digit5Button.Name = "Digit5Button"
        Me.Digit5Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit5Button.Text = "5"
        Me.Digit5Button.Tag = "5"
        Me.Digit6Button.Location = New System.Drawing.Point(280, 5)
        Me.Digit6Button.Name = "Digit6Button"
        Me.Digit6Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit6Button.Text = "6"
        Me.Digit6Button.Tag = "6"
        Me.Digit7Button.Location = New System.Drawing.Point(335, 5)
        Me.Digit7Button.Name = "Digit7Button"
        Me.Digit7Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit7Button.Text = "7"
        Me.Digit7Button.Tag = "7"
        Me.Digit8Button.Location = New System.Drawing.Point(390, 5)
        Me.Digit8Button.Name = "Digit8Button"
        Me.Digit8Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit8Button.Text = "8"
        Me.Digit8Button.Tag = "8"
        Me.Digit9Button.Location = New System.Drawing.Point(445, 5)
        Me.Digit9Button.Name = "Digit9Button"
        Me.Digit9Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit9Button.Text = "9"
        Me.Digit9Button.Tag = "9"
        Me.Digit0Button.Location = New System.Drawing.Point(500, 5)
        Me.Digit0Button.Name = "Digit0Button"
        Me.Digit0Button.Size = New System.Drawing.Size(50, 50)
        Me.Digit0Button.Text = "0"
        Me.Digit0Button.Tag = "0"
        Me.ClearEntryButton.Location = New System.Drawing.Point(555, 5)
        Me.ClearEntryButton.Name = "ClearEntryButton"
        Me.ClearEntryButton.Size = New System.Drawing.Size(50, 50)
        Me.ClearEntryButton.Text = "CE"
        Me.Button24.Location = New System.Drawing.Point(5, 60)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(50, 50)
        Me.Button24.Text = "Q"
        Me.Button24.Tag = "Q"
        Me.Button25.Location = New System.Drawing.Point(60, 60)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(50, 50)
        Me.Button25.Text = "W"
        Me.Button25.Tag = "W"
        Me.Button26.Location = New System.Drawing.Point(115, 60)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(50, 50)
        Me.Button26.Text = "E"
        Me.Button26.Tag = "E"
        Me.Button27.Location = New System.Drawing.Point(170, 60)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(50, 50)
        Me.Button27.Text = "R"
        Me.Button27.Tag = "R"
        Me.Button28.Location = New System.Drawing.Point(225, 60)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(50, 50)
        Me.Button28.Text = "T"
        Me.Button28.Tag = "T"
        Me.Button32.Location = New System.Drawing.Point(280, 60)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(50, 50)
        Me.Button32.Text = "Y"
        Me.Button32.Tag = "Y"
        Me.Button33.Location = New System.Drawing.Point(335, 60)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(50, 50)
        Me.Button33.Text = "U"
        Me.Button33.Tag = "U"
        Me.Button11.Location = New System.Drawing.Point(390, 60)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(50, 50)
        Me.Button11.Text = "I"
        Me.Button11.Tag = "I"
        Me.Button13.Location = New System.Drawing.Point(445, 60)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(50, 50)
        Me.Button13.Text = "O"
        Me.Button13.Tag = "O"
        Me.Button10.Location = New System.Drawing.Point(500, 60)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(50, 50)
        Me.Button10.Text = "P"
        Me.Button10.Tag = "P"
        Me.Button35.Location = New System.Drawing.Point(555, 60)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(50, 50)
        Me.Button35.Text = "@"
        Me.Button35.Tag = "@"
        Me.Button14.Location = New System.Drawing.Point(5, 115)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(50, 50)
        Me.Button14.Text = "A"
        Me.Button14.Tag = "A"
        Me.Button9.Location = New System.Drawing.Point(60, 115)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 50)
        Me.Button9.Text = "S"
        Me.Button9.Tag = "S"
        Me.Button15.Location = New System.Drawing.Point(115, 115)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(50, 50)
        Me.Button15.Text = "D"
        Me.Button15.Tag = "D"
        Me.Button16.Location = New System.Drawing.Point(170, 115)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(50, 50)
        Me.Button16.Text = "F"
        Me.Button16.Tag = "F"
        Me.Button17.Location = New System.Drawing.Point(225, 115)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(50, 50)
        Me.Button17.Text = "G"
        Me.Button17.Tag = "G"
        Me.Button5.Location = New System.Drawing.Point(280, 115)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 50)
        Me.Button5.Text = "H"
        Me.Button5.Tag = "H"
        Me.Button2.Location = New System.Drawing.Point(335, 115)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 50)
        Me.Button2.Text = "J"
        Me.Button2.Tag = "J"
        Me.Button21.Location = New System.Drawing.Point(390, 115)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(50, 50)
        Me.Button21.Text = "K"
        Me.Button21.Tag = "K"
        Me.Button22.Location = New System.Drawing.Point(445, 115)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(50, 50)
        Me.Button22.Text = "L"
        Me.Button22.Tag = "L"
        Me.Button34.Location = New System.Drawing.Point(500, 115)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(50, 50)
        Me.Button34.Text = "Ñ"
        Me.Button34.Tag = "Ñ"
        Me.Button36.Location = New System.Drawing.Point(555, 115)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(50, 50)
        Me.Button36.Text = "."
        Me.Button36.Tag = "."
        Me.cmdnuevo.Location = New System.Drawing.Point(640, 480)
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdnuevo.Size = New System.Drawing.Size(110, 50)
        Me.cmdnuevo.Text = "Nuevo"
        Me.cmdmodificar.Location = New System.Drawing.Point(760, 480)
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdmodificar.Size = New System.Drawing.Size(110, 50)
        Me.cmdmodificar.Text = "Modificar"
        Me.cmdeliminar.Location = New System.Drawing.Point(880, 480)
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.cmdeliminar.Size = New System.Drawing.Size(110, 50)
        Me.cmdeliminar.Text = "Eliminar"
        Me.bt_buscar.Location = New System.Drawing.Point(640, 540)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(110, 50)
        Me.bt_buscar.Text = "Buscar"
        Me.bt_salir.Location = New System.Drawing.Point(880, 540)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(110, 50)
        Me.bt_salir.Text = "Salir"
        Me.bt_cancelar.Location = New System.Drawing.Point(640, 540)
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_cancelar.Size = New System.Drawing.Size(110, 50)
        Me.bt_cancelar.Text = "Cancelar"
        Me.bt_cancelar.Visible = False
        Me.bt_aceptar.Location = New System.Drawing.Point(880, 540)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.Size = New System.Drawing.Size(110, 50)
        Me.bt_aceptar.Text = "Aceptar"
        Me.bt_aceptar.Visible = False
        Me.lblCod.Location = New System.Drawing.Point(640, 600)
        Me.lblCod.Name = "lblCod"
        Me.lblCod.Size = New System.Drawing.Size(100, 20)
        Me.lblCod.Visible = False
        Me.LineaHorizontal2.Location = New System.Drawing.Point(0, 660)
        Me.LineaHorizontal2.Name = "LineaHorizontal2"
        Me.LineaHorizontal2.Size = New System.Drawing.Size(1024, 4)
        Me.Panel1.Location = New System.Drawing.Point(0, 665)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 55)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 720)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 720)
        Me.Controls.Add(Me.SeparacionSuperior)
        Me.Controls.Add(Me.LineaHorizontal1)
        Me.Controls.Add(Me.sto_buscar)
        Me.Controls.Add(Me.bt_situacionpaneles)
        Me.Controls.Add(Me.panel_datoscliente)
        Me.Controls.Add(Me.panel_historico)
        Me.Controls.Add(Me.Panel_datosbusqueda)
        Me.Controls.Add(Me.PanelTeclado)
        Me.Controls.Add(Me.cmdnuevo)
        Me.Controls.Add(Me.cmdmodificar)
        Me.Controls.Add(Me.cmdeliminar)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.bt_salir)
        Me.Controls.Add(Me.bt_cancelar)
        Me.Controls.Add(Me.bt_aceptar)
        Me.Controls.Add(Me.lblCod)
        Me.Controls.Add(Me.LineaHorizontal2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelFondo)
        Me.Name = "frmPrincipal"
        Me.Text = "Clientes"
    End Sub
End Class
