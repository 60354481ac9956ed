' Stand-in for the maker's UtilidadesNet.Utilidades1Net (no registry serves it): inserts, updates
' and queries through the connection of the ConexionNet that it is given, and the demo's item
' limit, which is part of the licence and so is always reached here.
Namespace Global.UtilidadesNet

    Public Class Utilidades1Net
        Inherits ConexionNet

        Public Sub New(ByVal conexion As ConexionNet, ByVal disco As String, ByVal proc As String, ByVal nombreBD As String, ByVal ruta As String)
            MyBase.New(conexion._conexion)
        End Sub

        ''' <summary>
        ''' Runs the INSERT that it is given and returns the number of rows added. The other arguments
        ''' are options of the maker's library that this stand-in does not use.
        ''' </summary>
        Public Function Insert_BD_Local(ByVal tabla As String, ByVal sql As String, ByVal opcion1 As String, ByVal opcion2 As Boolean, ByVal opcion3 As String) As Integer
            Return Ejecutar(sql)
        End Function

        ''' <summary>
        ''' The licence stand-in always refuses, so the demo's limit of items is always reached.
        ''' </summary>
        Public Function ComprobarLimiteItems(ByVal tabla As String) As Boolean
            Return True
        End Function
    End Class

End Namespace
