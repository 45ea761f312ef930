' Stand-in for the maker's licence library AMLicencias (CClavesAM / CClavesAMClass). It always
' refuses: ComprobarLlave never answers a licensed code, so the program runs as a demonstration,
' and the activation always fails.
Public Class CClavesAM

    ''' <summary>Identifier of the program whose licence is checked.</summary>
    Public Property Aplicacion As String = ""

    ''' <summary>Name of the product, shown by the activation.</summary>
    Public Property Producto As String = ""

    Public ReadOnly Property CodigoLicencia As String = ""
    Public ReadOnly Property NumeroIDMaquina As String = ""
    Public ReadOnly Property ComputadorasAutorizadas As Long
    Public ReadOnly Property NumeroPermitido As Long

    ''' <summary>Checks the licence file of the program. No licence is ever found: the answer is
    ''' always -1 (demonstration).</summary>
    Public Function ComprobarLlave(ByVal Fichero As String, ByVal Clave As String, ByVal TerminalServer As Boolean, ByVal Modulo As Integer, ByVal Codigo As Integer) As Integer
        Return -1
    End Function

    ''' <summary>The activation service can't be reached: the activation fails and says so.</summary>
    Public Sub RealizarActivacion()
        MessageBox.Show("No se ha podido realizar la activación de la licencia de " & Producto & "." & vbCrLf &
                        "El programa sigue en versión de demostración.", "Activación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

End Class

Public Class CClavesAMClass
    Inherits CClavesAM
End Class
