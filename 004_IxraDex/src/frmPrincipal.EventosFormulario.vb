' Handles the main window's lifecycle: one-time set-up on Load (log folder and daily log file
' name, statistics dictionaries, single-instance check, debug flag from the command line), loading
' of parameters on the first Activated, digit capture for a keyboard barcode reader, and hiding to
' the tray instead of closing. Load and Activated each guard themselves with shared state (the
' statistics dictionary and m_FormActivo) so their work runs once although the events repeat.
' GesParametros, loaded in Activated, decides whether the grid is formatted and whether Iniciar or
' Configurar runs. Every handler logs its exceptions through RegistrarLog and shows them only in
' debug mode.
Imports JaltaNix.AmAccesos.Constantes
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing
Imports C1.Win.C1FlexGrid
Imports Janus.Windows.GridEX
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub frmPrincipal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim mstrArchivoParametros As String = String.Empty
        Try
            ' The flag is set before any work, so later activations (each time the window regains
            ' focus) skip this block even if loading the parameters failed; there is no retry.
            If m_FormActivo = False Then
                m_FormActivo = True
                ' The parameters file is controlador.ini in the same folder as the executing
                ' assembly.
                mstrArchivoParametros = Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "controlador.ini")
                Try
                    ' If this throws, GesParametros keeps whatever value it had, and the Nothing
                    ' check below then decides whether the failure message is shown.
                    GesParametros = Parametros.RecuperarParametros(mstrArchivoParametros)
                Catch ex As Exception
                    JaltaNix.AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "frmPrincipal_Activated", MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
                End Try
                If Not GesParametros Is Nothing Then
                    EstablecerPropiedadesRejillaAccesos()
                    ' Configuration is demanded only when both the Access location and the SQL
                    ' server are blank; either one set is enough to call Iniciar.
                    If GesParametros.UbicacionAccess.Trim = String.Empty And _
                        GesParametros.ServidorSql.Trim = String.Empty Then
                        JaltaNix.Utilidades.Funciones.MensajeCrítico("Para el correcto funcionamiento, es necesario configurar los parametros")
                        Configurar()
                    Else
                        Iniciar()
                        ' The manual entry and exit buttons are updated only on the Iniciar path;
                        ' after Configurar they keep their current state.
                        btnEntradaManual.Enabled = GesParametros.EntradaSalidaManual
                        btnSalidaManual.Enabled = GesParametros.EntradaSalidaManual
                    End If


                    ' Dimensions are loaded and the Sporttia sync is requested on both branches;
                    ' EnlaceControlador is checked because it can be Nothing at this point.
                    CargarDimensiones()
                    If Not EnlaceControlador Is Nothing Then
                        EnlaceControlador.SincronizarSporttia(True)
                    End If
                Else
                    MessageBox.Show("No se han podido recuperar los parámetros", "Atención!!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        Catch ex As Exception
            If ModoDepuracion Then JaltaNix.AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Activando Formulario", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "Activando Formulario")
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when the controller reports a keyboard barcode reader: Enter submits the text
    ''' gathered in txtCodigoBarras with the current time, and other keys add digits to it.
    ''' </summary>
    Private Sub frmPrincipal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Caracter As Char
        Dim mblnHayLectorCard As Boolean = False
        Try
            If Not EnlaceControlador Is Nothing Then
                mblnHayLectorCard = EnlaceControlador.HayLectorCodigoBarrasTeclado
            End If
            If mblnHayLectorCard Then
                If e.KeyCode = Keys.Enter Then
                    If Not EnlaceControlador Is Nothing Then
                        EnlaceControlador.ProcesarCodigoBarrasTeclado(txtCodigoBarras.Text, Now)
                    Else
                        Funciones.RegistrarLog("La instancia EnlaceControlador no se ha iniciado", NombreFormulario, "frmPrincipal_KeyDown")
                    End If
                Else
                    ' Chr on the key code gives '0'–'9' for the top-row digit keys (codes 48–57);
                    ' numeric keypad codes (96–105) give non-digit characters and are dropped by
                    ' the check below.
                    Caracter = Chr(e.KeyCode)
                    If Char.IsDigit(Caracter) Then
                        ' When the text box has focus it receives the typed character itself, so
                        ' appending here as well would double it.
                        If txtCodigoBarras.ContainsFocus = False Then
                            txtCodigoBarras.Text &= Chr(e.KeyCode)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            If ModoDepuracion Then JaltaNix.AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "frmPrincipal_KeyDown", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "frmPrincipal_KeyDown")
        End Try
    End Sub

    Private Sub frmPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Procesos() As Process
        Dim strModoDepuracion As String = String.Empty
        Dim dblTamaño As Double = 0
        Try
            ' Mono raises Load again each time ShowInTaskbar changes (hiding to the tray and
            ' showing again): the set-up below is done once.
            If dicEstadisticasAcceso IsNot Nothing Then Exit Sub
            Control.CheckForIllegalCrossThreadCalls = False
            If Directory.Exists(Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "LOG")) = False Then
                Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "LOG"))
            End If
            ' The log name uses the date at load time (yyyy_MM_dd), so the file is fixed for the
            ' whole run.
            FicheroLog = Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "LOG", "AccControlador_log_" & Now.ToString("yyyy_MM_dd") & ".txt")
            Me.Icon = My.Resources.AMS
            ' Creating this dictionary is what marks Load as done for the guard above; an
            ' exception before this line leaves it Nothing, so Load runs its set-up again next
            ' time.
            dicEstadisticasAcceso = New Collections.Concurrent.ConcurrentDictionary(Of String, EstadisticasAcceso)
            FechaHoraInicioEstadisticasAcceso = Date.Now

            dicEstadisticasConexion = New Collections.Concurrent.ConcurrentDictionary(Of String, EstadisticasConexion)
            FechaHoraInicioEstadisticasConexion = Date.Now

            ' The list includes this process, so a length above 1 means another instance with the
            ' same product name is running.
            Procesos = Process.GetProcessesByName(Application.ProductName)
            If Procesos.Length > 1 Then
                MessageBox.Show("La aplicación controlador ya esta activa.", "Am/Controlador", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Salir()
            End If
            ' Debug mode is turned on when any command-line argument, trimmed and upper-cased,
            ' equals DEPURACION; the first argument is the executable path.
            ModoDepuracion = False
            For Each strModoDepuracion In Environment.GetCommandLineArgs
                If strModoDepuracion.ToUpper.Trim = "DEPURACION" Then
                    ModoDepuracion = True
                    ebAccesos.Groups("Visor").Text = "Visor (Modo Depuración)"
                End If
            Next
            ' The tray icon stays hidden while the window is on screen; FormClosing makes it
            ' visible when the window is sent to the tray.
            niTray.Visible = False
        Catch ex As Exception
            If ModoDepuracion Then JaltaNix.AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Cargando Formulario", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "Cargando Formulario")
        End Try
    End Sub

    Private Sub frmPrincipal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A close request made by the user is cancelled, and the window is hidden to
            ' the tray instead. Quitting has to go through a path that does not rely on this
            ' handler closing the form.
            If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
            ' Other close reasons, such as a system shutdown or an application exit, leave Cancel
            ' unset and let the form close.
            e.Cancel = True
            Me.niTray.Visible = True
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
        Catch ex As Exception
            If ModoDepuracion Then JaltaNix.AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Activando Tray Formulario", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "Activando Tray Formulario")
        End Try
    End Sub

    ''' <summary>
    ''' Adds one format condition to the visor grid, drawing rows whose Autorizado value is True in
    ''' bold on light green. Each call adds another condition; it is reached only from the
    ''' first-activation block.
    ''' </summary>
    Private Sub EstablecerPropiedadesRejillaAccesos()
        Dim formatoCumplidas As GridEXFormatCondition
        Try


            ' The column is looked up by name; if it is absent the exception is logged and the
            ' grid is left without formatting.
            formatoCumplidas = New GridEXFormatCondition(jgVisor.RootTable.Columns("Autorizado"), ConditionOperator.Equal, True)
            formatoCumplidas.FormatStyle.BackColor = Color.LightGreen
            formatoCumplidas.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True

            jgVisor.RootTable.FormatConditions.Add(formatoCumplidas)
        Catch ex As Exception
            If ModoDepuracion Then JaltaNix.AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "EstablecerPropiedadesRejillaAccesos", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "EstablecerPropiedadesRejillaAccesos")
        End Try
    End Sub


End Class
