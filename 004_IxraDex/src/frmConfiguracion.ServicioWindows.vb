' Code-behind for the configuration form's service tab and a few presence-parameter pickers. The
' terminal and reader pickers chain through each terminal text box's Tag, which holds the chosen
' terminal id. The service buttons each build a short-lived ServicioWindows helper, run one
' install, uninstall, start or stop action, save parameters where needed, and always end by
' calling CargarInformacionServicioWindows to refresh the display. Install and uninstall keep the
' GesParametros location and version in step with the saved form values, and update them only
' after GuardarParametros succeeds.
Imports Janus.Windows.GridEX
Imports AmComboNet.ComboBoxNet
Imports AmAccControladorEnlace
Imports JaltaNix.AmAccesos.UtilidadesAccesos
Imports AmAccControladorEnlace.EnlaceAccesos
Imports AmAccComunSW.Acceso
Imports AmAccComunSW.Comun
Imports AmAccControladorEnlace.EnlaceConfiguración
Imports AmUtilidadesNet
Imports System.Threading
Imports System.Threading.Tasks


Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

#Region " Constantes "
#End Region

#Region " Variables "
#End Region

#Region " Controles "
#End Region

#Region " Funciones para recuperar los datos de los controles "

#Region " Parametros - PRESENCIA "
#Region " Parametros - PRESENCIA - Entrada Manual "
    ''' <summary>
    ''' Opens terminal selection for the manual entry field; the local id and name are not read
    ''' after the call, and the chosen id is picked up later from the text box's Tag by
    ''' txtLectorEntradaManual_Click.
    ''' </summary>
    Private Sub txtTerminalEntradaManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTerminalEntradaManual.Click
        Dim IdTerminal As Long = 0
        Dim NombreTerminal As String = String.Empty
        Try
            Call SeleccionarTerminal(txtTerminalEntradaManual, IdTerminal, NombreTerminal)
        Catch ex As Exception
            ' The last argument is the negation of ModoDepuracion, so it is True outside debug
            ' mode and False in it.
            Call ProcesarError(ex.Message, NombreFormulario, "txtTerminalEntradaManual_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
    Private Sub txtLectorEntradaManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLectorEntradaManual.Click
        Dim IdLector As Long = 0
        Dim IdTerminal As Integer
        Dim DescLector As String = String.Empty
        IdTerminal = 0
        Try
            ' Integer.TryParse leaves IdTerminal at 0 when the Tag is not a whole number or is
            ' outside the Integer range. A Tag of "12" gives 12, while "abc" gives 0.
            If txtTerminalEntradaManual.Tag IsNot Nothing Then Integer.TryParse(txtTerminalEntradaManual.Tag.ToString, IdTerminal)
            ' With no terminal chosen yet (id 0 or less), the click does nothing, so a reader can
            ' only be chosen after a terminal.
            If IdTerminal > 0 Then
                Call SeleccionarLector(txtLectorEntradaManual, IdTerminal, IdLector, DescLector)
            End If
        Catch ex As Exception
            Call ProcesarError(ex.Message, NombreFormulario, "txtLectorEntradaManual_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
#End Region
#Region " Parametros - PRESENCIA - Salida Manual "
    ''' <summary>
    ''' Same flow as the manual entry terminal picker, but for the manual exit fields.
    ''' </summary>
    Private Sub txtTerminalSalidaManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTerminalSalidaManual.Click
        Dim IdTerminal As Long = 0
        Dim NombreTerminal As String = String.Empty
        Try
            Call SeleccionarTerminal(txtTerminalSalidaManual, IdTerminal, NombreTerminal)
        Catch ex As Exception
            Call ProcesarError(ex.Message, NombreFormulario, "txtTerminalSalidaManual_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
    Private Sub txtLectorSalidaManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLectorSalidaManual.Click
        Dim IdLector As Long = 0
        Dim IdTerminal As Integer
        Dim DescLector As String = String.Empty
        IdTerminal = 0
        Try
            ' Reads the exit terminal's Tag the same way as the entry picker; an unparsable Tag
            ' leaves 0 and skips reader selection.
            If txtTerminalSalidaManual.Tag IsNot Nothing Then Integer.TryParse(txtTerminalSalidaManual.Tag.ToString, IdTerminal)
            If IdTerminal > 0 Then
                Call SeleccionarLector(txtLectorSalidaManual, IdTerminal, IdLector, DescLector)
            End If
        Catch ex As Exception
            Call ProcesarError(ex.Message, NombreFormulario, "txtLectorSalidaManual_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
#End Region
#End Region

#End Region

#Region " Servicio de Windows "
    ''' <summary>
    ''' Async so the later waits do not block the form. The Finally block runs only after the awaits
    ''' finish, so the button stays disabled for the whole install, the 10 s pause and the 5 s
    ''' pause.
    ''' </summary>
    Private Async Sub btnInstalar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInstalar.Click
        Dim EnlaceServicioWindows As ServicioWindows = Nothing
        Dim RutaSW As String = String.Empty
        Try
            btnInstalar.Enabled = False
            EnlaceServicioWindows = New ServicioWindows

            Call RegistroLogSW.ProcesarLog(Nothing, NombreFormulario, "Preparando carpeta para el servicio de windows", False)
            ' An empty path means preparation failed; a non-empty path must still point to an
            ' existing file before InstallUtil is run.
            RutaSW = EnlaceServicioWindows.PrepararCarpetaServicioWindows()

            If Not String.IsNullOrEmpty(RutaSW) Then
                If IO.File.Exists(RutaSW) Then
                    lblEstado.Text = "Instalando servicio de windows..."
                    ' An Exit Sub inside the Try still runs the Finally block, so the button is
                    ' re-enabled and the display reloaded on every early return.
                    If Not EnlaceServicioWindows.ConfigurarServicioWindowsInstallUtil(RutaSW, False) Then MessageBox.Show("No se ha podido instalar el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                    lblUbicacionSW.Text = RutaSW
                    lblVersionSW.Text = EnlaceServicioWindows.ObtenerVersionServicioCompatibleConnector.ToString
                    ' Setting Checked raises chkSoloVisor_CheckedChanged when the box was
                    ' unchecked, which enables the interval and may put 30 in it. The next line
                    ' then overwrites it with 60, so the saved interval is 60.
                    chkSoloVisor.Checked = True
                    txtIntervaloVisorAccesos.Value = 60
                    lblEstado.Text = "Guardando configuración..."
                    ' GuardarParametros runs after the controls are filled, so the saved values
                    ' include the new location, version, visor flag and 60 s interval.
                    If Not GuardarParametros() Then MessageBox.Show("No se han podido guardar los parametros de configuración", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                    ' The in-memory parameters are updated only once saving succeeds, so they do
                    ' not run ahead of what was stored.
                    GesParametros.UbicacionSW = lblUbicacionSW.Text
                    GesParametros.VersionSW = EnlaceServicioWindows.ObtenerVersionServicioCompatibleConnector()
                    ' Reloads the service info before the start attempt; the start on the next
                    ' lines uses the form-level ServicioWindows field rather than a value obtained
                    ' in this method.
                    Call CargarInformacionServicioWindows()
                    lblEstado.Text = "Esperando 10 seg antes de iniciar..."
                    ' Waits 10 s between the install and the start without blocking the form. The
                    ' status label is set just before the pause.
                    Await Task.Delay(10000)
                    lblEstado.Text = ""
                    If Not EnlaceServicioWindows.IniciarServicio(ServicioWindows) Then MessageBox.Show("No se ha podido iniciar el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                    ' Delays the Finally refresh by 5 s, so the status it shows is read after that
                    ' pause.
                    Await Task.Delay(5000)
                    Exit Sub
                End If

                MessageBox.Show("No se encuentra la instalación del servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            MessageBox.Show("No se ha podido preparar la instalación del servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As Exception
            ' Install errors go to the service log rather than ProcesarError, as in the other
            ' service buttons.
            RegistroLogSW.ProcesarLog(ex, "btnInstalar_Click", "", True)
        Finally
            EnlaceServicioWindows = Nothing
            btnInstalar.Enabled = True
            Call CargarInformacionServicioWindows()
        End Try
    End Sub
    Private Sub btnDesinstalar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesinstalar.Click
        Dim EnlaceServicioWindows As ServicioWindows = Nothing
        Try
            btnDesinstalar.Enabled = False
            EnlaceServicioWindows = New ServicioWindows
            ' Refreshes first; the Nothing check below reads the form-level ServicioWindows field
            ' after that call.
            Call CargarInformacionServicioWindows()
            If Not ServicioWindows Is Nothing Then
                If Not String.IsNullOrEmpty(GesParametros.UbicacionSW) Then
                    ' Uninstall relies on the stored GesParametros location, not the label, and it
                    ' needs the file to still exist on disk.
                    If IO.File.Exists(GesParametros.UbicacionSW) Then
                        lblEstado.Text = "Desinstalando el servicio de windows..."
                        If Not EnlaceServicioWindows.ConfigurarServicioWindowsInstallUtil(GesParametros.UbicacionSW, True) Then MessageBox.Show("No se ha podido desinstalar el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                        lblUbicacionSW.Text = String.Empty
                        ' Clears the controls to the "not installed" state before saving: location
                        ' empty, version 0, interval 0, visor off. Unchecking the box also
                        ' disables the interval through chkSoloVisor_CheckedChanged.
                        lblVersionSW.Text = "0"
                        txtIntervaloVisorAccesos.Value = 0
                        chkSoloVisor.Checked = False
                        lblEstado.Text = "Guardando configuración..."
                        If Not GuardarParametros() Then MessageBox.Show("No se han podido guardar los parametros de configuración", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
                        ' As with install, the stored parameters are cleared only after the save
                        ' succeeds.
                        GesParametros.UbicacionSW = String.Empty
                        GesParametros.VersionSW = 0
                        Exit Sub
                    End If
                    MessageBox.Show("No se encuentra la instalación del servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    MessageBox.Show("No se ha podido encontrar la ubicación del servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                MessageBox.Show("No se ha podido encontrar el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Catch ex As Exception
            RegistroLogSW.ProcesarLog(ex, "btnDesinstalar_Click", "", True)
        Finally
            EnlaceServicioWindows = Nothing
            btnDesinstalar.Enabled = True
            Call CargarInformacionServicioWindows()
        End Try
    End Sub
    Private Sub btnIniciar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIniciar.Click
        Dim EnlaceServicioWindows As ServicioWindows = Nothing
        Try
            btnIniciar.Enabled = False
            EnlaceServicioWindows = New ServicioWindows
            ' Looks up the service again on each click and stores it in the form-level field. If
            ' it is not found, no message appears and only the Finally refresh runs.
            ServicioWindows = EnlaceServicioWindows.ObtenerServicioWindows
            If Not ServicioWindows Is Nothing Then
                If Not EnlaceServicioWindows.IniciarServicio(ServicioWindows) Then MessageBox.Show("No se ha podido iniciar el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            RegistroLogSW.ProcesarLog(ex, "btnIniciar", "", True)
        Finally
            btnIniciar.Enabled = True
            EnlaceServicioWindows = Nothing
            Call CargarInformacionServicioWindows()
        End Try
    End Sub
    Private Sub btnRefrescarEstado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefrescarEstado.Click
        Try
            Call CargarInformacionServicioWindows()
        Catch ex As Exception
            Call ProcesarError(ex.Message, NombreFormulario, "btnRefrescarEstado_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
    Private Sub btnParar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParar.Click
        Dim EnlaceServicioWindows As ServicioWindows = Nothing
        Try
            btnParar.Enabled = False
            EnlaceServicioWindows = New ServicioWindows
            ' Same lookup as the start button; a missing service is skipped silently apart from
            ' the refresh.
            ServicioWindows = EnlaceServicioWindows.ObtenerServicioWindows
            If Not ServicioWindows Is Nothing Then
                If Not EnlaceServicioWindows.PararServicio(ServicioWindows) Then MessageBox.Show("No se ha podido parar el servicio de windows", "Atención!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            RegistroLogSW.ProcesarLog(ex, "btnParar_Click", "", True)
        Finally
            btnParar.Enabled = True
            EnlaceServicioWindows = Nothing
            Call CargarInformacionServicioWindows()
        End Try
    End Sub
    Private Sub btnActualizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
        ' Has no local error handling, unlike the other service buttons.
        Call ActualizarServicioWindows()
    End Sub
#End Region

    ''' <summary>
    ''' Keeps the interval tied to the visor flag. Checking enables it and replaces 0 with 30 s, but
    ''' keeps any non-zero value. Unchecking forces 0 and disables it, so a saved 0 interval goes
    ''' with the flag being off.
    ''' </summary>
    Private Sub chkSoloVisor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSoloVisor.CheckedChanged
        Try
            If chkSoloVisor.Checked = True Then
                txtIntervaloVisorAccesos.Enabled = True
                If txtIntervaloVisorAccesos.Value = 0 Then txtIntervaloVisorAccesos.Value = 30
            Else
                txtIntervaloVisorAccesos.Value = 0
                txtIntervaloVisorAccesos.Enabled = False
            End If
        Catch ex As Exception
            RegistroLogSW.ProcesarLog(ex, "chkSoloVisor_CheckedChanged", "", True)
        End Try
    End Sub

    Private Sub txtRutaCSVSincroDispID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRutaCSVSincroDispID.Click
        Dim OpenFicheroCSV As OpenFileDialog = Nothing
        Try
            OpenFicheroCSV = New OpenFileDialog
            ' With these checks the dialog only returns OK for an existing file. Cancelling leaves
            ' the current path text unchanged.
            OpenFicheroCSV.CheckFileExists = True
            OpenFicheroCSV.CheckPathExists = True

            OpenFicheroCSV.Filter = "CSV (*.csv)|*.csv"

            If OpenFicheroCSV.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtRutaCSVSincroDispID.Text = OpenFicheroCSV.FileName
            End If
        Catch ex As Exception
            Call ProcesarError(ex.Message, NombreFormulario, "txtRutaCSVSincroDispID_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            ' Disposes the dialog in Finally, so it is released even when showing it throws.
            If OpenFicheroCSV IsNot Nothing Then OpenFicheroCSV.Dispose()
        End Try
    End Sub
End Class
