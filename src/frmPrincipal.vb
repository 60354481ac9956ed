Option Explicit On

Imports UtilidadesNet
Imports System.Reflection


Partial Public Class frmPrincipal
    Inherits Form

    Public WithEvents bsClientes As BindingSource = New BindingSource
    Dim accion As String = ""
    Dim idClientePedido As Integer = -1
    Dim _valor As Long = -1
    Dim bPedTelefonico As Boolean
    Dim bPedTelefonicoModificacion As Boolean
    Dim datobusqueda As Integer
    Dim bcll As Boolean
    Dim frmInstancia As Form
    Dim conexionBD As OleDb.OleDbConnection
    Dim conexionNet As ConexionNet
    Dim utilidades As Utilidades1Net
    Dim colorear As ColorearNet
    Dim licencia As New ClsUtilidadesNet
    Dim traductor As IdiomasNet
    Dim conexionInformes As OleDb.OleDbConnection
    Dim txt_activa As TextBox
    Shared m_frmInstance As frmPrincipal
    Dim sDisco, sProc, sIdioma, rutaCompleta, nombreBD As String
    Dim idClienteActual As Integer
    Dim FuncionActual, cadenavacia, Tabla_Clientes, msgan1, msgan2 As String
    Dim _nombrePrograma, _versionPrograma, _rutaDatos, cd As String
    Dim _iconoPrograma As Icon
    Dim color_fondo, color_texto, color_padre, color_resalto, color_boton, color_marcoboton, color_hijo, color_letra, color_cajatexto, color_foco, color_barra As Color

    ''' <summary>
    ''' Takes an already open connection from the caller and wraps it in the connection, colour and
    ''' resize helpers. Disk, processor and language come in as arguments. The report connection and
    ''' the database name are set up before the form loads, because PantallaInicial calls
    ''' nombreBD.Contains during Load.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        InitializeComponent()
        conexionBD = conexion
        conexionNet = New ConexionNet(conexionBD)
        sDisco = disco
        sProc = proc
        ' The colour helper's key is the assembly name, then a resource string, then this form's
        ' type name.
        colorear = New ColorearNet(conexionBD, sDisco, sProc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & Support.ResourceKeyLookup.GetString(2378) & Me.GetType().ToString())
        _resizer = New RedimensionarNet(conexionBD, sDisco, sProc)
        sIdioma = idiomaTrad
        rutaCompleta = sDisco & sProc
        AbroConexionInformes()
        nombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Same setup as the other constructor, except that the connection comes from
    ''' ConexionNet.AbrirConexion and disk and processor come from ObtenerDisco_Procesador. sIdioma
    ''' is never assigned here, so it stays Nothing when OnNewClientClick passes it on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ObtenerDisco_Procesador(sDisco, sProc)
        conexionNet = ConexionNet.AbrirConexion()
        conexionBD = conexionNet._conexion
        _resizer = New RedimensionarNet(conexionBD, sDisco, sProc)
        colorear = New ColorearNet(conexionBD, sDisco, sProc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & Support.ResourceKeyLookup.GetString(2378) & Me.GetType().ToString())
        rutaCompleta = sDisco & sProc
        AbroConexionInformes()
        nombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Plain wrapper over _valor, which reads -1 until a caller sets it.
    ''' </summary>
    Public Property Valor() As Long
        Get
            Return _valor
        End Get
        Set(ByVal value As Long)
            _valor = value
        End Set
    End Property

    ''' <summary>
    ''' utilidades is created here rather than in a constructor, so OnNewClientClick only works once
    ''' Load has run. A nuevoPedido row is checked first, so it wins over a modificarCliente row
    ''' when both exist.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        conexionNet = New ConexionNet(conexionBD)
        utilidades = New UtilidadesNet.Utilidades1Net(conexionNet, sDisco, sProc, nombreBD, Application.StartupPath)
        PantallaInicial()
        bPedTelefonico = VieneDePTelefonico()
        bPedTelefonicoModificacion = VieneDePTelefonicoModificacion()
        ' With a nuevoPedido row the form opens straight into new-client editing. With a
        ' modificarCliente row for IdCliente 7, client 7 is loaded and modify mode starts.
        If bPedTelefonico = True Then
            OnNewClientClick(cmdnuevo, Nothing)
        ElseIf bPedTelefonicoModificacion = True Then
            datobusqueda = idClientePedido
            idClienteActual = datobusqueda
            cargardatoscliente()
            cmdmodificar_Click(cmdmodificar, Nothing)
        End If
        LineaHorizontal2.ColorLinea = color_barra
    End Sub
    ''' <summary>
    ''' Returns True when at least one LineasPedidos row has causaLlamada 'nuevoPedido'. The reader
    ''' is closed before returning.
    ''' </summary>
    Public Function VieneDePTelefonico() As Boolean
        Dim bRet As Boolean = False
        Dim cci As String = "select top 1 * from LineasPedidos where causaLlamada='nuevoPedido'"
        Dim dtR As DataTableReader = conexionNet.ConsultaBD_DataTableReader(cci)
        If dtR.Read = True Then
            bRet = True
        End If
        dtR.Close()
        Return bRet
    End Function
    ''' <summary>
    ''' Besides returning whether a modificarCliente row exists, it stores that row's IdCliente in
    ''' idClientePedido. With no row, idClientePedido keeps -1.
    ''' </summary>
    Public Function VieneDePTelefonicoModificacion() As Boolean
        Dim bRet As Boolean = False
        Dim cci As String = "select top 1 * from LineasPedidos where causaLlamada='modificarCliente'"
        Dim dtR As DataTableReader = conexionNet.ConsultaBD_DataTableReader(cci)
        If dtR.Read = True Then
            bRet = True
            ' The Object is converted to Integer, so a null IdCliente throws here.
            idClientePedido = dtR.Item("IdCliente")
        End If
        dtR.Close()
        Return bRet
    End Function
    ''' <summary>
    ''' A card opened for a new order is saved with one resource-string condition, a card opened for
    ''' a modification with the other. The new-order flag is checked first.
    ''' </summary>
    Private Sub bt_salir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_salir.Click
        If bPedTelefonico = True Then
            GuardarPedidoTelefonico(Support.ResourceKeyLookup.GetString(2766))
        ElseIf bPedTelefonicoModificacion = True Then
            GuardarPedidoTelefonico(Support.ResourceKeyLookup.GetString(2835))
        End If
        frmInstancia = Nothing
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes the card's code, phone and full name (name and surname) to the Clientes rows that
    ''' donde selects, with the values as parameters.
    ''' </summary>
    Private Sub GuardarPedidoTelefonico(ByVal donde As String)
        ' Only the values are parameters; donde is appended to the SQL text as it stands.
        Dim orden = conexionBD.CreateCommand()
        orden.CommandText = "update Clientes set IdCliente=@id, Telefono=@telefono, Nombre=@nombre where " & donde
        ' OleDb binds parameters by position, not by name, so these three calls must stay in the
        ' order @id, @telefono, @nombre appear in the text.
        orden.Parameters.AddWithValue("@id", lblCod.Tag)
        orden.Parameters.AddWithValue("@telefono", txt_telefono.Text)
        ' Name and surname are joined with one space, for example "Ana" and "Ruiz" give "Ana
        ' Ruiz", and an empty surname leaves "Ana ".
        orden.Parameters.AddWithValue("@nombre", txt_nombre.Text & " " & txt_apellidos.Text)
        orden.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Returns the form to read-only browsing: browse buttons shown, accept and cancel hidden,
    ''' history panel shown, search panel hidden.
    ''' </summary>
    Public Sub PantallaInicial()
        cargarGridtodosClientes()
        MostrarCliente()
        bt_aceptar.Visible = False
        bt_cancelar.Visible = False
        cmdeliminar.Visible = True
        cmdmodificar.Visible = True
        cmdnuevo.Visible = True
        bt_buscar.Visible = True
        ' bt_situacionpaneles is the anchor for both the history and search panels, so they occupy
        ' the same spot and only one is shown at a time.
        panel_historico.Top = bt_situacionpaneles.Top
        panel_historico.Left = bt_situacionpaneles.Left
        LineaHorizontal1.ColorLinea = color_padre
        bt_salir.Visible = True
        panel_historico.Visible = True
        Panel_datosbusqueda.Visible = False
        ' Puts the caret after the last character of the CIF box without selecting anything.
        txt_cif.Select(txt_cif.Text.Length, 0)
        Panel_datosbusqueda.Visible = False
        deshabilitardatos()
        colorescajatexto()
        panel_datoscliente.Visible = True
        panel_datoscliente.Left = sto_buscar.Left
        panel_datoscliente.Top = sto_buscar.Top
        txt_telefono.Focus()
        ' colorescajatexto has just reset every box, so the phone box is recoloured afterwards to
        ' mark it as the starting field.
        txt_telefono.BackColor = color_foco
        panel_historico.Visible = True
        Label2.Left = PictureBox2.Left + PictureBox2.Width

        ' Contains is case-sensitive, so only names with "BDTEST" in capitals get the parent
        ' colour on both panels.
        If nombreBD.Contains("BDTEST") Then
            panel_datoscliente.BackColor = colorear.ObtenerColorPadre
            Panel_datosbusqueda.BackColor = colorear.ObtenerColorPadre
        End If
    End Sub
    ''' <summary>
    ''' If Clientes has any row, every client is filled into a local DataSet and the search, modify
    ''' and delete buttons are shown. With an empty table the buttons are left as they were.
    ''' </summary>
    Public Sub cargargridclientes()
        Dim dtR As DataTableReader
        Dim cci As String
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        dtR = conexionNet.ConsultaBD_DataTableReader("Select * from clientes")
        If dtR.Read = True Then
            cci = "Select * from Clientes"
            da = New OleDb.OleDbDataAdapter(cci, conexionBD)
            ds = New DataSet
            da.Fill(ds, "datosbusqueda")
            bt_buscar.Visible = True
            cmdmodificar.Visible = True
            cmdeliminar.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A nonzero datobusqueda takes priority and is consumed; otherwise the current idClienteActual
    ''' is reloaded.
    ''' </summary>
    Public Sub cargardatoscliente()
        Dim cci As String

        ' The Integer is tested as a Boolean, so only nonzero counts. Assigning Nothing to it
        ' stores 0. For example, a grid click on id 42 sets idClienteActual to 42 and datobusqueda
        ' to 0, and a later call reuses 42.
        If datobusqueda Then
            idClienteActual = datobusqueda
            datobusqueda = Nothing
        End If

        ' Rows are read only when Clientes has at least one row; otherwise the boxes keep their
        ' previous text.
        Dim dtR = conexionNet.ConsultaBD_DataTableReader("Select * from clientes")
        If dtR.Read = True Then
            cci = "select * from clientes where idCliente=" & idClienteActual & " order by idCliente"
            Dim dtR1 As DataTableReader = conexionNet.ConsultaBD_DataTableReader(cci)
            While dtR1.Read = True
                ' Null fields are shown as a single space rather than an empty string.
                txt_nombre.Text = IIf(IsDBNull(dtR1.Item("nombre")), " ", dtR1.Item("nombre"))
                txt_apellidos.Text = IIf(IsDBNull(dtR1.Item("apellidos")), " ", dtR1.Item("apellidos"))
                txt_direccion.Text = IIf(IsDBNull(dtR1.Item("direccion")), " ", dtR1.Item("direccion"))
                txt_poblacion.Text = IIf(IsDBNull(dtR1.Item("poblacion")), " ", dtR1.Item("poblacion"))
                txt_provincia.Text = IIf(IsDBNull(dtR1.Item("provincia")), " ", dtR1.Item("provincia"))
                txt_numero.Text = IIf(IsDBNull(dtR1.Item("numero")), " ", dtR1.Item("numero"))
                txt_cp.Text = IIf(IsDBNull(dtR1.Item("cp")), " ", dtR1.Item("cp"))
                txt_telefono.Text = IIf(IsDBNull(dtR1.Item("telefono")), " ", dtR1.Item("telefono"))
                txt_movil.Text = IIf(IsDBNull(dtR1.Item("telefono2")), " ", dtR1.Item("telefono2"))
                txt_mail.Text = IIf(IsDBNull(dtR1.Item("mail")), " ", dtR1.Item("mail"))
                txt_observaciones.Text = IIf(IsDBNull(dtR1.Item("obs")), " ", dtR1.Item("obs"))
                txt_piso.Text = IIf(IsDBNull(dtR1.Item("piso")), " ", dtR1.Item("piso"))
                txt_puerta.Text = IIf(IsDBNull(dtR1.Item("puerta")), " ", dtR1.Item("puerta"))
                ' The key is copied without a null check.
                lb_codigo.Text = dtR1.Item("idcliente")
                txt_cif.Text = IIf(IsDBNull(dtR1.Item("Cif")), " ", dtR1.Item("Cif"))
                txt_descuento.Text = IIf(IsDBNull(dtR1.Item("descuento")), " ", dtR1.Item("descuento"))
            End While
        End If
        ' Rebuilt even when no row matched, so it then repeats whatever the boxes already held.
        Lb_datoscliente1.Text = txt_nombre.Text & " " & txt_apellidos.Text
    End Sub
    ''' <summary>
    ''' ComprobarLimiteItems returning False means the Clientes limit is not reached: the card is
    ''' cleared for a new entry. Otherwise the limit notice is shown modally and nothing else
    ''' changes.
    ''' </summary>
    Private Sub OnNewClientClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdnuevo.Click
        If utilidades.ComprobarLimiteItems("Clientes") = False Then
            limpiarcajas()
            modoedicion()
            FuncionActual = "Nuevo"
        Else
            Dim fal As New Avisos.frmAvisoLimite(conexionBD, sDisco, sProc, _resizer, sIdioma, "Clientes")
            Dim dr As DialogResult = fal.ShowDialog
        End If
    End Sub

    Private Sub cmdmodificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdmodificar.Click
        modoedicion()
        ' Unlike a new client, the loaded values stay in the boxes. FuncionActual records which
        ' edit is under way.
        FuncionActual = "Modificar"
    End Sub

    ''' <summary>
    ''' The card's boxes become editable and accept and cancel take the place of the other buttons.
    ''' </summary>
    Private Sub modoedicion()
        bt_aceptar.Visible = True
        bt_cancelar.Visible = True
        cmdnuevo.Visible = False
        cmdeliminar.Visible = False
        cmdmodificar.Visible = False
        bt_buscar.Visible = False
        ' Accept is placed where exit was and cancel where search was, so they cover the browse
        ' buttons just hidden.
        bt_aceptar.Top = bt_salir.Top
        bt_cancelar.Top = bt_buscar.Top
        bt_cancelar.Left = bt_buscar.Left
        bt_aceptar.Left = bt_salir.Left
        txt_cif.Select(txt_cif.Text.Length, 0)
        panel_historico.Visible = False
        habilitardatos()
        colorescajatexto()
        txt_telefono.BackColor = color_foco
        txt_telefono.Focus()
    End Sub

    ''' <summary>
    ''' Empties both the card boxes and the search boxes. The result grid is left as it is.
    ''' </summary>
    Public Sub limpiarcajas()
        txt_nombre.Text = ""
        txt_nombre1.Text = ""
        txt_apellidos.Text = ""
        txt_apellidos1.Text = ""
        txt_numero.Text = ""
        txt_observaciones.Text = ""
        txt_piso.Text = ""
        txt_poblacion.Text = ""
        txt_poblacion1.Text = ""
        txt_provincia.Text = ""
        txt_provincia1.Text = ""
        txt_puerta.Text = ""
        txt_telefono.Text = ""
        txt_telefono1.Text = ""
        txt_cp.Text = ""
        txt_descuento.Text = ""
        txt_direccion.Text = ""
        txt_poblacion.Text = ""
        txt_poblacion1.Text = ""
        txt_provincia.Text = ""
        txt_provincia1.Text = ""
        txt_cif.Text = ""
        txt_cif1.Text = ""
        txt_movil.Text = ""
        txt_movil1.Text = ""
        txt_mail.Text = ""
        txt_mail1.Text = ""
        Lb_datoscliente1.Text = " "

    End Sub

    ''' <summary>
    ''' rutaCompleta must already be set, which both constructors do before Load.
    ''' </summary>
    Public Sub obtenerconstantes()
        cadenavacia = ""
        Tabla_Clientes = "Clientes"
        msgan1 = "No se ha introducido ningún dato del cliente"
        msgan2 = "Falta el nombre del cliente"
        _nombrePrograma = Application.ProductName
        _versionPrograma = Application.ProductVersion
        _rutaDatos = rutaCompleta
        cd = rutaCompleta
        _iconoPrograma = Me.Icon
        color_fondo = colorear.ObtenerColorPadre
    End Sub

    Public Sub colorescajatexto()
        ' Controls holds only direct children, so a TextBox nested inside another container on
        ' these panels is not recoloured.
        For Each caja In panel_datoscliente.Controls.OfType(Of TextBox).Concat(Panel_datosbusqueda.Controls.OfType(Of TextBox))
            caja.BackColor = color_cajatexto
        Next
    End Sub

    Public Sub habilitardatos()
        ' Only the card panel is affected; the search boxes stay editable in every mode.
        For Each caja In panel_datoscliente.Controls.OfType(Of TextBox)
            caja.ReadOnly = False
        Next
    End Sub

    ''' <summary>
    ''' The counterpart of habilitardatos, used by PantallaInicial so browsing cannot alter the
    ''' card.
    ''' </summary>
    Public Sub deshabilitardatos()
        For Each caja In panel_datoscliente.Controls.OfType(Of TextBox)
            caja.ReadOnly = True
        Next
    End Sub

    ''' <summary>
    ''' Every box is reset first, so only the box just entered keeps the focus colour. sender is
    ''' late-bound as Object. txt_cp, txt_mail, txt_observaciones and txt_descuento are not in the
    ''' list and never get highlighted.
    ''' </summary>
    Private Sub OnTxtEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_apellidos.Enter, txt_cif.Enter, txt_direccion.Enter, txt_movil.Enter, txt_nombre.Enter, txt_numero.Enter, txt_piso.Enter, txt_poblacion.Enter, txt_provincia.Enter, txt_puerta.Enter, txt_telefono.Enter, txt_apellidos1.Click, txt_apellidos1.Enter, txt_cif1.Click, txt_cif1.Enter, txt_mail1.Click, txt_mail1.Enter, txt_movil1.Click, txt_movil1.Enter, txt_nombre1.Click, txt_nombre1.Enter, txt_poblacion1.Click, txt_provincia1.Click, txt_provincia1.Enter, txt_telefono1.Click, txt_telefono1.Enter
        colorescajatexto()
        sender.BackColor = color_foco
    End Sub

    Private Sub bt_buscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_buscar.Click
        ' The cancel handler is reused so each search starts with empty boxes and an unbound grid.
        bt_cancelarbusqueda_Click(sender, e)
        panel_historico.Visible = False
        Panel_datosbusqueda.Top = bt_situacionpaneles.Top
        Panel_datosbusqueda.Left = bt_situacionpaneles.Left
        Panel_datosbusqueda.Visible = True
    End Sub

    ''' <summary>
    ''' Lists the customers not removed whose fields contain what each filled search box holds.
    ''' </summary>
    Private Sub bt_busquedacliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_busquedacliente.Click
        ' The adapter starts with empty text; parameters are added to its SelectCommand and the
        ' text is assigned once the loop has built it.
        Dim da As New OleDb.OleDbDataAdapter("", conexionBD)
        ' Rows whose baja is '1' are excluded; null or any other value keeps them.
        Dim cci As String = "select * from Clientes where (baja is null or baja<>'1')"
        For Each caja In {txt_nombre1, txt_apellidos1, txt_cif1, txt_telefono1, txt_movil1, txt_mail1, txt_poblacion1, txt_provincia1}
            ' The column name is the box name without "txt_" and the trailing "1". For example,
            ' "txt_apellidos1" has length 14, and Substring(4, 9) gives "apellidos".
            Dim campo As String = caja.Name.Substring(4, caja.Name.Length - 5)
            If caja.Text <> "" Then
                ' Each condition and its parameter are appended in the same pass, so the
                ' positional order OleDb needs always matches.
                cci &= " and " & campo & " like @" & campo
                ' The text is wrapped in %, so "ana" also matches "Mariana", and any wildcard the
                ' user types acts as one.
                da.SelectCommand.Parameters.AddWithValue("@" & campo, "%" & caja.Text & "%")
            End If
        Next
        da.SelectCommand.CommandText = cci
        Dim dt As New DataTable
        da.Fill(dt)
        ' With every box empty, all clients not removed are listed.
        grid_resultado.DataSource = dt
    End Sub

    Private Sub grid_resultado_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grid_resultado.CellClick
        ' Header clicks give RowIndex -1 and are ignored. An id of 0 would be skipped by
        ' cargardatoscliente, which would then reload the previous client.
        If e.RowIndex >= 0 Then
            datobusqueda = grid_resultado.Rows(e.RowIndex).Cells("idcliente").Value
            cargardatoscliente()
        End If
    End Sub

    Private Sub bt_cancelarbusqueda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_cancelarbusqueda.Click
        ' Only direct TextBox children of the search panel are cleared.
        For Each caja In Panel_datosbusqueda.Controls.OfType(Of TextBox)
            caja.Text = ""
        Next
        grid_resultado.DataSource = Nothing
    End Sub

End Class
