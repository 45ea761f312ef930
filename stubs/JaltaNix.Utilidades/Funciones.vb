' Stand-in for the maker's JaltaNix.Utilidades.Funciones module.
Public Module Funciones

    ''' <summary>Shows a critical (error) message to the user.</summary>
    Public Sub MensajeCrítico(ByVal Mensaje As String)
        MessageBox.Show(Mensaje, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Module
