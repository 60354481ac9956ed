Imports System.Reflection
Imports Mono.Data.Sqlite

' WinForms under Mono wants one thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The customers screen as a host program builds it (frmPrincipal.Instance), on a data file made
''' from the project's schema with the rows that a test writes; events are raised as a user would.
''' </summary>
Friend Class Pantalla
    Public Const Filas As String = "insert into Clientes(idcliente,codigo,nombre,apellidos,poblacion,telefono) values(1,1,'Ana','Garcia','Madrid','911'),(2,2,'Juan','Lopez','Sevilla','955');"
    Public ReadOnly Ruta As String = IO.Path.GetTempFileName()
    Public ReadOnly Form As frmPrincipal
    ''' <summary>What stopped the form's Load, as the program raises it when the screen is shown.</summary>
    Public ReadOnly Carga As Exception

    Public Sub New(ByVal filas As String, Optional ByVal idioma As String = "")
        Consultar(IO.File.ReadAllText("Clientes.sql") & filas)
        GetType(frmPrincipal).GetField("m_frmInstance", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Nothing)
        Form = frmPrincipal.Instance(Conexion(), "C:", "\Clientes", idioma)
        Carga = Lanzar(Form, "Load")
    End Sub

    ''' <summary>A new OleDb connection to the data file: the stand-in of the Clientes assembly.</summary>
    Public Function Conexion() As Object
        Return Activator.CreateInstance(GetType(frmPrincipal).Assembly.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Ruta)
    End Function

    Public Function Consultar(ByVal sql As String) As Object
        Using conexion As New SqliteConnection("Data Source=" & Ruta)
            conexion.Open()
            Dim orden = conexion.CreateCommand()
            orden.CommandText = sql
            Return orden.ExecuteScalar()
        End Using
    End Function

    Public Property Campo(ByVal nombre As String) As Object
        Get
            Return GetType(frmPrincipal).GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
        End Get
        Set(ByVal valor As Object)
            GetType(frmPrincipal).GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Form, valor)
        End Set
    End Property

    ''' <summary>Shows a customer on the card, as a search does, and clicks Modificar.</summary>
    Public Sub Modificar(ByVal codigo As Integer)
        Campo("idClienteActual") = codigo
        Form.cargardatoscliente()
        Pulsar(Form.cmdmodificar)
    End Sub

    ''' <summary>Raises an event (On + evento) and gives the exception that stopped its handlers.</summary>
    Public Function Lanzar(ByVal control As Control, ByVal evento As String, Optional ByVal argumentos As EventArgs = Nothing) As Exception
        Try
            control.GetType().GetMethod("On" & evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {If(argumentos, EventArgs.Empty)})
            Return Nothing
        Catch ex As TargetInvocationException
            Return ex.InnerException
        End Try
    End Function

    Public Function Pulsar(ByVal control As Control) As Exception
        Return Lanzar(control, "Click")
    End Function

    ''' <summary>
    ''' Runs an action and answers the modal dialog that it opens with the dialog's accept or cancel
    ''' button; gives the dialog, or Nothing when none opened.
    ''' </summary>
    Public Function Responder(ByVal accion As Action, Optional ByVal aceptar As Boolean = True) As Form
        Dim dialogo As Form = Nothing
        Using reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick, Sub()
                                       dialogo = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                       If dialogo Is Nothing Then Return
                                       reloj.Stop()
                                       Dim boton As IButtonControl = If(aceptar, dialogo.AcceptButton, dialogo.CancelButton)
                                       boton.PerformClick()
                                   End Sub
            reloj.Start()
            accion()
        End Using
        Return dialogo
    End Function

    ''' <summary>
    ''' Whether a control is set visible, though its form is not shown (Mono keeps it in is_visible).
    ''' </summary>
    Public Shared Function Visible(ByVal control As Control) As Boolean
        Return GetType(Control).GetField("is_visible", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(control)
    End Function

    ''' <summary>The text of a message box (Mono's MessageBoxForm keeps it in msgbox_text).</summary>
    Public Shared Function Mensaje(ByVal dialogo As Form) As String
        Return dialogo.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo)
    End Function

    ''' <summary>
    ''' A job stops where it needs a hidden string: here the start screen's query of the grid.
    ''' </summary>
    Public Shared Sub ParaEnLaRejillaOculta(ByVal ex As Exception)
        Assert.NotNull(ex)
        Assert.Contains("cargarGridtodosClientes", ex.StackTrace)
    End Sub
End Class
