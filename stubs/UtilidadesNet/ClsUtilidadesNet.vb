' Stand-in for the maker's licence check in UtilidadesNet (no registry serves it). It always
' refuses: the licence type is 4, the type that is never valid, and no date check passes.
Namespace Global.UtilidadesNet

    Public Class ClsUtilidadesNet

        Public Function ObtenerTipoLic() As String
            Return "4"
        End Function

        Public Function ComprobarFechas(ByVal tipoLicencia As Integer) As Boolean
            Return False
        End Function
    End Class

End Namespace
