' Stand-ins for the maker's ServicioWindows and RegistroLogSW (global namespace). There are no
' Windows services on this system: the service is never installed, and installing, removing,
' starting, stopping and updating it cannot be done.
Imports System.IO
Imports System.ServiceProcess

Namespace Global

    Public Class ServicioWindows

        Public Property RutaServicioWindows As String = String.Empty

        Public ReadOnly Property VersionServicioWindows As Integer
            Get
                Return 0
            End Get
        End Property

        ''' <summary>Version of the service that this controller works with.</summary>
        Public Function ObtenerVersionServicioCompatibleConnector() As Integer
            Return 1
        End Function

        ''' <summary>The installed service: Nothing, as none can be installed here.</summary>
        Public Function ObtenerServicioWindows() As ServiceController
            RegistroLogSW.ProcesarLog(Nothing, "ServicioWindows", "No hay servicios de Windows en este sistema", False)
            Return Nothing
        End Function

        Public Function PrepararCarpetaServicioWindows() As String
            Return NoDisponible("PrepararCarpetaServicioWindows", String.Empty)
        End Function

        Public Function ConfigurarServicioWindowsInstallUtil(ByVal Ruta As String, ByVal Desinstalar As Boolean) As Boolean
            Return NoDisponible("ConfigurarServicioWindowsInstallUtil", False)
        End Function

        Public Function IniciarServicio(ByVal Servicio As ServiceController) As Boolean
            Return NoDisponible("IniciarServicio", False)
        End Function

        Public Function PararServicio(ByVal Servicio As ServiceController) As Boolean
            Return NoDisponible("PararServicio", False)
        End Function

        Public Function ActualizarServicioWindows() As Boolean
            Return NoDisponible("ActualizarServicioWindows", False)
        End Function

        Private Function NoDisponible(Of T)(ByVal Proceso As String, ByVal Resultado As T) As T
            RegistroLogSW.ProcesarLog(Nothing, Proceso, "No se puede hacer aquí: no hay servicios de Windows en este sistema", True)
            Return Resultado
        End Function

    End Class

    Public Class RegistroLogSW

        ''' <summary>Writes the message (and the exception) to LOG/ServicioWindows_log_yyyy_MM_dd.txt beside the program.</summary>
        Public Shared Sub ProcesarLog(ByVal Excepcion As Exception, ByVal Modulo As String, ByVal Mensaje As String, ByVal EsError As Boolean)
            Try
                Dim fichero As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LOG", "ServicioWindows_log_" & Now.ToString("yyyy_MM_dd") & ".txt")
                Dim texto As String = If(EsError, "ERROR ", "") & Modulo & vbTab & Mensaje
                If Excepcion IsNot Nothing Then texto &= " " & Excepcion.Message
                JaltaNix.AmAccesos.UtilidadesAccesos.RegistrarLogFichero(fichero, texto)
            Catch
                ' Logging never throws to its caller.
            End Try
        End Sub

    End Class

End Namespace
