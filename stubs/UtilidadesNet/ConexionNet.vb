' Stand-in for the maker's UtilidadesNet.ConexionNet (no registry serves it): runs the program's
' SQL on its data file through the OleDb stand-in.
Imports System.Configuration
Imports System.Data.OleDb

Namespace Global.UtilidadesNet

    Public Class ConexionNet
        Public _conexion As OleDbConnection

        Public Sub New(ByVal conexion As OleDbConnection)
            _conexion = conexion
            If _conexion.State = ConnectionState.Closed Then _conexion.Open()
        End Sub

        ''' <summary>
        ''' Opens the data file that the appSettings entry ArchivoDatos of App.config names, a path
        ''' relative to the program's folder.
        ''' </summary>
        Public Shared Function AbrirConexion() As ConexionNet
            Dim archivo As String = IO.Path.Combine(Application.StartupPath, ConfigurationManager.AppSettings("ArchivoDatos"))
            Return New ConexionNet(New OleDbConnection("Data Source=" & archivo))
        End Function

        Public Function ConsultaBD_DataTable(ByVal sql As String) As DataTable
            Dim tabla As New DataTable
            Dim da As New OleDbDataAdapter(sql, _conexion)
            da.Fill(tabla)
            Return tabla
        End Function

        Public Function ConsultaBD_DataTableReader(ByVal sql As String) As DataTableReader
            Return ConsultaBD_DataTable(sql).CreateDataReader()
        End Function

        ''' <summary>
        ''' Runs "UPDATE tabla SET campos WHERE where" and returns the number of rows changed. The
        ''' other arguments are options of the maker's library that this stand-in does not use.
        ''' </summary>
        Public Function Update_BD_Local(ByVal tabla As String, ByVal campos As String, ByVal opcion1 As String, ByVal opcion2 As Boolean, ByVal where As String, ByVal opcion3 As Boolean, ByVal opcion4 As String, ByVal opcion5 As String, ByVal opcion6 As String, ByVal opcion7 As Integer) As Integer
            Return Ejecutar("UPDATE " & tabla & " SET " & campos & " WHERE " & where)
        End Function

        Friend Function Ejecutar(ByVal sql As String) As Integer
            Dim orden = _conexion.CreateCommand()
            orden.CommandText = sql
            Return orden.ExecuteNonQuery()
        End Function
    End Class

End Namespace
