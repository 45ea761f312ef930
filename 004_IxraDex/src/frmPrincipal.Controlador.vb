' Connects the main form to the access-control link and shows what it reports. Iniciar opens the
' main connection and then takes one of two paths. In Windows-service mode it locks the control
' buttons and can start a viewer timer that polls Fichajes. Otherwise it creates
' ControladorEnlace, opens the optional history and presence connections, subscribes form handlers
' to the controller's events and starts it. Handlers that may run off the UI thread re-enter
' themselves through Me.Invoke before touching controls. Desconectar undoes this: it stops the
' controller, closes connections, stops timers, removes the same handlers and disposes the
' controller.
#Region " Librerias"

Imports AmAccesos.Dispositivos
Imports JaltaNix.AmAccesos
Imports JaltaNix.AmAccesosSP
Imports JaltaNix.AmAccesos.Descargas.Sporttia
Imports JaltaNix.AmAccesos.Dispositivos
Imports JaltaNix.AmAccesos.Tarjetas
Imports JaltaNix.AmComun
Imports JaltaNix.AmGrid
Imports JaltaNix.AmSinc
Imports JaltaNix.AmUtilidades
Imports Janus.Windows.GridEX
Imports Microsoft.SqlServer.Management.Sdk.Sfc

#End Region

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "  Metodos Privados "

