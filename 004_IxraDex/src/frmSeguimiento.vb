' A Windows form that shows, for one chosen day, the access-state records of the AccesosEstado
' table and lets the user reset the state of selected rows. On its first activation it reads
' parameters from controlador.ini beside the executable, sets the default filter and fills the
' grid. Later date changes, radio-button clicks and the refresh button reload the grid. The reset
' button runs one UPDATE per selected grid row and then reloads the grid. GesParametros.Tipo picks
' the SQL date syntax for both the query and the updates, and m_FormActivo keeps the date and
' radio handlers from reloading until activation has run.
Imports JaltaNix.AmAccesos
Imports JaltaNix.AmAccesos.UtilidadesAccesos
Imports System.IO
Imports System.Reflection
Imports Janus.Windows.GridEX


Public Class frmSeguimiento

    'Codigo para el seguimiento del control de accesos

    Private Const NombreFormulario As String = "Configuracion Control Accesos"
    ''' <summary>
    ''' Set on the first Activated event so the setup runs once even though the form can be
    ''' activated many times; the date and radio handlers reload only while it is True.
    ''' </summary>
    Private m_FormActivo As Boolean = False
    Private FicheroLog As String
    ''' <summary>
    ''' Filled from the ini file on activation; its Tipo chooses the date literal style and is
    ''' passed to the data helpers.
    ''' </summary>
    Private GesParametros As Parametros


    Private Sub frmSeguimiento_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Activacion del formulario de Antipassback
        Dim FicParam As String = String.Empty
        Try

            ' Activated fires each time the form regains focus, so this guard limits loading
            ' parameters and the first grid fill to a single run.
            If Not m_FormActivo Then
                m_FormActivo = True


                'Recuperamos los parametros
                FicParam = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location), "controlador.ini")
                ' The inner Try reports a parameter failure through ProcesarError and leaves
                ' GesParametros as Nothing, which the check below turns into a message instead of
                ' a grid load.
                Try
                    GesParametros = Parametros.RecuperarParametros(FicParam)
                Catch e1 As Exception
                    UtilidadesAccesos.ProcesarError(e1.Message, NombreFormulario, "frmPrincipal_Activated", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                    True, IIf(ModoDepuracion, False, True))
                End Try

                ' The grid is filled only when parameters exist, because CargarAccesosEstados
                ' reads GesParametros.Tipo.
                If GesParametros IsNot Nothing Then
                    rbEntrada.Checked = True
                    dtFechaReferencia.Value = Now.Date
                    CargarAccesosEstados()
                Else
                    MessageBox.Show("No se han podido recuperar los parámetros", "Atención!!!!", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                End If


            End If

        Catch ex As Exception
            ' The error box appears only in debug mode, but the message is logged in every case.
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Activando Formulario", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            End If
            RegistrarLog(ex.Message, NombreFormulario, "Activando Formulario")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a query for the selected day and view, clears the grid and adds one row per record,
    ''' with a status text, the date that matches that status and an optional photo thumbnail.
    ''' </summary>
    Private Sub CargarAccesosEstados()
        Dim Sql As String = String.Empty
        Dim lngCodAcceso As Long
        Dim lngCodTramo As Long
        Dim btEstado As Byte
        Dim dtFecha As Date
        Dim iFila As Integer
        Dim Descripcion As String
        Dim Fila As DataRow
        Dim Imagen As Image
        Dim dtDatos As DataTable = Nothing
        Descripcion = String.Empty
        Dim Dentro As String
        Dim RutaFoto As String
        Dim UltimaEntrada = Date.MinValue
        Dim UltimaSalida = Date.MinValue
        Dim FechaRecuperada As Date
        Dim fGrid As GridEXRow
        Dim CodTarjeta As Long
        btEstado = Nothing
        Dentro = String.Empty
        RutaFoto = String.Empty
        dtFecha = Nothing
        lngCodAcceso = Nothing
        lngCodTramo = Nothing
        Fila = Nothing
        iFila = Nothing
        fGrid = Nothing
        Imagen = Nothing

        Try

            ' The join adds the device description and photo path from Accesos, and rows whose
            ' CodAcceso is not above zero are left out.
            Sql = "Select AE.*,A.DescripcionDispositivo,RutaFoto from AccesosEstado as AE INNER JOIN Accesos as A on AE.CodAcceso=A.Codigo where CodAcceso>0"

            'Cargar/aniadir las condiciones de fecha/hora
            Sql += " and ("
            ' With Tipo 0 the dates are written as #MM/dd/yyyy# literals; otherwise they are
            ' quoted dd/MM/yyyy strings. For day 5 of month 3, the first style starts with #03/05/
            ' and the second with '05/03/.
            If GesParametros.Tipo = 0 Then
                ' Each branch covers the whole day, from 0:00:00 to 23:59:59, on the column of the
                ' chosen view: UltimaEntrada for entries and UltimaSalida for exits.
                If rbEntrada.Checked Then
                    Sql += "(AE.UltimaEntrada between #" & dtFechaReferencia.Value.ToString("MM/dd/yyyy") & " 0:00:00# and #" & dtFechaReferencia.Value.ToString("MM/dd/yyyy") & " 23:59:59#) "
                End If
                If rbSalida.Checked Then
                    Sql += "(AE.UltimaSalida between #" & dtFechaReferencia.Value.ToString("MM/dd/yyyy") & " 0:00:00# and #" & dtFechaReferencia.Value.ToString("MM/dd/yyyy") & " 23:59:59#) "
                End If
            Else
                If rbEntrada.Checked Then
                    Sql += "(AE.UltimaEntrada between '" & dtFechaReferencia.Value.ToString("dd/MM/yyyy") & " 0:00:00' and '" & dtFechaReferencia.Value.ToString("dd/MM/yyyy") & " 23:59:59') "
                End If
                If rbSalida.Checked Then
                    Sql += "(AE.UltimaSalida between '" & dtFechaReferencia.Value.ToString("dd/MM/yyyy") & " 0:00:00' and '" & dtFechaReferencia.Value.ToString("dd/MM/yyyy") & " 23:59:59') "
                End If
            End If
            Sql += ") "

            ' The entry view lists only Estado 1, and the exit view lists every other state. Both
            ' sort their date column in descending order so the newest rows come first.
            If rbEntrada.Checked Then Sql += " and Estado=1 "
            If rbSalida.Checked Then Sql += " and Estado<>1 "
            Sql += " order by "
            If rbEntrada.Checked Then Sql += " UltimaEntrada "
            If rbSalida.Checked Then Sql += " UltimaSalida "
            Sql += " desc "

            ' The grid is cleared before the query runs. If the query fails or returns no rows,
            ' the grid stays empty.
            jgVisor.ClearItems()
            dtDatos = UtilidadesAccesos.ObtenerTablaDatos(General.oConexion, GesParametros.Tipo, Sql, Nothing, FicheroLog)

            If dtDatos IsNot Nothing Then
                If dtDatos.Rows.Count > 0 Then
                    'recorremos las filas del datatable para obtener los codigos
                    For iFila = 0 To dtDatos.Rows.Count - 1
                        Fila = dtDatos.Rows(iFila)

                        'Codigo
                        lngCodAcceso = 0
                        If Not IsDBNull(Fila("CodAcceso")) Then
                            Long.TryParse(Fila("CodAcceso").ToString, lngCodAcceso)
                        End If
                        ' The default from FechaVaciaVB is kept only when the column is DBNull. A
                        ' value that Date.TryParse cannot read becomes Date.MinValue, and a failed
                        ' Long.TryParse gives 0.
                        dtFecha = FechaVaciaVB((IIf(GesParametros.Tipo = 1, True, False)))
                        If Not IsDBNull(Fila("Fecha")) Then
                            Date.TryParse(Fila("Fecha").ToString, dtFecha)
                        End If
                        lngCodTramo = 0
                        If Not IsDBNull(Fila("CodTramo")) Then
                            Long.TryParse(Fila("CodTramo").ToString, lngCodTramo)
                        End If
                        CodTarjeta = 0
                        If Not IsDBNull(Fila("CodTarjeta")) Then
                            Long.TryParse(Fila("CodTarjeta").ToString, CodTarjeta)
                        End If
                        Descripcion = String.Empty
                        If Not IsDBNull(Fila("DescripcionDispositivo")) Then
                            Descripcion = Fila("DescripcionDispositivo").ToString
                        End If
                        UltimaEntrada = FechaVaciaVB((IIf(GesParametros.Tipo = 1, True, False)))
                        If Not IsDBNull(Fila("UltimaEntrada")) Then
                            Date.TryParse(Fila("UltimaEntrada").ToString, UltimaEntrada)
                        End If
                        UltimaSalida = FechaVaciaVB((IIf(GesParametros.Tipo = 1, True, False)))
                        If Not IsDBNull(Fila("UltimaSalida")) Then
                            Date.TryParse(Fila("UltimaSalida").ToString, UltimaSalida)
                        End If
                        btEstado = 0
                        If Not IsDBNull(Fila("Estado")) Then
                            Byte.TryParse(Fila("Estado").ToString, btEstado)
                        End If
                        ' Status mapping: 0 is shown as not entered with the last exit time, 1 as
                        ' inside with the last entry time, and 2 as outside with the last exit
                        ' time. Any other value keeps the text and date of the previous row.
                        Select Case btEstado
                            Case 0
                                Dentro = "No ha entrado"
                                FechaRecuperada = UltimaSalida
                            Case 1
                                Dentro = "Dentro"
                                FechaRecuperada = UltimaEntrada
                            Case 2
                                Dentro = "Fuera"
                                FechaRecuperada = UltimaSalida
                        End Select
                        RutaFoto = String.Empty
                        If Not IsDBNull(Fila("RutaFoto")) Then
                            RutaFoto = Fila("RutaFoto").ToString
                        End If

                        'Agregamos la fila
                        fGrid = jgVisor.AddItem(True, Descripcion, FechaRecuperada, Dentro, RutaFoto, lngCodAcceso, dtFecha, lngCodTramo, CodTarjeta, btEstado)
                        ' AddItem takes its values in the grid's column order. The hidden key
                        ' values stored here are read back by column key in Procesar.
                        fGrid.BeginEdit()

                        ' A photo is loaded only when a path is given and the file exists;
                        ' otherwise the Foto cell is left unset.
                        If RutaFoto <> String.Empty Then
                            If File.Exists(RutaFoto) Then
                                ' The 50x50 thumbnail is a separate image, so the full image can
                                ' be disposed at once, which frees the file that Image.FromFile
                                ' keeps open.
                                Imagen = System.Drawing.Image.FromFile(RutaFoto)
                                fGrid.Cells("Foto").Value = Imagen.GetThumbnailImage(50, 50, Nothing, New System.IntPtr)
                                Imagen.Dispose()
                            End If
                        End If
                        fGrid.EndEdit()
                        fGrid.Format()

                    Next
                End If
            End If

        Catch ex As Exception
            ' On an error, the rows added before the failure stay in the grid.
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CargarAccesosEstados", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
            IIf(ModoDepuracion, False, True))
        Finally
            Fila = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Closes the form; called from btnSalir_Click.
    ''' </summary>
    Private Sub Salir()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Walks the grid with MoveFirst/MoveNext and reads CurrentRow, so it moves the grid's current
    ''' row as it goes. It updates each selected row and returns True only when no error was
    ''' counted.
    ''' </summary>
    Private Function Procesar() As Boolean

        Dim Sql As String
        Dim lngCodAcceso As Long
        Dim lngCodTramo As Long
        Dim btEstado As Byte
        Dim dtFecha As Date
        Dim iFila As Long = 0
        Dim iErrores As Integer
        Dim btEstadoDest As Byte
        Dim lngRegistros As Long
        Dim lngAfectados As Long
        Dim fGrid As GridEXRow = Nothing

        lngRegistros = 0
        lngCodAcceso = Nothing
        dtFecha = Nothing
        lngCodTramo = Nothing
        Sql = String.Empty
        btEstadoDest = Nothing
        btEstado = Nothing
        lngAfectados = Nothing
        iErrores = 0
        Dim Sel As Boolean = False
        Dim CodTarjeta As Long

        Try


            'Recuperamos los registros totales
            lngRegistros = jgVisor.RowCount
            If lngRegistros > 0 Then

                jgVisor.MoveFirst()
                'Recorremos las filas de la grLista en busca de alguna que este seleccionadas para realizar el antipassback

                For iFila = 0 To lngRegistros - 1

                    fGrid = jgVisor.CurrentRow
                    ' Only record and group-header rows are processed; any other row type is
                    ' skipped, but the cursor still advances.
                    If fGrid IsNot Nothing AndAlso (fGrid.RowType = RowType.Record Or fGrid.RowType = RowType.GroupHeader) Then

                        Sel = fGrid.Cells("Sel").Value
                        If Sel Then
                            'procesamos solo las filas seleccionadas
                            lngCodAcceso = 0
                            ' Each value is reset before it is read, so a missing cell gives 0 or
                            ' Date.MinValue rather than the previous row's value.
                            If fGrid.Cells("CodAcceso") IsNot Nothing Then
                                Long.TryParse(fGrid.Cells("CodAcceso").Value.ToString, lngCodAcceso)
                            End If

                            dtFecha = Date.MinValue
                            If fGrid.Cells("Fecha") IsNot Nothing Then
                                Date.TryParse(fGrid.Cells("Fecha").Value.ToString, dtFecha)
                            End If

                            lngCodTramo = 0
                            If fGrid.Cells("CodTramo") IsNot Nothing Then
                                Long.TryParse(fGrid.Cells("CodTramo").Value.ToString, lngCodTramo)
                            End If
                            CodTarjeta = 0
                            If fGrid.Cells("CodTarjeta") IsNot Nothing Then
                                Long.TryParse(fGrid.Cells("CodTarjeta").Value.ToString, CodTarjeta)
                            End If
                            btEstado = 0
                            If fGrid.Cells("CodEstado") IsNot Nothing Then
                                Byte.TryParse(fGrid.Cells("CodEstado").Value.ToString, btEstado)
                            End If

                            ' The Long value is tested as a Boolean, so rows whose access code
                            ' parsed to 0 are skipped without being counted as errors.
                            If lngCodAcceso Then
                                'definimos el estado destino del involucrado
                                If rbEntrada.Checked Then
                                    ' In the entry view, state 1 becomes 2 and state 0 stays 0. In
                                    ' the exit view, every selected row becomes 1. For example, an
                                    ' inside row reset from the entry view is marked as outside.
                                    If btEstado = 1 Then btEstadoDest = 2
                                    If btEstado = 0 Then btEstadoDest = 0
                                End If
                                If rbSalida.Checked Then btEstadoDest = 1
                                If GesParametros.Tipo = 0 Then
                                    ' The row is identified by access, day, card and section,
                                    ' using the same Tipo-dependent date format as the load query.
                                    Sql = String.Format("UPDATE AccesosEstado set Estado={0} where CodAcceso={1} and Fecha=#{2}# and CodTarjeta={3} and CodTramo={4}", btEstadoDest, lngCodAcceso, dtFecha.ToString("MM/dd/yyyy"), CodTarjeta, lngCodTramo)
                                Else
                                    Sql = String.Format("UPDATE AccesosEstado set Estado={0} where CodAcceso={1} and Fecha='{2}' and CodTarjeta={3} and CodTramo={4}", btEstadoDest, lngCodAcceso, dtFecha.ToString("dd/MM/yyyy"), CodTarjeta, lngCodTramo)
                                End If
                                ' The helper's result is turned into a string and parsed; a result
                                ' that does not parse as a number counts as zero affected rows.
                                Long.TryParse(EjecutarConsultaSinResultados(General.oConexion, GesParametros.Tipo, Sql, Nothing, FicheroLog, 0).ToString, lngAfectados)
                                ' The returned value is read as the number of rows affected. An
                                ' update that touches no row adds one to iErrores.
                                If lngAfectados < 1 Then iErrores += 1
                            End If
                        End If
                    End If
                    jgVisor.MoveNext()

                Next
            End If

        Catch ex As Exception
            ' An exception ends the loop, so the remaining selected rows are not updated, and it
            ' is counted as an error.
            iErrores += 1
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Procesar", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
          IIf(ModoDepuracion, False, True))
        Finally
            ' Finally shows the summary after a normal run and also after an exception.
            If iErrores = 0 Then
                MessageBox.Show("El proceso ha concluido satisfactoriamente", "Reset AntiPassBack", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("El proceso ha concluido con errores", "Reset AntiPassBack", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        ' True only when no processed update affected zero rows and no exception occurred.
        Return iErrores = 0

    End Function


    ''' <summary>
    ''' Reloads for the new day only once activation has set m_FormActivo.
    ''' </summary>
    Private Sub dtFechaReferencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFechaReferencia.ValueChanged

        Try
            If m_FormActivo Then
                CargarAccesosEstados()
            End If
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnActualizar_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            End If
            RegistrarLog(ex.Message, NombreFormulario, "btnActualizar_Click")
        End Try

    End Sub

    ''' <summary>
    ''' The refresh button reloads without checking m_FormActivo.
    ''' </summary>
    Private Sub btnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
        Try
            CargarAccesosEstados()
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnActualizar_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            End If
            RegistrarLog(ex.Message, NombreFormulario, "btnActualizar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Switches to the exit view (Estado other than 1, filtered on UltimaSalida) once the form has
    ''' been activated.
    ''' </summary>
    Private Sub rbSalida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSalida.Click
        Try
            If m_FormActivo Then
                CargarAccesosEstados()
            End If
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "rbSalida_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            End If
            RegistrarLog(ex.Message, NombreFormulario, "rbSalida_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Switches to the entry view (Estado 1, filtered on UltimaEntrada) once the form has been
    ''' activated.
    ''' </summary>
    Private Sub rbEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEntrada.Click
        Try
            If m_FormActivo Then
                CargarAccesosEstados()
            End If
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "rbEntrada_Click", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            End If
            RegistrarLog(ex.Message, NombreFormulario, "rbEntrada_Click")
        End Try
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Try
            Me.Salir()
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnSalir", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
             IIf(ModoDepuracion, False, True))
        End Try
    End Sub

    ''' <summary>
    ''' The grid is reloaded whatever Procesar returns. Because the load query filters by Estado,
    ''' reset rows usually leave the current view; for example, in the entry view a row moved from 1
    ''' to 2 no longer matches Estado=1.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Try
            Me.Procesar()
            Me.CargarAccesosEstados()
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnSalir", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
         IIf(ModoDepuracion, False, True))
        End Try
    End Sub

End Class
