Imports System.Reflection

''' <summary>
''' One test a job of the customers screen, as the program joins it. The licence and the demo's
''' item limit stay in force: a test that goes further begins behind them.
''' </summary>
Public Class TrabajosTests
    <Fact>
    Public Sub ArranqueIndependienteCreaLaPantallaYParaEnLaConfiguracionOculta()
        Dim aplicacion As New Global.Clientes.My.MyApplication()
        ' OnCreateMainForm is protected, so it is reached by reflection, which wraps what it
        ' throws. The ToString includes the inner exception's stack, where the frame
        ' ObtenerDisco_Procesador must appear.
        Dim ex = Assert.Throws(Of TargetInvocationException)(Sub() GetType(Global.Clientes.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(aplicacion, Nothing))
        Assert.Contains("frmPrincipal.ObtenerDisco_Procesador", ex.ToString())
    End Sub

    <Fact>
    Public Sub LlamadaDelAnfitrionHaceUnaSolaPantallaConSusControles()
        Dim p As New Pantalla(Pantalla.Filas)
        ' Pantalla cleared m_frmInstance before building, so a second call must give back the same
        ' form.
        Assert.Same(p.Form, frmPrincipal.Instance(p.Conexion(), "C:", "\Clientes", ""))
        Assert.Same(p.Form.panel_datoscliente, p.Form.txt_nombre.Parent)
        Assert.Same(p.Form.Panel_datosbusqueda, p.Form.grid_resultado.Parent)
        Assert.Same(p.Form.panel_historico, p.Form.grid_Clientes.Parent)
        Assert.Same(p.Form.PanelTeclado, p.Form.Digit0Button.Parent)
        Assert.Same(p.Form, p.Form.cmdnuevo.Parent)
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Width, p.Form.Width)
        Assert.Equal(p.Campo("color_hijo"), p.Form.panel_datoscliente.BackColor)
    End Sub

    <Fact>
    Public Sub PantallaInicialYElClicEnUnaFilaParanEnLosNombresOcultos()
        Dim p As New Pantalla(Pantalla.Filas)
        Pantalla.ParaEnLaRejillaOculta(p.Carga)
        ' A row is added by hand so that a click on row 0 has one to read. The click must then
        ' stop inside MostrarCliente.
        p.Form.grid_Clientes.Rows.Add("Ana", "Garcia")
        Assert.Contains("MostrarCliente", p.Lanzar(p.Form.grid_Clientes, "CellClick", New DataGridViewCellEventArgs(0, 0)).StackTrace)
    End Sub

    <Fact>
    Public Sub LicenciaRechazadaAlMostrarseCierraLaPantalla()
        Dim p As New Pantalla(Pantalla.Filas)
        ' ClsUtilidadesNet gives licence type 4 and fails every date check, so showing the form
        ' opens frmModCaducado. After its OK the form must be disposed, and Instance must build a
        ' new one.
        Dim dialogo = p.Responder(Sub() p.Lanzar(p.Form, "Shown"))
        Assert.IsType(Of Avisos.frmModCaducado)(dialogo)
        Assert.True(p.Form.IsDisposed)
        Assert.NotSame(p.Form, frmPrincipal.Instance(p.Conexion(), "C:", "\Clientes", ""))
    End Sub

    <Fact>
    Public Sub NuevoClienteMuestraElLimiteYTrasElGuardaConElSiguienteCodigo()
        Dim p As New Pantalla("insert into Clientes(codigo,nombre) values(41,'Ana');")
        ' ComprobarLimiteItems always returns True, so Nuevo shows frmAvisoLimite and leaves the
        ' mode unset.
        Assert.IsType(Of Avisos.frmAvisoLimite)(p.Responder(Sub() p.Pulsar(p.Form.cmdnuevo)))
        Assert.Null(p.Campo("FuncionActual"))

        ' The mode is set by hand to get past the limit. With 41 the highest code, the new
        ' customer must get 41 + 1 = 42, in the table and, as a Long, in lblCod.Tag.
        p.Campo("FuncionActual") = "Nuevo"
        p.Form.txt_nombre.Text = "Luis"
        p.Form.txt_telefono.Text = "600"
        Pantalla.ParaEnLaRejillaOculta(p.Pulsar(p.Form.bt_aceptar))
        Assert.Equal("Luis", p.Consultar("select nombre from Clientes where codigo=42 and telefono='600'"))
        Assert.Equal(42L, p.Form.lblCod.Tag)
    End Sub

    <Fact>
    Public Sub ModificarClienteActualizaLaFilaDeLaFicha()
        Dim p As New Pantalla(Pantalla.Filas)
        p.Modificar(2)
        Assert.Equal("Modificar", p.Campo("FuncionActual"))
        Assert.False(p.Form.txt_nombre.ReadOnly)
        p.Form.txt_nombre.Text = "Juan ""el"""
        ' An emptied discount must be saved as 0.00, with the name's quotes kept. Customer 1 must
        ' stay as it was, so only the card's row is updated.
        p.Form.txt_descuento.Text = ""
        Pantalla.ParaEnLaRejillaOculta(p.Pulsar(p.Form.bt_aceptar))
        Assert.Equal("Juan ""el""", p.Consultar("select nombre from Clientes where codigo=2"))
        Assert.Equal("0.00", p.Consultar("select descuento from Clientes where codigo=2"))
        Assert.Equal("Ana", p.Consultar("select nombre from Clientes where codigo=1"))
    End Sub

    <Fact>
    Public Sub EliminarClienteSoloConfirmadoLoDaDeBaja()
        Dim p As New Pantalla(Pantalla.Filas)
        ' The customer to drop comes from lb_codigo. A refused confirmation must leave baja Null,
        ' and an accepted one must set it to 1 on row 2 only; the row itself stays.
        p.Form.lb_codigo.Text = "2"
        Assert.NotNull(p.Responder(Sub() p.Pulsar(p.Form.cmdeliminar), aceptar:=False))
        Assert.Equal(DBNull.Value, p.Consultar("select baja from Clientes where codigo=2"))
        p.Responder(Sub() p.Pulsar(p.Form.cmdeliminar))
        Assert.Equal("1", p.Consultar("select baja from Clientes where codigo=2"))
        Assert.Equal(DBNull.Value, p.Consultar("select baja from Clientes where codigo=1"))
    End Sub

    <Fact>
    Public Sub CancelarVuelveALaPantallaInicialSinGuardar()
        Dim p As New Pantalla(Pantalla.Filas)
        p.Modificar(2)
        p.Form.txt_nombre.Text = "Pedro"
        ' Cancel also stops at the grid query, yet the edited name must not reach the table.
        Pantalla.ParaEnLaRejillaOculta(p.Pulsar(p.Form.bt_cancelar))
        Assert.Equal("Juan", p.Consultar("select nombre from Clientes where codigo=2"))
    End Sub

    <Fact>
    Public Sub BuscarListaLosClientesYUnClicMuestraElElegido()
        ' Anabel also contains "an" but has baja 1, so the search below must list only Ana and
        ' Juan.
        Dim p As New Pantalla(Pantalla.Filas & "insert into Clientes(nombre,baja) values('Anabel','1');")
        ' Typed first, so that opening the search can be seen to empty the box.
        p.Form.txt_nombre1.Text = "antes"
        p.Pulsar(p.Form.bt_buscar)
        Assert.True(Pantalla.Visible(p.Form.Panel_datosbusqueda))
        Assert.False(Pantalla.Visible(p.Form.panel_historico))
        Assert.Equal("", p.Form.txt_nombre1.Text)

        p.Form.txt_nombre1.Text = "an"
        p.Pulsar(p.Form.bt_busquedacliente)
        Assert.Equal({"Ana", "Juan"}, p.Form.grid_resultado.Rows.Cast(Of DataGridViewRow).Select(Function(fila) fila.Cells("nombre").Value))
        ' Column 0 of row 1 is Juan, so the card must show Lopez and code 2.
        p.Lanzar(p.Form.grid_resultado, "CellClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("Lopez", p.Form.txt_apellidos.Text)
        Assert.Equal("2", p.Form.lb_codigo.Text)

        p.Pulsar(p.Form.bt_cancelarbusqueda)
        Assert.Equal("", p.Form.txt_nombre1.Text)
        Assert.Equal(0, p.Form.grid_resultado.Rows.Count)
        Pantalla.ParaEnLaRejillaOculta(p.Pulsar(p.Form.bt_salirbusqueda))
    End Sub

    <Fact>
    Public Sub TecladoVaciaLaCajaElegidaYParaEnLaTeclaOculta()
        Dim p As New Pantalla(Pantalla.Filas)
        ' GotFocus makes the phone box the keypad's target. With its text selected, key 1 must
        ' empty it and then stop inside EscribirTeclado.
        p.Lanzar(p.Form.txt_telefono, "GotFocus")
        p.Form.txt_telefono.Text = "911"
        p.Form.txt_telefono.SelectAll()
        Dim ex = p.Pulsar(p.Form.Digit1Button)
        Assert.Equal("", p.Form.txt_telefono.Text)
        Assert.Contains("EscribirTeclado", ex.StackTrace)
    End Sub

    <Fact>
    Public Sub FocoColoreaLaCajaActivaYDevuelveLasDemas()
        Dim p As New Pantalla(Pantalla.Filas)
        Dim foco = p.Campo("color_foco"), caja = p.Campo("color_cajatexto")
        ' Entering a second box must paint it with color_foco and return the first to
        ' color_cajatexto. A click in a search box must do the same.
        p.Lanzar(p.Form.txt_cp, "Enter")
        p.Lanzar(p.Form.txt_nombre, "Enter")
        Assert.Equal(foco, p.Form.txt_nombre.BackColor)
        Assert.Equal(caja, p.Form.txt_cp.BackColor)
        p.Lanzar(p.Form.txt_poblacion1, "Click")
        Assert.Equal(foco, p.Form.txt_poblacion1.BackColor)
        Assert.Equal(caja, p.Form.txt_nombre.BackColor)
    End Sub

    <Fact>
    Public Sub PedidoTelefonicoSeLeeDeLineasPedidos()
        Dim p As New Pantalla(Pantalla.Filas)
        Assert.False(p.Form.VieneDePTelefonico())
        Assert.False(p.Form.VieneDePTelefonicoModificacion())
        ' Both checks read LineasPedidos and are False while it is empty. Of the two
        ' modificarCliente rows, 2 and 1, idClientePedido must take 2.
        p.Consultar("insert into LineasPedidos values(9,'nuevoPedido'),(2,'modificarCliente'),(1,'modificarCliente');")
        Assert.True(p.Form.VieneDePTelefonico())
        Assert.True(p.Form.VieneDePTelefonicoModificacion())
        Assert.Equal(2, p.Campo("idClientePedido"))
    End Sub

    <Fact>
    Public Sub SalirCierraLaPantalla()
        Dim p As New Pantalla(Pantalla.Filas)
        ' Nothing back means the click ran without an exception.
        Assert.Null(p.Pulsar(p.Form.bt_salir))
        Assert.True(p.Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub RedimensionarEscalaLosControles()
        Dim p As New Pantalla(Pantalla.Filas)
        Dim ancho = p.Form.panel_datoscliente.Width
        ' After ResizeEnd the panel must halve too. The ±2 allows for bounds rounded to whole
        ' pixels: an 801-pixel panel must end between 398 and 402.
        p.Form.Width = p.Form.Width \ 2
        p.Lanzar(p.Form, "ResizeEnd")
        Assert.InRange(p.Form.panel_datoscliente.Width, ancho \ 2 - 2, ancho \ 2 + 2)
    End Sub

    <Fact>
    Public Sub OtroIdiomaTraduceLaPantalla()
        ' With language en, the Traducciones row turns Nuevo into New. Modificar has no row, so it
        ' keeps its text.
        Dim p As New Pantalla("insert into Traducciones values('Nuevo','New');", "en")
        Assert.Equal("New", p.Form.cmdnuevo.Text)
        Assert.Equal("Modificar", p.Form.cmdmodificar.Text)
    End Sub
End Class
