' Runs the client screen of the main form: cargarGridtodosClientes binds every client to
' grid_Clientes, and a cell click copies the current row into the edit boxes through
' MostrarCliente. The on-screen keyboard writes into txt_activa, which each text box sets when it
' gets focus, so focus handling must run before key presses reach a box. The single form lives in
' the shared m_frmInstance, which Instance creates or reuses and which is cleared on closing or
' when the Shown check finds the licence invalid. lanzarPrincipal applies colours, size and
' translation and caches the colours the focus handlers use. Further helpers swap conexionBD for a
' user-chosen file, derive the database name and read disk and processor values from a database
' file in the startup folder.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports Clientes.Support

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' colorescajatexto runs first so that only the box just entered keeps color_foco, and this
    ''' pattern repeats for the next three handlers.
    ''' </summary>
    Private Sub OnTxtCpEnter(sender As Object, e As EventArgs) Handles txt_cp.Enter
        colorescajatexto()
        txt_cp.BackColor = color_foco
    End Sub

    Private Sub OnTxtDescuentoEnter(sender As Object, e As EventArgs) Handles txt_descuento.Enter
        colorescajatexto()
        txt_descuento.BackColor = color_foco

    End Sub

    Private Sub OnTxtMailEnter(sender As Object, e As EventArgs) Handles txt_mail.Enter
        colorescajatexto()
        txt_mail.BackColor = color_foco

    End Sub

    Private Sub OnTxtObservacionesEnter(sender As Object, e As EventArgs) Handles txt_observaciones.Enter
        colorescajatexto()
        txt_observaciones.BackColor = color_foco
    End Sub

    Private Sub txt_observaciones_TextChanged(sender As Object, e As EventArgs) Handles txt_observaciones.TextChanged

    End Sub

    ''' <summary>
    ''' All columns stay bound, so MostrarCliente can read hidden ones, but only the two whose
    ''' lowercased names equal keys 4652 and 4665 stay visible. These are the same keys that fill
    ''' txt_nombre and txt_apellidos.
    ''' </summary>
    Public Sub cargarGridtodosClientes()
        Dim sql As String = ResourceKeyLookup.GetString(7812)
        Dim dt As DataTable = conexionNet.ConsultaBD_DataTable(sql)

        grid_Clientes.DataSource = dt

        ' Every column is hidden first and then re-shown by name. Only the column name is
        ' lowercased, so the resource strings must be lowercase to match.
        For columna = 0 To grid_Clientes.Columns.Count - 1
            grid_Clientes.Columns(columna).Visible = False

            If LCase(grid_Clientes.Columns(columna).Name) = ResourceKeyLookup.GetString(4652) Or LCase(grid_Clientes.Columns(columna).Name) = ResourceKeyLookup.GetString(4665) Then
                grid_Clientes.Columns(columna).Visible = True
            End If
        Next


        panel_historico.Visible = True
        grid_Clientes.Visible = True
        ' The panel is placed where bt_situacionpaneles sits, with that button serving as its
        ' position marker.
        panel_historico.Top = bt_situacionpaneles.Top
        panel_historico.Left = bt_situacionpaneles.Left


    End Sub

    ''' <summary>
    ''' Fills every edit box from one grid row, or clears them through limpiarcajas when the grid
    ''' has no rows. A DBNull cell becomes "" for text fields, so a client with no mail shows an
    ''' empty txt_mail.
    ''' </summary>
    Public Sub MostrarCliente()
        If grid_Clientes.Rows.Count > 0 Then
            Dim fila As Long
            ' With rows but no current row, the first row is used.
            If grid_Clientes.CurrentRow Is Nothing Then
                fila = 0
            Else
                fila = grid_Clientes.CurrentRow.Index
            End If
            With grid_Clientes.Rows(fila)
                txt_nombre.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4652)).Value), "", .Cells(ResourceKeyLookup.GetString(4652)).Value)
                txt_apellidos.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4665)).Value), "", .Cells(ResourceKeyLookup.GetString(4665)).Value)
                txt_mail.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4809)).Value), "", .Cells(ResourceKeyLookup.GetString(4809)).Value)
                txt_direccion.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4684)).Value), "", .Cells(ResourceKeyLookup.GetString(4684)).Value)
                txt_poblacion.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4703)).Value), "", .Cells(ResourceKeyLookup.GetString(4703)).Value)
                txt_provincia.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4722)).Value), "", .Cells(ResourceKeyLookup.GetString(4722)).Value)
                txt_numero.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4741)).Value), "", .Cells(ResourceKeyLookup.GetString(4741)).Value)
                txt_cp.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4754)).Value), "", .Cells(ResourceKeyLookup.GetString(4754)).Value)
                txt_telefono.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4781)).Value), "", .Cells(ResourceKeyLookup.GetString(4781)).Value)
                txt_movil.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4798)).Value), "", .Cells(ResourceKeyLookup.GetString(4798)).Value)
                txt_observaciones.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4822)).Value), "", .Cells(ResourceKeyLookup.GetString(4822)).Value)
                txt_cif.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4884)).Value), "", .Cells(ResourceKeyLookup.GetString(4884)).Value)
                txt_piso.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4849)).Value), "", .Cells(ResourceKeyLookup.GetString(4849)).Value)
                txt_puerta.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4858)).Value), "", .Cells(ResourceKeyLookup.GetString(4858)).Value)
                ' The code label and discount show 0 instead of "" when null, so a null discount
                ' displays "0".
                lb_codigo.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4871)).Value), 0, .Cells(ResourceKeyLookup.GetString(4871)).Value)
                txt_descuento.Text = IIf(IsDBNull(.Cells(ResourceKeyLookup.GetString(4891)).Value), 0, .Cells(ResourceKeyLookup.GetString(4891)).Value)
            End With
        Else
            limpiarcajas()
        End If
    End Sub

    Private Sub OnGridClientesCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Clientes.CellClick
        MostrarCliente()

    End Sub

    ''' <summary>
    ''' Clearing the shared instance makes the next Instance call build a new form rather than
    ''' activate a closed one.
    ''' </summary>
    Private Sub OnFormClosingClearInstance(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmPrincipal.m_frmInstance = Nothing
    End Sub

    Private Sub NoOpCellHandler(sender As Object, e As DataGridViewCellEventArgs)
    End Sub

    Private Sub NoOpHandlerTwo(sender As Object, e As EventArgs)
    End Sub

    Private Sub txt_cif_TextChanged(sender As Object, e As EventArgs) Handles txt_cif.TextChanged
    End Sub

    ''' <summary>
    ''' Runs on Shown, so the form is already visible. An invalid licence shows frmModCaducado
    ''' modally, discards its result, then drops the shared instance and closes the form.
    ''' </summary>
    Private Sub CheckLicenseOnLoad(sender As Object, e As EventArgs) Handles Me.Shown

        If IsLicenseValid() = False Then
            Dim f As New Avisos.frmModCaducado(conexionBD, color_fondo, cd, _resizer, sIdioma)
            Dim fDia As DialogResult = f.ShowDialog
            frmPrincipal.m_frmInstance = Nothing
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' tipoLic is compared with numbers through implicit conversion. Type 4 is always invalid and
    ''' type 3 always valid with no date check. Any other type goes to ComprobarFechas, so "1"
    ''' becomes ComprobarFechas(1).
    ''' </summary>
    Private Function IsLicenseValid() As Boolean
        Dim tipoLic As String = licencia.ObtenerTipoLic()
        Dim fechaCorrecta As Boolean = True

        If tipoLic = 4 Then
            fechaCorrecta = False
            Return fechaCorrecta

        ElseIf tipoLic = 3 Then

            Return fechaCorrecta
        Else
            fechaCorrecta = licencia.ComprobarFechas(CInt(tipoLic))
        End If

        Return fechaCorrecta
    End Function

    ''' <summary>
    ''' Every keyboard button shares this handler, and each button's Tag carries the key to type.
    ''' </summary>
    Private Sub OnKeyboardButtonClick(sender As Object, e As EventArgs) Handles Digit8Button.Click, Button24.Click, Digit9Button.Click, Button25.Click, Digit6Button.Click, Button26.Click, Digit5Button.Click, Button27.Click, Digit4Button.Click, Button28.Click, Digit1Button.Click, Digit2Button.Click, Digit3Button.Click, Digit7Button.Click, Button32.Click, Digit0Button.Click, Button33.Click, ClearEntryButton.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button16.Click, Button17.Click, Button5.Click, Button2.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click
        EscribirTeclado(sender)
    End Sub

    ''' <summary>
    ''' Works only when some box has had focus. Text is always appended or trimmed at the end, never
    ''' at the caret.
    ''' </summary>
    Public Sub EscribirTeclado(tecla As Object)
        Dim asciikey As Integer
        If txt_activa IsNot Nothing Then
            ' When the whole text of a writable box is selected, it is cleared first, so the key
            ' replaces it. An empty box also matches (0 = 0), and clearing it changes nothing.
            If txt_activa.SelectionLength = txt_activa.Text.Length And txt_activa.ReadOnly = False Then
                txt_activa.Text = ""
            End If
            ' The caret is moved to the end to match where the edit below happens.
            txt_activa.SelectionStart = txt_activa.Text.Length

            Dim b As Button = tecla

            ' When the Tag's property read by name through key 7974 exceeds 1, the tag is matched
            ' against two named keys, giving code 8 (backspace) or 32 (space). Otherwise the tag
            ' is taken as a single character and its code is used.
            If CallByName(b.Tag, ResourceKeyLookup.GetString(7974), CallType.Get) > 1 Then
                If b.Tag = ResourceKeyLookup.GetString(7987) Then
                    asciikey = 8
                ElseIf b.Tag = ResourceKeyLookup.GetString(8000) Then
                    asciikey = 32

                End If
            Else
                Dim c As Char = b.Tag
                asciikey = Asc(c)
            End If

            ' Errors during the edit are ignored, and normal error handling is restored right
            ' after.
            On Error Resume Next
            If txt_activa.ReadOnly = False Then
                ' Backspace drops the last character only when there is one, so "abc" becomes
                ' "ab". Code 13 (Enter) adds nothing.
                If asciikey = 8 And Len(txt_activa.Text) > 0 Then
                    txt_activa.Text = txt_activa.Text.Substring(0, Len(txt_activa.Text) - 1)
                ElseIf asciikey <> 8 And asciikey <> 13 Then
                    txt_activa.Text = txt_activa.Text & Chr(asciikey)
                End If
            End If
            On Error GoTo 0
        End If
    End Sub

    ''' <summary>
    ''' Records the box as txt_activa, then sets a property and calls a method on it, both named
    ''' through resource keys. txt_activa is not cleared on LostFocus, so the keyboard buttons keep
    ''' writing to the last focused box.
    ''' </summary>
    Private Sub OnTextBoxGotFocus(sender As Object, e As EventArgs) Handles txt_cif1.GotFocus, txt_movil1.GotFocus, txt_telefono1.GotFocus, txt_mail1.GotFocus, txt_provincia1.GotFocus, txt_apellidos1.GotFocus, txt_nombre1.GotFocus, txt_poblacion1.GotFocus, txt_cif.GotFocus, txt_movil.GotFocus, txt_telefono.GotFocus, txt_mail.GotFocus, txt_descuento.GotFocus, txt_provincia.GotFocus, txt_puerta.GotFocus, txt_numero.GotFocus, txt_piso.GotFocus, txt_observaciones.GotFocus, txt_direccion.GotFocus, txt_apellidos.GotFocus, txt_nombre.GotFocus, txt_poblacion.GotFocus, txt_cp.GotFocus
        txt_activa = sender
        CallByName(sender, ResourceKeyLookup.GetString(8015), CallType.Let, colorear.ObtenerColor_Foco)
        CallByName(sender, ResourceKeyLookup.GetString(8034), CallType.Method)
    End Sub

    ''' <summary>
    ''' Restores the normal text-box colour through the same property name used on focus.
    ''' </summary>
    Private Sub OnTextBoxLostFocus(sender As Object, e As EventArgs) Handles txt_cif1.LostFocus, txt_movil1.LostFocus, txt_telefono1.LostFocus, txt_mail1.LostFocus, txt_provincia1.LostFocus, txt_apellidos1.LostFocus, txt_nombre1.LostFocus, txt_poblacion1.LostFocus, txt_cif.LostFocus, txt_movil.LostFocus, txt_telefono.LostFocus, txt_mail.LostFocus, txt_descuento.LostFocus, txt_provincia.LostFocus, txt_puerta.LostFocus, txt_numero.LostFocus, txt_piso.LostFocus, txt_observaciones.LostFocus, txt_direccion.LostFocus, txt_apellidos.LostFocus, txt_nombre.LostFocus, txt_poblacion.LostFocus, txt_cp.LostFocus
        CallByName(sender, ResourceKeyLookup.GetString(8015), CallType.Let, colorear.ObtenercolorTextBox)
    End Sub

    ''' <summary>
    ''' The arguments are used only when no instance exists. Later calls activate the existing form
    ''' and ignore them.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        Get
            If m_frmInstance Is Nothing Then
                m_frmInstance = New frmPrincipal(conexion, disco, proc, idiomaTrad)

            Else
                m_frmInstance.Activate()
            End If
            Return m_frmInstance
        End Get
    End Property

    ''' <summary>
    ''' Order matters: constants first, then colouring, resizing and translation. The colour fields
    ''' are cached last, so focus handlers that run earlier use whatever values these fields held
    ''' before.
    ''' </summary>
    Public Sub lanzarPrincipal()
        obtenerconstantes()

        colorear.ColorearFormulario(Me)

        ' The stored size is passed to CambiarTamaño as the old dimensions. The fields are then
        ' set to the current size, so the next resize scales from it.
        _resizer.ObtenerDimensiones(_lastWidth, _lastHeight)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _lastWidth, _lastHeight, True)

        _lastWidth = Me.Width
        _lastHeight = Me.Height

        ApplyTranslation()

        color_texto = colorear.Obtenercolorletra
        color_padre = colorear.ObtenercolorHijo
        color_resalto = colorear.ObtenerColor_Resalto
        color_boton = colorear.ObtenercolorFondoBoton
        color_marcoboton = colorear.ObtenerColor_MarcoBoton
        color_hijo = colorear.ObtenercolorHijo
        color_letra = colorear.Obtenercolorletra
        color_cajatexto = colorear.ObtenercolorTextBox
        color_foco = colorear.ObtenerColor_Foco
        color_barra = colorear.ObtenerColor_Barras
    End Sub

    ''' <summary>
    ''' Translation is skipped for the default language. It also uses conexionBD, so the connection
    ''' must be set by then.
    ''' </summary>
    Private Sub ApplyTranslation()
        ' Translation is skipped for the default language. It also uses conexionBD, so the connection must
        ' be set by then.
        If sIdioma <> ResourceKeyLookup.GetString(8053) Then
            traductor = New IdiomasNet
            traductor.TraducirFormulario(conexionBD, Me)
        End If

    End Sub

    ''' <summary>
    ''' Builds the connection string from a prefix key, the startup folder and a suffix key. The
    ''' connection is created but not opened here.
    ''' </summary>
    Public Sub AbroConexionInformes()

        Dim strcont As String
        strcont = ResourceKeyLookup.GetString(8074) & Application.StartupPath & ResourceKeyLookup.GetString(8167)
        conexionInformes = New OleDbConnection(strcont)


    End Sub

    ''' <summary>
    ''' FilterIndex 2 preselects the second filter entry. conexionBD is replaced only if the new
    ''' file opens.
    ''' </summary>
    Private Sub SelectDatabaseFile()
        Dim Openfile As New OpenFileDialog
        Openfile.Title = ResourceKeyLookup.GetString(8198)
        Openfile.InitialDirectory = ResourceKeyLookup.GetString(8275)
        Openfile.Filter = ResourceKeyLookup.GetString(8316)
        Openfile.FilterIndex = 2
        Openfile.RestoreDirectory = True

        If Openfile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim nArchivo As String = Openfile.FileName
                ' An empty file name leaves conexionBD unchanged.
                If nArchivo.Length > 0 Then
                    Dim archivo = ResourceKeyLookup.GetString(8074) & nArchivo
                    Dim anterior As OleDbConnection = conexionBD
                    conexionBD = New OleDbConnection(archivo)


                    Try
                        conexionBD.Open()
                    Catch ex As Exception
                        ' The form keeps its connection, and the failure is shown below.
                        conexionBD = anterior
                        Throw
                    End Try

                End If
            Catch ex As Exception
                MessageBox.Show(ResourceKeyLookup.GetString(8377) & ex.Message)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Takes the file name of DataSource up to the first separator given by key 7806, or the whole
    ''' name when the separator is absent. When the lowercased connection string contains either of
    ''' two keys, the Database property is used instead. The result is always uppercased.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""
        nombreBD = Split(System.IO.Path.GetFileName(conexionBD.DataSource), ResourceKeyLookup.GetString(7806))(0)
        If LCase(conexionBD.ConnectionString).Contains(ResourceKeyLookup.GetString(8484)) Or LCase(conexionBD.ConnectionString).Contains(ResourceKeyLookup.GetString(8493)) Then
            nombreBD = conexionBD.Database
        End If

        Return UCase(nombreBD)

    End Function

    ''' <summary>
    ''' Both outputs are reset first, so they stay empty when the query returns no row. The database
    ''' file is the same one AbroConexionInformes uses.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim microsoftydir = ResourceKeyLookup.GetString(8074)
        Dim archivo = microsoftydir & Application.StartupPath & ResourceKeyLookup.GetString(8167)
        Dim conR As New OleDbConnection(archivo)
        ' Open sits outside the Try, so a failed open propagates without reaching the Close in
        ' Finally.
        conR.Open()
        Try
            Dim conexionR As New ConexionNet(conR)

            Dim drr As DataTableReader = conexionR.ConsultaBD_DataTableReader(ResourceKeyLookup.GetString(8506))
            If drr.Read Then
                disco = drr(ResourceKeyLookup.GetString(8567))
                procesador = drr(ResourceKeyLookup.GetString(8578))
            End If
        Finally
            conR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recording the size when a resize starts gives the resizer a baseline for the size change.
    ''' </summary>
    Private Sub OnFormResizeBeginStoreSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _lastWidth = Me.Width
        _lastHeight = Me.Height
    End Sub
End Class