#Region "Subprocesos"
    'Delegado para visualizar los eventos de registrar acceso en la rejilla de accesos 
    Private Delegate Sub AñadirLineaAccesoCallBack(ByVal Autorizado As Boolean, ByVal CodTerminal As Long, ByVal Terminal As String, ByVal CodLector As Long, ByVal Lector As String, ByVal CodPersonal As Long, ByVal NombrePersonal As String, ByVal Fecha As Date, ByVal RutaFoto As String, ByVal MotivoRechazo As Integer, ByVal Maestra As Boolean, ByVal Entrada As Boolean)
    ''' <summary>
    ''' Adds one access event to jgVisor. It is reached from the controller's RegistrarAcceso event,
    ''' possibly on a worker thread, and from ActualizarDatosModoVisor on the UI thread. When called
    ''' off the UI thread, it packs its arguments and calls itself again through Me.Invoke, so every
    ''' grid change happens on the form's thread.
    ''' </summary>
    Private Sub AñadirLineaAccesos(ByVal Autorizado As Boolean, ByVal CodTerminal As Long, ByVal Terminal As String, ByVal CodLector As Long, ByVal Lector As String, ByVal CodPersonal As Long, ByVal NombrePersonal As String, ByVal Fecha As Date, ByVal RutaFoto As String, ByVal MotivoRechazo As Integer, ByVal Maestra As Boolean, ByVal Entrada As Boolean)

        Dim fila As GridEXRow
        Dim DetallesRechazo As String
        ' Holds the full-size photo only long enough to build the thumbnail. It stays Nothing when
        ' there is no photo or when the call is only marshaling.
        Dim imagen As System.Drawing.Image

        imagen = Nothing

        Dim oCallBack As AñadirLineaAccesoCallBack = Nothing

        Try

            '   Invocamos al delegado si es necesario
            If jgVisor.InvokeRequired Then

                oCallBack = AddressOf Me.AñadirLineaAccesos

                ' Args(11) gives twelve slots, indexes 0 to 11, one per parameter in declaration
                ' order. Invoke binds them by position, so reordering them would pass values into
                ' the wrong parameters or fail the call.
                Dim Args(11) As Object
                Args(0) = Autorizado
                Args(1) = CodTerminal
                Args(2) = Terminal
                Args(3) = CodLector
                Args(4) = Lector
                Args(5) = CodPersonal
                Args(6) = NombrePersonal
                Args(7) = Fecha
                Args(8) = RutaFoto
                Args(9) = MotivoRechazo
                Args(10) = Maestra
                Args(11) = Entrada

                ' Invoke is synchronous: the raising thread waits until the row is added. The
                ' re-entered call sees InvokeRequired False and takes the Else branch.
                Me.Invoke(oCallBack, Args)

            Else

                ' The rejection detail is read from the controller at display time rather than
                ' passed with the event. It reflects whatever the controller holds when the row is
                ' drawn.
                DetallesRechazo = String.Empty
                If EnlaceControlador IsNot Nothing Then
                    DetallesRechazo = EnlaceControlador.ObtenerDetalleMotivoRechazo()
                End If

                Dim Motivo As String = String.Empty

                ' Reason text is built only for a nonzero MotivoRechazo. For example, code 3 with
                ' details "X" gives the text for 3, then ".X". Zero leaves the column empty. When
                ' there is no controller, the details are empty and the text ends in a dot.
                If MotivoRechazo <> 0 Then
                    Motivo = String.Format("{0}.{1}", ObtenerTextoMotivoRechazo(MotivoRechazo), DetallesRechazo)
                Else
                    Motivo = String.Empty
                End If

                ' The grid is not a rolling window. Once it holds more than 100 rows, it is
                ' emptied completely before the new row is added, so the 102nd event leaves a
                ' single row.
                If jgVisor.RowCount > 100 Then
                    jgVisor.ClearItems()
                End If

                ' Lo añadimos a la rejilla
                fila = jgVisor.AddItem(Autorizado,
                                       RutaFoto,
                                       CodPersonal,
                                       NombrePersonal,
                                       CodTerminal,
                                       Terminal,
                                       CodLector,
                                       Lector,
                                       Fecha.ToString("dd/MM/yyyy"),
                                       Fecha.ToString("HH:mm:ss"),
                                       Entrada,
                                       MotivoRechazo,
                                       Maestra,
                                       Motivo)

                ' Cell changes are made between BeginEdit and EndEdit so they are committed
                ' together. Format then reapplies the row's formatting.
                fila.BeginEdit()

                ' A zero or negative TamaFuente keeps the grid's default font. A positive value
                ' gives this row its own style at that size.
                If TamaFuente > 0 Then
                    fila.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle()
                    fila.RowStyle.Font = New Font("Microsoft Sans Serif", CSng(TamaFuente))
                End If

                ' The EntradaSalida cell is overwritten with an icon from ilAccesos: image 0 for
                ' entry, 1 for exit.
                If Entrada Then
                    fila.Cells("EntradaSalida").Value = ilAccesos.Images(0)
                Else
                    fila.Cells("EntradaSalida").Value = ilAccesos.Images(1)
                End If

                ' A photo is loaded only for a non-empty path to an existing file.
                ' ActualizarDatosModoVisor always passes String.Empty, so viewer-mode rows never
                ' show a photo.
                If RutaFoto <> String.Empty Then
                    If IO.File.Exists(RutaFoto) Then
                        imagen = System.Drawing.Image.FromFile(RutaFoto)

                        ' GetThumbnailImage returns a new 50x50 bitmap, stretched to that size
                        ' whatever the photo's shape. Because of that, the full image can be
                        ' disposed in Finally while the cell keeps the thumbnail. The callback data
                        ' is IntPtr.Zero, as the method requires.
                        fila.Cells("Foto").Value = imagen.GetThumbnailImage(50, 50, Nothing, IntPtr.Zero)
                    End If
                End If


                fila.EndEdit()

                fila.Format()

                ' Moving to the last row keeps the newest event in view.
                jgVisor.MoveLast()

            End If
        Catch ex As Exception
            ' Errors never reach the event raiser. They appear as a message box only in debug mode
            ' and are always logged. On the marshaled path, the inner call catches its own errors.
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "MostrarEstadoSubproceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "MostrarEstadoSubproceso")
        Finally

            ' Finally runs on both branches. On the marshaling branch imagen is still Nothing, so
            ' nothing is disposed.
            fila = Nothing

            If imagen IsNot Nothing Then
                imagen.Dispose()
                imagen = Nothing
            End If
        End Try

    End Sub


    ' Delegado para el estado
    Private Delegate Sub MostrarEstadoCallBack(ByVal Mensaje As String)
    ''' <summary>
    ''' Writes Mensaje to lblEstado, using the same Invoke pattern keyed on rbBarraEstado. Refresh
    ''' repaints at once, so messages such as those in Desconectar appear while the UI thread is
    ''' still busy closing connections.
    ''' </summary>
    Private Sub MostrarEstadoSubproceso(ByVal Mensaje As String)

        Dim oCallBack As MostrarEstadoCallBack = Nothing

        Try
            '   Invocamos al delegado si es necesario
            If rbBarraEstado.InvokeRequired Then

                oCallBack = AddressOf Me.MostrarEstadoSubproceso

                Dim args(0) As Object
                args(0) = Mensaje
                Me.Invoke(oCallBack, args)
            Else

                lblEstado.Text = Mensaje
                rbBarraEstado.Refresh()

            End If

        Catch ex As Exception
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "MostrarEstadoSubproceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "MostrarEstadoSubproceso")
        End Try

    End Sub

    ' Delegado para el estado de sporttia
    Private Delegate Sub MostrarEstadoSporttiaCallBack(ByVal Estado As String)
    ''' <summary>
    ''' Shows the controller's Sporttia state in lblSporttia with a fixed prefix. For example,
    ''' Estado "OK" displays "Sporttia OK". Iniciar hides the label unless a Sporttia URL is
    ''' configured.
    ''' </summary>
    Private Sub MostrarEstadoSubprocesoSporttia(ByVal Estado As String)

        Dim oCallBack As MostrarEstadoSporttiaCallBack = Nothing

        Try
            '   Invocamos al delegado si es necesario
            If rbBarraEstado.InvokeRequired Then

                oCallBack = AddressOf Me.MostrarEstadoSubprocesoSporttia

                Dim args(0) As Object
                args(0) = Estado
                Me.Invoke(oCallBack, args)
            Else

                lblSporttia.Text = String.Format("Sporttia {0}", Estado)
                rbBarraEstado.Refresh()

            End If

        Catch ex As Exception
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "MostrarEstadoSubproceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "MostrarEstadoSubproceso")
        End Try

    End Sub

    Private Delegate Sub MostrarCodigoCallBack(ByVal Codigo As String)
    ''' <summary>
    ''' Echoes a barcode reported by the controller's MostrarCodigoBarras event into
    ''' txtCodigoBarras. It marshals to the UI thread first, then repaints the box at once.
    ''' </summary>
    Private Sub MostrarCodigoBarrasSubproceso(ByVal Codigo As String)

        Dim oCallBack As MostrarCodigoCallBack = Nothing

        Try
            '   Invocamos al delegado si es necesario
            If txtCodigoBarras.InvokeRequired Then

                oCallBack = AddressOf Me.MostrarCodigoBarrasSubproceso

                Dim args(0) As Object
                args(0) = Codigo
                Me.Invoke(oCallBack, args)
            Else

                txtCodigoBarras.Text = Codigo
                txtCodigoBarras.Refresh()

            End If

        Catch ex As Exception
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "MostrarEstadoSubproceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "MostrarEstadoSubproceso")
        End Try

    End Sub

    Private Delegate Sub MostrarActualizarCallBack(ByVal Mensaje As String)
    ''' <summary>
    ''' Replaces the caption of btnActualizarTarjetas with Mensaje after marshaling. Unlike the
    ''' status methods, it does not force a repaint, so the new caption appears on the next paint.
    ''' </summary>
    Private Sub MostrarBotonActualizar(ByVal Mensaje As String)

        Dim oCallBack As MostrarActualizarCallBack = Nothing

        Try
            '   Invocamos al delegado si es necesario
            If btnActualizarTarjetas.InvokeRequired Then

                oCallBack = AddressOf Me.MostrarBotonActualizar

                Dim args(0) As Object
                args(0) = Mensaje
                Me.Invoke(oCallBack, args)
            Else

                btnActualizarTarjetas.Text = Mensaje

            End If

        Catch ex As Exception
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "MostrarBotonActualizar", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "MostrarBotonActualizar")
        End Try

    End Sub


    ''' <summary>
    ''' LiberarMemoria False is the manual disconnect: it also checks the controller's state and
    ''' writes a log entry, and it leaves the stopped timers in place. True also disposes and clears
    ''' both timers. The flag is passed to every CerrarConexion call.
    ''' </summary>
    Private Sub Desconectar(Optional ByVal LiberarMemoria As Boolean = False)

        Try


            ' Desconectamos los puntos de control
            If EnlaceControlador IsNot Nothing Then EnlaceControlador.Parar(True)

            ' The control-point buttons are turned off before the slow closing steps begin.
            ActivarBotonesPuntosControl(False)

            ' Actualizamos el mensaje
            MostrarEstadoSubproceso("Cerrando Base Datos....")

            ' Cerramos las conexiones abiertas
            CerrarConexion(oConexion, LiberarMemoria, FicheroLog)

            ' BBDDHistorico is non-empty only when Iniciar has configured history control, so this
            ' is the only case with a history connection to close.
            If BBDDHistorico <> String.Empty Then

                MostrarEstadoSubproceso(String.Format("Cerrando Base Datos de historico {0}....", oConexionHistorico))

                CerrarConexion(oConexionHistorico, LiberarMemoria, FicheroLog)

            End If

            ' oConexionPresencia is tested directly because Iniciar only assigns it when the
            ' presence database is in use.
            If oConexionPresencia IsNot Nothing Then

                MostrarEstadoSubproceso("Cerrando Base Datos AMPRESENCIA....")

                CerrarConexion(oConexionPresencia, LiberarMemoria, FicheroLog)

            End If

            ' VerificarEstado runs here because the controller is disposed further down. In
            ' service mode there is no controller, so only the log entry is written.
            If Not LiberarMemoria Then
                If EnlaceControlador IsNot Nothing Then
                    EnlaceControlador.VerificarEstado(False, False)
                Else
                    RegistrarLog("La instancia EnlaceControlador no existe", NombreFormulario, "Desconectar")
                End If

                RegistrarLog("El usuario ha desconectado manualmente", NombreFormulario, "Desconectar")
            End If

            ' A disabled timer is left as it is unless memory is being freed. Iniciar creates new
            ' timers anyway, so the kept ones stay idle.
            If TemporizadorVisor IsNot Nothing Then
                If TemporizadorVisor.Enabled Then
                    TemporizadorVisor.Enabled = False
                    RegistrarLog("Temporizador Visor Anulado", NombreFormulario, "Desconectar")
                End If
                If LiberarMemoria Then
                    TemporizadorVisor.Dispose()
                    TemporizadorVisor = Nothing
                End If
            End If


            If TemporizadorCargaCSV IsNot Nothing Then
                If TemporizadorCargaCSV.Enabled Then
                    TemporizadorCargaCSV.Enabled = False
                    RegistrarLog("Temporizador CSV Anulado", NombreFormulario, "Desconectar")
                End If
                If LiberarMemoria Then
                    TemporizadorCargaCSV.Dispose()
                    TemporizadorCargaCSV = Nothing
                End If
            End If

            ' These are the same seven handlers Iniciar adds. Removing them before disposal stops
            ' the disposed controller from calling back into the form through them.
            If EnlaceControlador IsNot Nothing Then

                RemoveHandler EnlaceControlador.ActualizarEstado, AddressOf MostrarEstadoSubproceso
                RemoveHandler EnlaceControlador.ActualizarEstadoSporttia, AddressOf MostrarEstadoSubprocesoSporttia
                RemoveHandler EnlaceControlador.ComprobarEstadoConexiones, AddressOf ComprobarEstadoConexiones
                RemoveHandler EnlaceControlador.MostrarCodigoBarras, AddressOf MostrarCodigoBarrasSubproceso
                RemoveHandler EnlaceControlador.RegistrarAcceso, AddressOf AñadirLineaAccesos
                RemoveHandler EnlaceControlador.RegistrarEstadisticaConexion, AddressOf RegistrarEstadisticaConexion
                RemoveHandler EnlaceControlador.RegistrarEstadisticaAcceso, AddressOf RegistrarEstadisticaAcceso

                EnlaceControlador.dispose()
                EnlaceControlador = Nothing


            End If

        Catch ex As Exception
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "Desconectar", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "Desconectar")
        End Try

    End Sub

    ''' <summary>
    ''' Iniciar catches its own errors and returns quietly when the main connection fails. The
    ''' "connected manually" entry is therefore logged whatever the outcome.
    ''' </summary>
    Private Sub Conectar()

        Try

            ' Inicializamos los puntos de control
            Iniciar()

            RegistrarLog("El usuario ha conectado manualmente", NombreFormulario, "Conectar")

        Catch ex As Exception
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "Conectar", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "Conectar")
        End Try

    End Sub

    ''' <summary>
    ''' Tick handler of the viewer timer in service mode. It runs on the UI thread, so its calls to
    ''' AñadirLineaAccesos need no marshaling. It loads new Fichajes rows joined to terminals,
    ''' readers and cards, and adds each one to the grid.
    ''' </summary>
    Private Sub ActualizarDatosModoVisor(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Cargamos todos los eventos nuevos
        Dim TablaEventos As DataTable = Nothing
        Dim FilaAux As DataRow = Nothing
        Dim Instruccion As System.Text.StringBuilder
        Dim Permitido As Byte = 0
        Dim PermitidoAux As Byte = 0
        Dim CodTerminal As Long = 0
        Dim NombreTerminal As String = String.Empty
        Dim CodLector As Long = 0
        Dim NombreLector As String = String.Empty
        Dim CodPersonal As Long = 0
        Dim NombrePersonal As String = String.Empty
        Dim FechaAcceso As DateTime = Date.MinValue
        Dim MotivoRechazo As Integer = 0
        Dim EsMaestra As Byte = 0
        Dim Entrada As Byte = 0

        Try

            Instruccion = New System.Text.StringBuilder()
            ' "where (1=1)" lets the date condition below always start with " And".
            Instruccion.Append("Select F.*,T.Nombre as NombreTerminal,L.Descripcion as NombreLector,Ta.CodPersonal as CodigoPersonal,Ta.Descripcion as NombrePersonal,Ta.Maestra from ((Fichajes as F left join Terminales as T ON F.CodTerminal=T.Codigo) LEFT JOIN Lectores as L ON F.CodTerminal=L.CodTerminal and F.CodLector=L.CodLector) LEFT JOIN Tarjetas as Ta ON F.CodTarjeta=Ta.Codigo where (1=1)")

            ' The first tick, with the watermark at MinValue, loads everything from the start of
            ' today using >=. Later ticks use a strict > on the last date seen so that row is not
            ' shown again. Tipo 0 writes a #MM/dd/yyyy# literal; Tipo 1 writes a quoted dd/MM/yyyy
            ' string. For example, a watermark of 14:07:09 under Tipo 1 appends " And
            ' Fecha>'dd/MM/yyyy 14:07:09'" with that day filled in.
            If UltimaFechaModoVisor = Date.MinValue Then
                Instruccion.Append(" And Fecha>=")
                Select Case GesParametros.Tipo
                    Case 0
                        Instruccion.Append(String.Format("#{0}#", Date.Now.ToString("MM/dd/yyyy")))
                    Case 1
                        Instruccion.Append(String.Format("'{0}'", Date.Now.ToString("dd/MM/yyyy")))
                End Select
            Else
                Instruccion.Append(" And Fecha>")
                Select Case GesParametros.Tipo
                    Case 0
                        Instruccion.Append(String.Format("#{0}#", UltimaFechaModoVisor.ToString("MM/dd/yyyy HH:mm:ss")))
                    Case 1
                        Instruccion.Append(String.Format("'{0}'", UltimaFechaModoVisor.ToString("dd/MM/yyyy HH:mm:ss")))
                End Select

            End If

            ' When no table comes back, no rows are added and the watermark does not move, so the
            ' next tick asks for the same range again.
            TablaEventos = UtilidadesAccesos.ObtenerTablaDatos(oConexion, GesParametros.Tipo, Instruccion.ToString(), Nothing, FicheroLog)

            If TablaEventos IsNot Nothing Then
                For Each FilaAux In TablaEventos.Rows
                    ' Each field is reset before reading. A null column then gives 0 or an empty
                    ' string instead of the previous row's value.
                    Permitido = 0

                    If Byte.TryParse(FilaAux("Permitido").ToString(), PermitidoAux) Then
                        Permitido = PermitidoAux
                    End If

                    CodTerminal = 0
                    If Not IsDBNull(FilaAux("CodTerminal")) Then
                        Long.TryParse(FilaAux("CodTerminal").ToString(), CodTerminal)
                    End If

                    NombreTerminal = String.Empty
                    If Not IsDBNull(FilaAux("NombreTerminal")) Then
                        NombreTerminal = FilaAux("NombreTerminal").ToString()
                    End If

                    CodLector = 0
                    If Not IsDBNull(FilaAux("CodLector")) Then
                        Long.TryParse(FilaAux("CodLector").ToString(), CodLector)
                    End If

                    NombreLector = String.Empty
                    If Not IsDBNull(FilaAux("NombreLector")) Then
                        NombreLector = FilaAux("NombreLector").ToString()
                    End If

                    CodPersonal = 0
                    If Not IsDBNull(FilaAux("CodigoPersonal")) Then
                        Long.TryParse(FilaAux("CodigoPersonal").ToString(), CodPersonal)
                    End If

                    NombrePersonal = String.Empty
                    If Not IsDBNull(FilaAux("NombrePersonal")) Then
                        NombrePersonal = FilaAux("NombrePersonal").ToString()
                    End If

                    FechaAcceso = Date.MinValue
                    If Not IsDBNull(FilaAux("Fecha")) Then
                        Date.TryParse(FilaAux("Fecha").ToString(), FechaAcceso)
                    End If
                    ' The query has no ORDER BY, so the watermark takes the largest date among the
                    ' rows rather than the last one. An unparsable date stays MinValue and never
                    ' moves it.
                    If FechaAcceso > UltimaFechaModoVisor Then UltimaFechaModoVisor = FechaAcceso

                    MotivoRechazo = 0
                    If Not IsDBNull(FilaAux("MotivoRechazo")) Then
                        Integer.TryParse(FilaAux("MotivoRechazo").ToString(), MotivoRechazo)
                    End If

                    EsMaestra = 0
                    If Not IsDBNull(FilaAux("Maestra")) Then
                        Byte.TryParse(FilaAux("Maestra").ToString(), EsMaestra)

                    End If

                    Entrada = 0
                    If Not IsDBNull(FilaAux("Entrada")) Then
                        Byte.TryParse(FilaAux("Entrada").ToString(), Entrada)

                    End If

                    ' The byte flags become booleans by testing for nonzero, and no photo path is
                    ' passed.
                    AñadirLineaAccesos(Permitido <> 0, CodTerminal, NombreTerminal, CodLector, NombreLector, CodPersonal, NombrePersonal, FechaAcceso, String.Empty, MotivoRechazo, EsMaestra <> 0, Entrada <> 0)
                Next

            End If

        Catch ex As Exception
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "ActualizarDatosModoVisor", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "ActualizarDatosModoVisor")
        End Try

    End Sub

    ''' <summary>
    ''' Sets up the form for one of two modes after opening the main connection: Windows service or
    ''' local controller. The control-point panel, statistics panel and CSV card timer are set up
    ''' afterwards in both modes.
    ''' </summary>
    Private Sub Iniciar()

        Dim EnlaceServicioWindows As Global.ServicioWindows
        Dim RutaAuxiliar As String = String.Empty
        Dim RutaBBDDHistorico As String = String.Empty
        Dim ValorParametro As Double = 0
        Dim error_presencia As Boolean

        Try

            ' If the main connection fails, nothing else is set up: no controller, no timers and
            ' no panels. Only the Finally block runs.
            If Not AbrirConexion(oConexion, GesParametros.Tipo, GesParametros.UbicacionAccess, GesParametros.ServidorSql, GesParametros.UsuarioSql, GesParametros.ClaveSql, GesParametros.BBDDSql, FicheroLog) Then
                MostrarEstadoSubproceso("No se pudo abrir la conexión a la base de datos")
                Exit Sub
            End If

            ' Service mode needs both a positive VersionSW and a service location. The buttons
            ' that drive devices are disabled, leaving only configuration and exit.
            If GesParametros.VersionSW > 0 And Not String.IsNullOrEmpty(GesParametros.UbicacionSW) Then
                MessageBox.Show("Esta activo el modo <<Servicio de Windows>>", NombreFormulario, MessageBoxButtons.OK, MessageBoxIcon.Information)

                btnConectar.Enabled = False
                btnDesconectar.Enabled = False
                btnEntradaManual.Enabled = False
                btnSalidaManual.Enabled = False
                btnActualizarTarjetas.Enabled = False

                btnConfiguracion.Enabled = True
                btnSalir.Enabled = True

                EnlaceServicioWindows = New Global.ServicioWindows
                ' Comprobamos versiones del servicio y la interface
                If EnlaceServicioWindows.ObtenerVersionServicioCompatibleConnector > GesParametros.VersionSW Then
                    If MessageBox.Show("Hay una nueva versión de servicio de windows, ¿deseas actualizarlo?", NombreFormulario, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                        Dim ofrmConfiguracion As New frmConfiguracion
                        ofrmConfiguracion.ActualizacionAutomaticaServicioWindows = True
                        ofrmConfiguracion.ShowDialog()
                    End If
                Else

                    If GesParametros.ModoVisor Then
                        ' Resetting the watermark makes the first tick load all of today's events.
                        UltimaFechaModoVisor = DateTime.MinValue

                        TemporizadorVisor = New Timer()

                        AddHandler TemporizadorVisor.Tick, AddressOf Me.ActualizarDatosModoVisor

                        ' IntervaloModoVisor is in seconds; the timer counts milliseconds.
                        TemporizadorVisor.Interval = GesParametros.IntervaloModoVisor * 1000

                        TemporizadorVisor.Enabled = True

                    End If

                End If


            Else

                ' Local mode: the form drives the devices through its own controller.
                EnlaceControlador = New ControladorEnlace

                'Asignamos las configuraciones
                EnlaceControlador.ParametrosConfig = GesParametros

                BBDDHistorico = String.Empty

                ' Cargamos la configuración del histórico
                ControlHistorico = False
                DiasControlHistorico = 0

                ' Any nonzero value of the ControlHistorico parameter turns history control on.
                ValorParametro = UtilidadesAccesos.ObtenerValorParametroNumero(oConexion, GesParametros.Tipo, "General", "ControlHistorico", 0)

                If ValorParametro = 0 Then

                    ControlHistorico = False

                Else

                    ControlHistorico = True

                End If

                If ControlHistorico Then

                    DiasControlHistorico = UtilidadesAccesos.ObtenerValorParametroNumero(oConexion, GesParametros.Tipo, "General", "DiasHistorico", 0)
                    BBDDHistorico = UtilidadesAccesos.ObtenerValorParametroTexto(oConexion, GesParametros.Tipo, "General", "BBDDHistorico", 0)

                    ' History needs both a database name and a positive day count. For a file
                    ' database, the history file sits in the same folder as the main Access file:
                    ' folder D and name H give D\H. Without an Access path, RutaBBDDHistorico
                    ' stays empty.
                    If BBDDHistorico <> String.Empty And DiasControlHistorico > 0 Then
                        'Informamos la ruta con el nombre de la BD de historico
                        If Not String.IsNullOrEmpty(GesParametros.UbicacionAccess) Then
                            RutaAuxiliar = IO.Path.GetDirectoryName(GesParametros.UbicacionAccess)
                            RutaBBDDHistorico = IO.Path.Combine(RutaAuxiliar, BBDDHistorico)
                        End If


                        'Abrimos la conexion a la nueva BBDD
                        If Not AbrirConexion(oConexionHistorico, GesParametros.Tipo, RutaBBDDHistorico, GesParametros.ServidorSql, GesParametros.UsuarioSql, GesParametros.ClaveSql, BBDDHistorico, FicheroLog) Then
                            ' A failed history connection is only reported. Start-up continues,
                            ' and the State check below skips history processing.
                            MostrarEstadoSubproceso("No se pudo abrir la conexión a la base de datos de historico " & BBDDHistorico)
                        End If

                        If oConexionHistorico IsNot Nothing AndAlso oConexionHistorico.State = ConnectionState.Open Then

                            Dim BaseDatos As String = String.Empty

                            ' Tipo 0 passes the history file path; any other type passes the
                            ' database name. The day count is a Double converted with CInt.
                            If GesParametros.Tipo = 0 Then
                                BaseDatos = RutaBBDDHistorico
                            Else
                                BaseDatos = BBDDHistorico
                            End If

                            EnlaceControlador.ProcesarHistoricoBBDD(BaseDatos, CInt(DiasControlHistorico))

                        End If

                    End If

                End If

                'Conectamos con la base de datos de AmPresencia
                error_presencia = False

                If GesParametros.UsarAMPresencia Then


                    lblControlPresencia.Visible = True

                    ' The presence connection type is decided by the presence Access path: 0 when
                    ' one is set, 1 when it is empty. A failure is remembered in error_presencia
                    ' and handed to the controller's Iniciar.
                    If Not AbrirConexion(oConexionPresencia, CInt(IIf(Not String.IsNullOrEmpty(GesParametros.UbicacionAccessPresencia), 0, 1)), GesParametros.UbicacionAccessPresencia, GesParametros.ServidorSQLPresencia, GesParametros.UsuarioSQLPresencia, GesParametros.ClaveSQLPresencia, GesParametros.BaseDatosSQLPresencia, FicheroLog) Then
                        MostrarEstadoSubproceso("No se pudo abrir la conexión a la base de datos de presencia " & GesParametros.BaseDatosSQLPresencia)
                        error_presencia = True
                    End If
                Else

                    lblControlPresencia.Visible = False

                End If

                vsmPerfil.DefaultColorScheme = "OFFICE2007"

                ' Handlers are attached before EnlaceControlador.Iniciar so events raised during
                ' start-up reach the form. Desconectar removes exactly these seven.
                AddHandler EnlaceControlador.ActualizarEstado, AddressOf Me.MostrarEstadoSubproceso
                AddHandler EnlaceControlador.ActualizarEstadoSporttia, AddressOf Me.MostrarEstadoSubprocesoSporttia
                AddHandler EnlaceControlador.ComprobarEstadoConexiones, AddressOf Me.ComprobarEstadoConexiones
                AddHandler EnlaceControlador.MostrarCodigoBarras, AddressOf Me.MostrarCodigoBarrasSubproceso
                AddHandler EnlaceControlador.RegistrarAcceso, AddressOf Me.AñadirLineaAccesos

                AddHandler EnlaceControlador.RegistrarEstadisticaConexion, AddressOf Me.RegistrarEstadisticaConexion
                AddHandler EnlaceControlador.RegistrarEstadisticaAcceso, AddressOf Me.RegistrarEstadisticaAcceso

                ' When the controller fails to start, the barcode flag, Sporttia label, barcode
                ' group and presence text are left unchanged.
                If EnlaceControlador.Iniciar(oConexion, oConexionHistorico, oConexionPresencia, error_presencia) Then

                    ' ValorParametro is reused here for an unrelated parameter. Any nonzero
                    ' value turns on barcode authorisations.
                    ValorParametro = UtilidadesAccesos.ObtenerValorParametroNumero(oConexion, GesParametros.Tipo, "Dispositivos", "CodigosBarrasEuroWin", 0)

                    'general en las autorizaiones 
                    If ValorParametro <> 0 Then
                        AutorizacionesCB = True
                    Else
                        AutorizacionesCB = False
                    End If

                    UrlBaseSporttia = UtilidadesAccesos.ObtenerValorParametroTexto(oConexion, GesParametros.Tipo, "Importacion", "UrlSporttia", 0)

                    If String.IsNullOrEmpty(UrlBaseSporttia) Then
                        lblSporttia.Visible = False
                    Else
                        lblSporttia.Visible = True
                    End If


                    ' The barcode group is shown only when the controller reports a keyboard
                    ' barcode reader.
                    ebAccesos.Groups("CodigoBarras").Visible = EnlaceControlador.HayLectorCodigoBarrasTeclado

                    ' The presence label reflects whether the presence connection opened, even
                    ' when presence is not in use, where it stays hidden.
                    If error_presencia Then
                        lblControlPresencia.Text = String.Format("AMCP ERR")
                    Else
                        lblControlPresencia.Text = String.Format("AMCP OK")
                    End If

                End If

            End If

            'Ocultamos los puntos de control 
            If GesParametros.MostrarPuntosControl Then
                ebAccesos.Groups("PuntosControl").Visible = True
                MostrarPuntosControls()

            Else
                ebAccesos.Groups("PuntosControl").Visible = False
            End If

            ' The two statistics grids are configured only when statistics are shown.
            If GesParametros.MostrarEstadisticas Then
                ebAccesos.Groups("Estadisticas").Visible = True

                EstablecerPropiedadesRejillaEstadisticasAcceso()
                EstablecerPropiedadesRejillaEstadisticasConexion()
            Else
                ebAccesos.Groups("Estadisticas").Visible = False
            End If

            ' Demonea de la sincronización de Ficheros CSV
            If GesParametros.RutaCSVSincroTarjetas.Trim() <> "" And GesParametros.IntervaloCSVSincroTarjetas > 0 Then

                TemporizadorCargaCSV = New Timer()

                AddHandler TemporizadorCargaCSV.Tick, AddressOf Me.ActualizarCSVTarjetas

                TemporizadorCargaCSV.Interval = CInt(GesParametros.IntervaloCSVSincroTarjetas) * 60 * 1000

                TemporizadorCargaCSV.Enabled = True


            End If

        Catch ex As Exception
            ' A failure partway through can leave some connections open or handlers attached.
            ' Desconectar tests each item before releasing it, so it can still clean up.
            If ModoDepuracion Then
                ProcesarError(ex.Message, NombreFormulario, "Iniciar", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If

            RegistrarLog(ex.Message, NombreFormulario, "Iniciar")
        Finally

            ' The service link is only needed for the version check and is released whether or not
            ' start-up succeeded.
            EnlaceServicioWindows = Nothing

        End Try

    End Sub

#End Region

#End Region

End Class
