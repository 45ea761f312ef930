' On first activation, loads the stored parameters and the Windows service details. If automatic
' update is enabled, it updates the service and then calls Salir. ActualizarServicioWindows finds
' the service and checks the path in lblUbicacionSW. It then runs the update, shows the new
' version and saves the parameters, counting each failure.
Imports System.ServiceProcess
Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

#Region "Métodos del formulario"
    Private Sub frmConfiguracion_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' Activated fires every time the form regains focus, so FormActivo makes this setup
            ' run only once.
            If Not FormActivo Then
                FormActivo = True
                Me.Icon = My.Resources.AMS
                Call CargarParametros()
                'Informacion Servicio Windows
                Call CargarInformacionServicioWindows()
                ' In automatic mode the update runs unattended and Salir is called whatever the
                ' update returns.
                If ActualizacionAutomaticaServicioWindows Then
                    Call ActualizarServicioWindows()
                    Call Salir()
                End If
            End If
        Catch ex As Exception
            ' IIf passes False in debug mode and True otherwise.
            JaltaNix.AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Cargando Formulario", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(General.ModoDepuracion, False, True))
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when no branch incremented ErroresEvento.
    ''' </summary>
    Private Function ActualizarServicioWindows() As Boolean
        Dim EnlaceServicioWindows As Global.ServicioWindows = Nothing

        Dim ErroresEvento As Long = 0

        Try
            btnActualizar.Enabled = False
            EnlaceServicioWindows = New Global.ServicioWindows
            Me.ServicioWindows = EnlaceServicioWindows.ObtenerServicioWindows
            If Not Me.ServicioWindows Is Nothing Then
                If Not String.IsNullOrEmpty(lblUbicacionSW.Text) Then
                    ' A path that no longer exists counts as an error without showing a message,
                    ' unlike the other failure branches.
                    If System.IO.File.Exists(lblUbicacionSW.Text) Then
                        EnlaceServicioWindows.RutaServicioWindows = lblUbicacionSW.Text
                        If Not EnlaceServicioWindows.ActualizarServicioWindows Then
                            MessageBox.Show("No se ha podido parar el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ErroresEvento += 1
                        Else
                            lblVersionSW.Text = EnlaceServicioWindows.VersionServicioWindows.ToString
                            ' Parameters are saved only after a successful update.
                            Call GuardarParametros()
                        End If
                    Else
                        ErroresEvento += 1
                    End If
                Else
                    MessageBox.Show("No se encuentra la instalación del servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ErroresEvento += 1
                End If
            Else
                MessageBox.Show("No se ha encontrado el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ErroresEvento += 1
            End If
        Catch ex As Exception
            ' Exceptions are logged instead of shown and count as one error.
            RegistroLogSW.ProcesarLog(ex, "ActualizarServicioWindows", "", True)
            ErroresEvento += 1
        Finally
            ' The Finally block runs on every path, including exceptions, so the button is always
            ' re-enabled and the service details are reloaded.
            btnActualizar.Enabled = True
            EnlaceServicioWindows = Nothing
            Call CargarInformacionServicioWindows()
        End Try
        Return ErroresEvento = 0
    End Function
#End Region
End Class
