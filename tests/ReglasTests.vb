''' <summary>
''' The rules, branches and error paths that the jobs rest on.
''' </summary>
Public Class ReglasTests

    <Fact>
    Public Sub GuardarNuevoExigeAlgunDatoYDespuesElNombre()
        Dim p As New Pantalla("")
        ' Set by hand, since clicking Nuevo stops at the demo limit. With every box empty the
        ' first message must come, and with only a surname the second.
        p.Campo("FuncionActual") = "Nuevo"
        Assert.Equal(p.Campo("msgan1"), Pantalla.Mensaje(p.Responder(Sub() p.Pulsar(p.Form.bt_aceptar))))
        p.Form.txt_apellidos.Text = "Garcia"
        Assert.Equal(p.Campo("msgan2"), Pantalla.Mensaje(p.Responder(Sub() p.Pulsar(p.Form.bt_aceptar))))
        ' Neither refused save may write a row.
        Assert.Equal(0L, p.Consultar("select count(*) from Clientes"))
    End Sub

    <Fact>
    Public Sub GuardarNuevoEnTablaVaciaDaElCodigo1YGuardaLasComillas()
        Dim p As New Pantalla("")
        p.Campo("FuncionActual") = "Nuevo"
        p.Form.txt_nombre.Text = "Ana ""B"""
        ' The row is written before the save stops at the grid query, so it can be read: code 1 in
        ' an empty table, quotes kept, discount 0.00.
        Pantalla.ParaEnLaRejillaOculta(p.Pulsar(p.Form.bt_aceptar))
        Assert.Equal("Ana ""B""", p.Consultar("select nombre from Clientes where codigo=1"))
        Assert.Equal("0.00", p.Consultar("select descuento from Clientes where codigo=1"))
    End Sub

    <Fact>
    Public Sub BusquedaCombinaLosCriteriosYTomaLasComillasComoTexto()
        Dim p As New Pantalla(Pantalla.Filas & "insert into Clientes(nombre,apellidos,poblacion) values('Ana','O''Brien','Sevilla');")
        p.Form.txt_nombre1.Text = "an"
        p.Form.txt_poblacion1.Text = "sev"
        p.Pulsar(p.Form.bt_busquedacliente)
        ' Both criteria must hold: Ana Garcia lives in Madrid and is left out. Juan and Ana
        ' O'Brien contain "an" and live in Sevilla, so both are listed.
        Assert.Equal({"Juan", "Ana"}, p.Form.grid_resultado.Rows.Cast(Of DataGridViewRow).Select(Function(fila) fila.Cells("nombre").Value))

        p.Form.txt_apellidos1.Text = "O'B"
        p.Pulsar(p.Form.bt_busquedacliente)
        Assert.Equal("O'Brien", p.Form.grid_resultado.Rows.Cast(Of DataGridViewRow).Single().Cells("apellidos").Value)
    End Sub
End Class
