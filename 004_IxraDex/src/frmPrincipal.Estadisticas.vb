' Reports per-device-type access statistics and per-connection statistics from two form-level
' dictionaries, either to the log or to two flex grids on the form. The logging and display
' methods follow the same path: iterate a dictionary, call CalcularPorcentajes on each statistics
' object, then read its counts and percentages. The display methods can be called from worker
' threads and marshal themselves onto the UI thread. The grid setup methods define the six-column
' layout that the display methods fill. The file also splits the container width between the two
' grids on resize and routes the manual entry and exit buttons to RegistrarAccesoManual.
Imports System.Collections.Concurrent
Imports System.ServiceProcess
Imports C1.Win.C1FlexGrid
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.StateBar
Imports JaltaNix.AmVariables
Imports JaltaNix.AmAccesos
Imports JaltaNix.AmAccesos.UtilidadesAccesos
Imports System.Runtime.Serialization.Formatters.Binary
Imports Janus.Windows.UI.Dock

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    '=== Estadisticas de conexion y acceso Control de múltiples hilos
#Region " COMUNICACION DE SUBPROCESOS y ESTADISTICAS "


    ''' <summary>
    ''' Writes one log line per device type in dicEstadisticasAcceso, bracketed by a start banner
    ''' and an end banner. The type code key is turned into readable text first, so unknown codes
    ''' are logged with an empty label.
    ''' </summary>
    Private Function GuardarEstadisticasAcceso() As Boolean

        Dim blnReturn As Boolean
        Dim mensaje As String = String.Empty
        Dim strTipo As String = String.Empty
        Dim EstatDisp As EstadisticasAcceso = Nothing

        Try

            Funciones.RegistrarLog("******************* ESTADISTICAS DE ACCESO ***************************", "Estadisticas", "GuardarEstadisticasAcceso")

            ' A Nothing dictionary logs only the two banners, and entries whose value is Nothing
            ' are skipped.
            If dicEstadisticasAcceso IsNot Nothing Then
                For Each strTipoDisp As String In dicEstadisticasAcceso.Keys
                    'Obtnener Texto Descriptivo
                    strTipo = ObtenerTextoTipoDispositivo(strTipoDisp)

                    'Obtener Objeto Estadistica
                    EstatDisp = dicEstadisticasAcceso(strTipoDisp)

                    'Calcular Porcentajes
                    If EstatDisp IsNot Nothing Then
                        ' Percentages are computed here, just before they are read, so the logged
                        ' percentages match the counts on the same line.
                        EstatDisp.CalcularPorcentajes()
                        mensaje = String.Format("{0} - Accesos Totales:{1}, Autorizados: {2} ({3}%), Denegados: {4} ({5}%), No Reconicidos: {6} ({7}%), No Validos: {8} ({9}%)", _
                                      strTipo, _
                                      EstatDisp.Total, _
                                      EstatDisp.Autorizados, _
                                      EstatDisp.PorcentajeAutorizados, _
                                      EstatDisp.Denegados, _
                                      EstatDisp.PorcentajeDenegados, _
                                      EstatDisp.NoReconocidos, _
                                      EstatDisp.PorcentajeNoReconocidos, _
                                      EstatDisp.NoValidos, _
                                      EstatDisp.PorcentajeNoValidos)
                        Funciones.RegistrarLog(mensaje, "Estadisticas", "GuardarEstadisticasAcceso")
                    End If
                Next
            End If

            Funciones.RegistrarLog("******************* FIN ESTADISTICAS DE ACCESO ***************************", "Estadisticas", "GuardarEstadisticasAcceso")

        Catch ex As Exception

            ' The error dialog only appears in debug mode, but the message is always logged. An
            ' exception stops the loop, so later device types and the end banner are not written.
            If General.ModoDepuracion Then UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "GuardarEstadisticasAcceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "GuardarEstadisticasAcceso")

        End Try

        Return blnReturn
    End Function
    ''' <summary>
    ''' Same pattern as GuardarEstadisticasAcceso, but for dicEstadisticasConexion, whose keys are
    ''' used directly as the label. Reseteos and Reconexiones are logged as plain counts with no
    ''' percentage.
    ''' </summary>
    Private Function GuardarEstadisticasConexion() As Boolean

        Dim blnReturn As Boolean
        Dim mensaje As String = String.Empty
        Dim EstatDisp As EstadisticasConexion = Nothing

        Try

            Funciones.RegistrarLog("******************* ESTADISTICAS DE CONEXION ***************************", "Estadisticas", "GuardarEstadisticasConexion")

            If dicEstadisticasConexion IsNot Nothing Then
                For Each strName As String In dicEstadisticasConexion.Keys
                    'Obtener Objeto Estadistica
                    EstatDisp = dicEstadisticasConexion(strName)

                    'Calcular Porcentajes
                    If EstatDisp IsNot Nothing Then
                        ' Recomputes PorcentajeTestCorrectos and PorcentajeErroresConexion from
                        ' the current counts before the message is formatted.
                        EstatDisp.CalcularPorcentajes()
                        mensaje = String.Format("{0} - Total:{1}, Test de conexion: {2} ({3}%), Errores de conexion: {4} ({5}%), Reseteos: {6}, Reconexiones: {7}", _
                                      strName, _
                                      EstatDisp.Total, _
                                      EstatDisp.TestsConexion, _
                                      EstatDisp.PorcentajeTestCorrectos, _
                                      EstatDisp.ErroresConexion, _
                                      EstatDisp.PorcentajeErroresConexion, _
                                      EstatDisp.Reseteos, _
                                      EstatDisp.Reconexiones)

                        Funciones.RegistrarLog(mensaje, "Estadisticas", "GuardarEstadisticasConexion")
                    End If
                Next
            End If

            Funciones.RegistrarLog("******************* FIN ESTADISTICAS DE CONEXION ***************************", "Estadisticas", "GuardarEstadisticasConexion")

        Catch ex As Exception

            If General.ModoDepuracion Then UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "GuardarEstadisticasConexion", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "GuardarEstadisticasConexion")

        End Try

        Return blnReturn
    End Function

    ''' <summary>
    ''' Parameterless delegate used to re-run MostrarEstadisticaAcceso on the thread that owns the
    ''' form.
    ''' </summary>
    Private Delegate Sub MostrarEstadisticasAccesoCallBack()
    ''' <summary>
    ''' Rebuilds the access statistics grid from dicEstadisticasAcceso, one data row per device
    ''' type, in the dictionary's key enumeration order.
    ''' </summary>
    Private Sub MostrarEstadisticaAcceso()

        Dim EstatDisp As EstadisticasAcceso = Nothing
        Dim iFila As Integer = 0
        Dim strTipo As String = String.Empty

        'Crear CallBack
        Dim Accion As MostrarEstadisticasAccesoCallBack = Nothing

        Try
            'Comprobar InvokeRequired
            If Me.fgEstadisticasAcceso.InvokeRequired Then
                'Llamar Delegado
                Accion = New MostrarEstadisticasAccesoCallBack(AddressOf MostrarEstadisticaAcceso)
                ' Invoke blocks until the UI thread has run the method again. On that second pass
                ' InvokeRequired is False, so the else branch does the grid work.
                Me.Invoke(Accion)
            Else

                ' The row count is set to the fixed header rows plus one row per entry. This grows
                ' or shrinks the grid to match the dictionary before any cells are written.
                If dicEstadisticasAcceso IsNot Nothing Then
                    'Ajustar Nº Filas
                    Me.fgEstadisticasAcceso.Rows.Count = Me.fgEstadisticasAcceso.Rows.Fixed + dicEstadisticasAcceso.Count

                    'Mostrar Estadisticas
                    Dim CRango As CellRange = Me.fgEstadisticasAcceso.GetCellRange(1, Me.fgEstadisticasAcceso.Cols.Fixed, Me.fgEstadisticasAcceso.Rows.Count - 1, Me.fgEstadisticasAcceso.Cols.Count - 1)
                    ' Clearing data and formatting over the non-fixed columns removes values left
                    ' over from a previous refresh. Without it, a row whose type label comes back
                    ' empty would still show the old text.
                    CRango.Clear(ClearFlags.All)

                    ' Writing starts at the first row after the fixed header rows, and iFila
                    ' advances once per dictionary entry.
                    iFila = Me.fgEstadisticasAcceso.Rows.Fixed
                    For Each strTipoDisp As String In dicEstadisticasAcceso.Keys
                        'Obtnener Texto Descriptivo
                        strTipo = ObtenerTextoTipoDispositivo(strTipoDisp)

                        'Obtener Objeto Estadistica
                        EstatDisp = dicEstadisticasAcceso(strTipoDisp)

                        'Calcular Porcentajes
                        EstatDisp.CalcularPorcentajes()

                        'Mostrar Valores
                        Me.fgEstadisticasAcceso(iFila, 0) = strTipo
                        Me.fgEstadisticasAcceso(iFila, 1) = EstatDisp.Total
                        ' Each count cell shows the count followed by its percentage in
                        ' fixed-point format. For example, 45 authorised at 75 percent becomes "45
                        ' (75.00%)" under a culture that uses a point and two decimals.
                        Me.fgEstadisticasAcceso(iFila, 2) = EstatDisp.Autorizados & " (" & EstatDisp.PorcentajeAutorizados.ToString("F") & "%)"
                        Me.fgEstadisticasAcceso(iFila, 3) = EstatDisp.Denegados & " (" & EstatDisp.PorcentajeDenegados.ToString("F") & "%)"
                        Me.fgEstadisticasAcceso(iFila, 4) = EstatDisp.NoReconocidos & " (" & EstatDisp.PorcentajeNoReconocidos.ToString("F") & "%)"
                        Me.fgEstadisticasAcceso(iFila, 5) = EstatDisp.NoValidos & " (" & EstatDisp.PorcentajeNoValidos.ToString("F") & "%)"

                        iFila += 1
                    Next
                End If

            End If
        Catch ex As Exception
            ' The handler follows the same debug-only dialog and always-log rule as the logging
            ' methods.
            If General.ModoDepuracion Then UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "MostrarEstadoSubproceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "MostrarEstadoSubproceso")
        End Try

    End Sub

    ''' <summary>
    ''' Parameterless delegate used to re-run MostrarEstadisticaConexion on the thread that owns the
    ''' form.
    ''' </summary>
    Private Delegate Sub MostrarEstadisticasConexionCallBack()
    ''' <summary>
    ''' Rebuilds the connection statistics grid from dicEstadisticasConexion, using the key as the
    ''' row label in column 0. It marshals to the UI thread in the same way as
    ''' MostrarEstadisticaAcceso.
    ''' </summary>
    Private Sub MostrarEstadisticaConexion()

        Dim EstatDisp As EstadisticasConexion = Nothing
        Dim iFila As Integer = 0
        Dim strName As String = String.Empty

        'Crear CallBack
        Dim Accion As MostrarEstadisticasConexionCallBack = Nothing

        Try

            'Comprobar InvokeRequired
            If Me.fgEstadisticasConexion.InvokeRequired Then
                'Llamar Delegado
                Accion = New MostrarEstadisticasConexionCallBack(AddressOf MostrarEstadisticaConexion)
                ' Synchronous hand-off to the UI thread. The worker waits until the grid has been
                ' refilled.
                Me.Invoke(Accion)
            Else
                If dicEstadisticasConexion IsNot Nothing Then
                    'Ajustar Nº Filas
                    Me.fgEstadisticasConexion.Rows.Count = Me.fgEstadisticasConexion.Rows.Fixed + dicEstadisticasConexion.Count

                    'Mostrar Estadisticas
                    Dim CRango As CellRange = Me.fgEstadisticasConexion.GetCellRange(1, Me.fgEstadisticasConexion.Cols.Fixed, Me.fgEstadisticasConexion.Rows.Count - 1, Me.fgEstadisticasConexion.Cols.Count - 1)
                    ' Clears old values and styles in the data area before the rows are rewritten.
                    CRango.Clear(ClearFlags.All)

                    iFila = Me.fgEstadisticasConexion.Rows.Fixed
                    For Each strName In dicEstadisticasConexion.Keys
                        'Obtener Objeto Estadistica
                        EstatDisp = dicEstadisticasConexion(strName)

                        'Calcular Porcentajes
                        EstatDisp.CalcularPorcentajes()

                        'mostrar Valores
                        Me.fgEstadisticasConexion(iFila, 0) = strName
                        Me.fgEstadisticasConexion(iFila, 1) = EstatDisp.Total
                        ' Columns 2 and 3 combine a count with its percentage, for example "12
                        ' (80.00%)". Columns 4 and 5 hold raw counts only.
                        Me.fgEstadisticasConexion(iFila, 2) = EstatDisp.TestsConexion & " (" & EstatDisp.PorcentajeTestCorrectos.ToString("F") & "%)"
                        Me.fgEstadisticasConexion(iFila, 3) = EstatDisp.ErroresConexion & " (" & EstatDisp.PorcentajeErroresConexion.ToString("F") & "%)"
                        Me.fgEstadisticasConexion(iFila, 4) = EstatDisp.Reseteos
                        Me.fgEstadisticasConexion(iFila, 5) = EstatDisp.Reconexiones

                        iFila += 1
                    Next
                End If
            End If
        Catch ex As Exception
            If General.ModoDepuracion Then UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "MostrarEstadoSubproceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "MostrarEstadoSubproceso")
        End Try

    End Sub

    ''' <summary>
    ''' Defines the access grid layout: one fixed column for the device-type label plus five data
    ''' columns, matching column indexes 1 to 5 used in MostrarEstadisticaAcceso.
    ''' </summary>
    Private Sub EstablecerPropiedadesRejillaEstadisticasAcceso()

        Try

            'Establecer Propiedades
            Me.fgEstadisticasAcceso.Cols.Fixed = 1
            ' With one fixed column this gives six columns in total (0 to 5), so the display
            ' code's writes to column 5 stay in range.
            Me.fgEstadisticasAcceso.Cols.Count = Me.fgEstadisticasAcceso.Cols.Fixed + 5
            Me.fgEstadisticasAcceso.AllowMerging = AllowMergingEnum.None

            'Establecer Cabeceras
            Me.fgEstadisticasAcceso(0, 1) = "Total"
            ' Widths are in pixels and sized to fit each header text.
            Me.fgEstadisticasAcceso.Cols(1).Width = 50
            Me.fgEstadisticasAcceso(0, 2) = "Autorizados"
            Me.fgEstadisticasAcceso.Cols(2).Width = 70
            Me.fgEstadisticasAcceso(0, 3) = "Denegados"
            Me.fgEstadisticasAcceso.Cols(3).Width = 70
            Me.fgEstadisticasAcceso(0, 4) = "No Reconocidos"
            Me.fgEstadisticasAcceso.Cols(4).Width = 85
            Me.fgEstadisticasAcceso(0, 5) = "No Validos"
            Me.fgEstadisticasAcceso.Cols(5).Width = 70
            ' Drops every data row and keeps only the header row, so the grid starts empty until a
            ' display method fills it.
            Me.fgEstadisticasAcceso.Rows.Count = Me.fgEstadisticasAcceso.Rows.Fixed

        Catch ex As Exception
            ' Setup errors always go through ProcesarError, unlike the display methods, which show
            ' a dialog only in debug mode.
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "EstablecerPropiedadesRejillaEstadisticasAcceso", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Same layout as the access grid: one fixed label column and five data columns. The headers
    ''' match the order in which MostrarEstadisticaConexion writes them.
    ''' </summary>
    Private Sub EstablecerPropiedadesRejillaEstadisticasConexion()

        Try

            'Establecer Propiedades
            Me.fgEstadisticasConexion.Cols.Fixed = 1
            Me.fgEstadisticasConexion.Cols.Count = Me.fgEstadisticasConexion.Cols.Fixed + 5
            Me.fgEstadisticasConexion.AllowMerging = AllowMergingEnum.None

            'Establecer Cabeceras
            Me.fgEstadisticasConexion(0, 1) = "Total"
            Me.fgEstadisticasConexion.Cols(1).Width = 50
            Me.fgEstadisticasConexion(0, 2) = "Conexiones OK"
            Me.fgEstadisticasConexion.Cols(2).Width = 85
            Me.fgEstadisticasConexion(0, 3) = "Errores Conexión"
            Me.fgEstadisticasConexion.Cols(3).Width = 110
            Me.fgEstadisticasConexion(0, 4) = "Reseteos"
            Me.fgEstadisticasConexion.Cols(4).Width = 60
            Me.fgEstadisticasConexion(0, 5) = "Reconexiones"
            Me.fgEstadisticasConexion.Cols(5).Width = 80
            ' Leaves only the fixed rows, so the first refresh builds the data rows from scratch.
            Me.fgEstadisticasConexion.Rows.Count = Me.fgEstadisticasConexion.Rows.Fixed

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "EstablecerPropiedadesRejillaEstadisticasConexion", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Maps a device-type code used as a key in dicEstadisticasAcceso to the label shown in the
    ''' grid and the log.
    ''' </summary>
    Private Function ObtenerTextoTipoDispositivo(ByVal TipoDisp As String) As String

        Dim strReturn As String = String.Empty

        Try
            'Comprobar Tipo Disp
            Select Case TipoDisp
                Case "BM"
                    strReturn = "Banda Magnetica"
                Case "CB"
                    strReturn = "Código Barras"
                Case "H"
                    strReturn = "Huella"
                Case "MI"
                    strReturn = "Proximidad 13,56Mhz"
                Case "PI"
                    strReturn = "PIN"
                Case "P"
                    strReturn = "Proximidad 125Hz"
                Case "T"
                    strReturn = "Tarjeta Chip"
                Case "UH"
                    strReturn = "TAG UHF"
                ' Any code not listed, including Nothing, yields an empty string. The row or log
                ' line then has a blank label rather than failing.
                Case Else
                    strReturn = String.Empty
            End Select

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "ObtenerTextoTipoDispositivo", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try

        Return strReturn
    End Function

#End Region

#Region " Controles Forms "

    ''' <summary>
    ''' Splits the container width into two equal grids with a 10-pixel gap between them and 10
    ''' pixels spare at the right.
    ''' </summary>
    Private Sub ExplorerBarContainerControl5_Resize(sender As Object, e As EventArgs) Handles ExplorerBarContainerControl5.Resize

        Try
            Me.fgEstadisticasAcceso.Left = 0
            ' For example, a width of 420 gives (420 - 20) / 2 = 200 for each grid, and the second
            ' grid starts at 210. CInt rounds halves to even, so a width of 421 also gives 200.
            Me.fgEstadisticasAcceso.Width = CInt((Me.ExplorerBarContainerControl5.Width - 20) / 2)

            ' The connection grid's position depends on the access grid's width, so that width
            ' must be set first.
            Me.fgEstadisticasConexion.Left = Me.fgEstadisticasAcceso.Width + 10
            Me.fgEstadisticasConexion.Width = CInt((Me.ExplorerBarContainerControl5.Width - 20) / 2)

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "ObtenerTextoTipoDispositivo", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try

    End Sub


    ''' <summary>
    ''' Registers a manual entry; the True argument selects entry.
    ''' </summary>
    Private Sub btnEntradaManual_Click(sender As System.Object, e As System.EventArgs) Handles btnEntradaManual.Click

        Try
            ' Errors follow the debug-only dialog and always-log rule.
            RegistrarAccesoManual(True)
        Catch ex As Exception
            If General.ModoDepuracion Then UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnEntradaManual_Click", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnEntradaManual_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Registers a manual exit; the False argument selects exit.
    ''' </summary>
    Private Sub btnSalidaManual_Click(sender As System.Object, e As System.EventArgs) Handles btnSalidaManual.Click

        Try
            ' The same handler as for entry, with the opposite direction flag.
            RegistrarAccesoManual(False)
        Catch ex As Exception
            If General.ModoDepuracion Then UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnSalidaManual_Click", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnSalidaManual_Click")
        End Try

    End Sub


#End Region

End Class
