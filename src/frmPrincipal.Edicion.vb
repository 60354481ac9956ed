' Saves, edits and marks as removed the customer shown on the edit screen, writing to
' Tabla_Clientes through the shared Utilidades helpers. The accept button branches on
' FuncionActual: "Nuevo" builds an INSERT with a code from ObtenerCodigoCliente, and "Modificar"
' builds a SET list for an update keyed on the code shown in lb_codigo. Each text value is wrapped
' in double quotes after DoblarComillas doubles any quote inside it. After a save, bt_salir_Click
' runs first when bPedTelefonico or bPedTelefonicoModificacion is set, and then the form goes back
' to PantallaInicial.
Imports UtilidadesNet.ClsUtilidadesNet
Imports System.Drawing.Printing
Imports Avisos

Partial Public Class frmPrincipal
    Inherits Form

#Region " Inicio "

    ''' <summary>
    ''' The search-exit and cancel buttons share this handler; both drop the current edit by going
    ''' back to the initial screen without writing anything.
    ''' </summary>
    Private Sub HandleHomeClick(sender As Object, e As EventArgs) Handles bt_salirbusqueda.Click, bt_cancelar.Click

        PantallaInicial()

    End Sub

    ''' <summary>
    ''' FuncionActual picks the branch; with any value other than "Nuevo" or "Modificar" the click
    ''' writes nothing and leaves the screen as it is.
    ''' </summary>
    Private Sub HandleSaveClick(sender As Object, e As EventArgs) Handles bt_aceptar.Click

        Dim consulta As String = ""

        If FuncionActual = "Nuevo" Then

            '-- comprobar que se han introducido todos los datos
            '-- Vamos a comprobar que es dejan vacios los campos obligatorios
            If txt_nombre.Text = "" And txt_apellidos.Text = "" And txt_cif.Text = "" And txt_direccion.Text = "" And txt_poblacion.Text = "" And txt_provincia.Text = "" And txt_numero.Text = "" And txt_piso.Text = "" And txt_puerta.Text = "" And txt_cp.Text = "" And txt_cp.Text = "" And txt_telefono.Text = "" And txt_movil.Text = "" And txt_mail.Text = "" Then

                ' msgan1 is shown only when every listed field is empty, because the condition
                ' joins them with And; one filled field is enough to reach the name check.
                MsgBox(msgan1, vbOKOnly)

            Else

                ' The name is the only field required on its own; for example, a form with just a
                ' phone number passes the first check but stops here with msgan2.
                If txt_nombre.Text = "" Then

                    MsgBox(msgan2, vbOKOnly)

                Else

                    '-- analizar descuento
                    If txt_descuento.Text = "" Then
                        ' An empty discount is stored as "0.00", so the descuento column gets a
                        ' number-like value rather than an empty string.
                        txt_descuento.Text = "0.00"
                    End If
                    '-- fin de analizar descuento

                    txt_nombre.Text = IIf(IsDBNull(txt_nombre.Text) = True, cadenavacia, txt_nombre.Text)
                    txt_apellidos.Text = IIf(IsDBNull(txt_apellidos.Text) = True, cadenavacia, txt_apellidos.Text)
                    txt_cif.Text = IIf(IsDBNull(txt_cif.Text) = True, cadenavacia, txt_cif.Text)
                    txt_direccion.Text = IIf(IsDBNull(txt_direccion.Text) = True, cadenavacia, txt_direccion.Text)
                    txt_poblacion.Text = IIf(IsDBNull(txt_poblacion.Text) = True, cadenavacia, txt_poblacion.Text)
                    txt_provincia.Text = IIf(IsDBNull(txt_provincia.Text) = True, cadenavacia, txt_provincia.Text)
                    txt_numero.Text = IIf(IsDBNull(txt_numero.Text) = True, cadenavacia, txt_numero.Text)
                    txt_piso.Text = IIf(IsDBNull(txt_piso.Text) = True, cadenavacia, txt_piso.Text)
                    txt_puerta.Text = IIf(IsDBNull(txt_puerta.Text) = True, cadenavacia, txt_puerta.Text)
                    txt_cp.Text = IIf(IsDBNull(txt_cp.Text) = True, cadenavacia, txt_cp.Text)
                    txt_telefono.Text = IIf(IsDBNull(txt_telefono.Text) = True, cadenavacia, txt_telefono.Text)
                    txt_movil.Text = IIf(IsDBNull(txt_movil.Text) = True, cadenavacia, txt_movil.Text)
                    txt_mail.Text = IIf(IsDBNull(txt_mail.Text) = True, cadenavacia, txt_mail.Text)
                    txt_descuento.Text = IIf(IsDBNull(txt_descuento.Text) = True, cadenavacia, txt_descuento.Text)
                    txt_observaciones.Text = IIf(IsDBNull(txt_observaciones.Text) = True, cadenavacia, txt_observaciones.Text)


                    '-- obtener el código del cliente
                    Dim CodigoNumerico As Long = ObtenerCodigoCliente()
                    '-- fin de obtener el código del cliente

                    consulta = "INSERT INTO Clientes(codigo, nombre,apellidos,cif,direccion,numero,piso,puerta,poblacion,cp," &
                                   "telefono,movil,mail,provincia,descuento,observaciones) VALUES(" & CodigoNumerico & ","

                    ' Values are appended in the order of the column list above, which differs
                    ' from the form layout (numero, piso and puerta come before poblacion), so any
                    ' new column must be added at the same position in both.
                    consulta += """" & DoblarComillas(txt_nombre.Text) & ""","
                    consulta += """" & DoblarComillas(txt_apellidos.Text) & ""","
                    consulta += """" & DoblarComillas(txt_cif.Text) & ""","
                    consulta += """" & DoblarComillas(txt_direccion.Text) & ""","
                    consulta += """" & DoblarComillas(txt_numero.Text) & ""","
                    consulta += """" & DoblarComillas(txt_piso.Text) & ""","
                    consulta += """" & DoblarComillas(txt_puerta.Text) & ""","
                    consulta += """" & DoblarComillas(txt_poblacion.Text) & ""","
                    consulta += """" & DoblarComillas(txt_cp.Text) & ""","
                    consulta += """" & DoblarComillas(txt_telefono.Text) & ""","
                    consulta += """" & DoblarComillas(txt_movil.Text) & ""","
                    consulta += """" & DoblarComillas(txt_mail.Text) & ""","
                    consulta += """" & DoblarComillas(txt_provincia.Text) & ""","
                    consulta += """" & DoblarComillas(txt_descuento.Text) & ""","
                    ' The last value closes its quote with no trailing comma, and the next line
                    ' closes the VALUES list.
                    consulta += """" & DoblarComillas(txt_observaciones.Text) & """"
                    consulta += ")"

                    ' The row is inserted with the code computed just above, so it must be written
                    ' before lblCod.Tag and bt_salir_Click use that code.
                    Utilidades.Insert_BD_Local(Tabla_Clientes, consulta, "", False, "")

                    ' The Tag is set before bt_salir_Click runs, so it already holds the new
                    ' customer's code at that point.
                    lblCod.Tag = CodigoNumerico

                    ' When the form was opened from the phone-order flow, bt_salir_Click runs
                    ' before the screen is reset, while the fields and lblCod.Tag still hold the
                    ' saved customer.
                    If bPedTelefonico Or bPedTelefonicoModificacion Then bt_salir_Click(bt_salir, Nothing)
                    PantallaInicial()
                    ' Puts the buttons back in browse mode: accept and cancel hidden, new, modify,
                    ' delete and search shown.
                    bt_aceptar.Visible = False
                    bt_cancelar.Visible = False
                    cmdnuevo.Visible = True
                    cmdmodificar.Visible = True
                    cmdeliminar.Visible = True
                    bt_buscar.Visible = True
                End If
            End If

        End If

        If FuncionActual = "Modificar" Then

            Dim Campos As String = ""
            ' Val reads the leading number of the label, so "125" gives 125 and an empty label
            ' gives 0.
            Dim CodigoNumerico As Integer = Val(lb_codigo.Text)


            txt_nombre.Text = IIf(IsDBNull(txt_nombre.Text) = True, cadenavacia, txt_nombre.Text)
            txt_apellidos.Text = IIf(IsDBNull(txt_apellidos.Text) = True, cadenavacia, txt_apellidos.Text)
            txt_cif.Text = IIf(IsDBNull(txt_cif.Text) = True, cadenavacia, txt_cif.Text)
            txt_direccion.Text = IIf(IsDBNull(txt_direccion.Text) = True, cadenavacia, txt_direccion.Text)
            txt_poblacion.Text = IIf(IsDBNull(txt_poblacion.Text) = True, cadenavacia, txt_poblacion.Text)
            txt_provincia.Text = IIf(IsDBNull(txt_provincia.Text) = True, cadenavacia, txt_provincia.Text)
            txt_numero.Text = IIf(IsDBNull(txt_numero.Text) = True, cadenavacia, txt_numero.Text)
            txt_piso.Text = IIf(IsDBNull(txt_piso.Text) = True, cadenavacia, txt_piso.Text)
            txt_puerta.Text = IIf(IsDBNull(txt_puerta.Text) = True, cadenavacia, txt_puerta.Text)
            txt_cp.Text = IIf(IsDBNull(txt_cp.Text) = True, cadenavacia, txt_cp.Text)
            txt_telefono.Text = IIf(IsDBNull(txt_telefono.Text) = True, cadenavacia, txt_telefono.Text)
            txt_movil.Text = IIf(IsDBNull(txt_movil.Text) = True, cadenavacia, txt_movil.Text)
            txt_mail.Text = IIf(IsDBNull(txt_mail.Text) = True, cadenavacia, txt_mail.Text)
            ' Here the empty-discount default to "0.00" is applied in the same pass that
            ' normalises the other fields.
            txt_descuento.Text = IIf(txt_descuento.Text = "", "0.00", txt_descuento.Text)
            txt_observaciones.Text = IIf(IsDBNull(txt_observaciones.Text) = True, cadenavacia, txt_observaciones.Text)

            ' Builds a comma-separated list of column="value" pairs for the SET clause; the last
            ' pair, observaciones, has no trailing comma.
            Campos += "nombre=""" & DoblarComillas(txt_nombre.Text) & ""","
            Campos += "apellidos=""" & DoblarComillas(txt_apellidos.Text) & ""","
            Campos += "cif=""" & DoblarComillas(txt_cif.Text) & ""","
            Campos += "direccion=""" & DoblarComillas(txt_direccion.Text) & ""","
            Campos += "numero=""" & DoblarComillas(txt_numero.Text) & ""","
            Campos += "piso=""" & DoblarComillas(txt_piso.Text) & ""","
            Campos += "puerta=""" & DoblarComillas(txt_puerta.Text) & ""","
            Campos += "poblacion=""" & DoblarComillas(txt_poblacion.Text) & ""","
            Campos += "cp=""" & DoblarComillas(txt_cp.Text) & ""","
            Campos += "telefono=""" & DoblarComillas(txt_telefono.Text) & ""","
            Campos += "movil=""" & DoblarComillas(txt_movil.Text) & ""","
            Campos += "mail=""" & DoblarComillas(txt_mail.Text) & ""","
            Campos += "provincia=""" & DoblarComillas(txt_provincia.Text) & ""","
            Campos += "descuento=""" & DoblarComillas(txt_descuento.Text) & ""","
            Campos += "observaciones=""" & DoblarComillas(txt_observaciones.Text) & """"

            ' The row is chosen only by Codigo, so lb_codigo must still show the code of the
            ' customer loaded for editing when accept is pressed.
            Utilidades.Update_BD_Local(Tabla_Clientes, Campos, "", False, "Codigo=" & CodigoNumerico & "", False, "", "", "", -1)

            ' After an edit the Tag takes idClienteActual, not the code read from the label.
            lblCod.Tag = idClienteActual

            '-- Comprobar si viene de la ventana de pedidos telefónicos
            If bPedTelefonico Or bPedTelefonicoModificacion Then bt_salir_Click(bt_salir, Nothing)
            '-- fin de comprobar si viene de la ventana de pedidos telefónicos

            PantallaInicial()
            ' Same browse-mode button state as after a new customer is saved.
            bt_aceptar.Visible = False
            bt_cancelar.Visible = False
            cmdnuevo.Visible = True
            cmdmodificar.Visible = True
            cmdeliminar.Visible = True
            bt_buscar.Visible = True

        End If

    End Sub


    ''' <summary>
    ''' Returns one more than the highest Codigo in Tabla_Clientes; an empty table (MAX gives NULL)
    ''' or a maximum of zero or less keeps the default 1. For example, a maximum of 41 returns 42.
    ''' </summary>
    Public Function ObtenerCodigoCliente() As Long
        ObtenerCodigoCliente = 1

        Dim dtr As DataTableReader = Utilidades.ConsultaBD_DataTableReader("SELECT MAX(Codigo) AS Codigo FROM " & Tabla_Clientes & "")
        ' An aggregate with no GROUP BY returns a single row, so the NULL check below covers the
        ' empty-table case.
        If dtr.Read() Then
            Dim CodigoMaximo As Long = IIf(IsDBNull(dtr.Item("Codigo")) = True, 0, dtr.Item("Codigo"))

            If CodigoMaximo > 0 Then
                ObtenerCodigoCliente = IIf(IsDBNull(dtr.Item("Codigo")) = True, 1, dtr.Item("Codigo") + 1)
            End If
        End If
        ' The reader is closed once the single row has been read.
        dtr.Close()

    End Function

    ''' <summary>
    ''' Doubles every double quote so a value can sit inside a double-quoted SQL literal; for
    ''' example, Bar "Sol" becomes Bar ""Sol"". Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function DoblarComillas(valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("""", """""")
    End Function

    ''' <summary>
    ''' Handles the delete button. With the "MODO DEMO" licence it only shows frmModCaducado.
    ''' Otherwise, after confirmation, it marks the customer as removed by setting Baja to '1' and
    ''' keeps the row in the table.
    ''' </summary>
    Private Sub HandleLicenseGatedClick(sender As Object, e As EventArgs) Handles cmdeliminar.Click

        Dim TipoLicencia As String = Licencia.ObtenerTipoLic()

        If TipoLicencia = "MODO DEMO" Then

            Dim frmMod As New frmModCaducado(_nombrePrograma, _versionPrograma, _rutaDatos, _resizer, _iconoPrograma)
            frmMod.ShowDialog()

        Else

            Dim consulta As String = ""
            Dim respuesta As String
            ' The row to mark comes from the code label, as in the edit path, and not from
            ' lblCod.Tag.
            Dim CodigoNumerico As Integer = Val(lb_codigo.Text)

            ' This string is the whole SET clause passed to Update_BD_Local; no other column
            ' changes.
            consulta += "Baja='1'"

            ' The prompt shows the name and surname currently in the fields, so the user confirms
            ' against what is on screen.
            respuesta = MsgBox("Campos seleccionados" + vbCr +
                          "Cliente: " & txt_nombre.Text & " " & txt_apellidos.Text & vbCr +
                     "¿confirma la baja?", vbOKCancel)

            ' Only OK writes the change and resets the screen; Cancel leaves the form and its
            ' fields untouched.
            If respuesta = MsgBoxResult.Ok Then

                Utilidades.Update_BD_Local(Tabla_Clientes, consulta, "", False, "Codigo=" & CodigoNumerico, False, "", "", "", -1)
                PantallaInicial()

            End If

        End If

    End Sub

#End Region


End Class
