' Stand-in for the maker's JaltaNix.AmAccesos.UtilidadesAccesos module.
Public Module UtilidadesAccesos

    ''' <summary>Reports an error: always to the trace, and to the user when mostrar is True.</summary>
    Public Sub ProcesarError(ByVal mensaje As String, ByVal modulo As String, ByVal proceso As String,
                             Optional ByVal botones As MessageBoxButtons = MessageBoxButtons.OK,
                             Optional ByVal icono As MessageBoxIcon = MessageBoxIcon.Error,
                             Optional ByVal mostrar As Boolean = True,
                             Optional ByVal ultimo As Boolean = False)
        Trace.WriteLine(modulo & " - " & proceso & ": " & mensaje)
        If mostrar Then MessageBox.Show(mensaje, modulo & " - " & proceso, botones, icono)
    End Sub

End Module
