' Builds the configuration form's behaviour: it fills SQL Server and database pickers, opens
' lookup dialogs for control points and readers, shows the Windows service state, and keeps
' related controls enabled or disabled as options change. Combo DropDown handlers show a wait
' indicator, call CargarServidoresSqlServer or CargarBBDDSQL, and hide the indicator in Finally.
' The terminal and reader pickers share one flow: they configure an AmCombo selector, run it, then
' read the chosen row back through Valor(n). Every method catches its own exceptions and passes
' the message to UtilidadesAccesos.ProcesarError with the method name, so no error escapes into
' the WinForms event loop.
#Region " Imports "

Imports System.Data
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel.Design
Imports JaltaNix
Imports JaltaNix.AmAccesos

Imports JaltaNix.AmAccesosEnlace
Imports JaltaNix.AmAccesosEnlace.DAtosLectores.TiposCatalogo
Imports JaltaNix.AmAccesosEnlace.DatosTerminales.TiposDatosTerminales
Imports JaltaNix.AmAccesosEnlace.DatosLectores
Imports JaltaNix.AmAccesosEnlace.DatosAccesos
Imports JaltaNix.AmAccesosEnlace.DatosUsuarios
Imports JaltaNix.AmAccesosEnlace.DatosPuestos

Imports BarraProgresoCircular

Imports System.ServiceProcess
Imports JaltaNix.Utilidades
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Microsoft.SqlServer.Management.Common
Imports Microsoft.SqlServer.Management.Smo

#End Region

Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

#Region " Métodos Privados "

    ''' <summary>
    ''' Carga los distintos servidores disponibles en la red
    ''' </summary>
    ''' <param name="combo">Combo donde cargar los servidores</param>
    Private Sub CargarServidoresSqlServer(ByVal combo As Janus.Windows.EditControls.UIComboBox)
        ' The Finally block clears this reference, so it is declared outside the loop.
        Dim drServidor As DataRow
        Dim dtInstancias As DataTable = Nothing
        Try
            ' Clearing first means a failed enumeration leaves an empty list rather than stale
            ' servers from an earlier drop-down.
            combo.Items.Clear()
            ' Passing False to the SMO enumeration asks for servers visible on the network, not
            ' only local instances; each returned row has a "Name" column holding the server or
            ' server\instance text.
            dtInstancias = SmoApplication.EnumAvailableSqlServers(False)
            ' Adicionamos cada servidor al combo
            For Each drServidor In dtInstancias.Rows
                combo.Items.Add(drServidor("Name").ToString)
            Next drServidor
        Catch ex As Exception
            ' The last argument is the negation of ModoDepuracion; the same error call pattern is
            ' repeated throughout this form.
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CargarServidoresSqlServer", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            ' The table is cleared and disposed only when the enumeration got far enough to return
            ' one.
            If dtInstancias IsNot Nothing Then
                dtInstancias.Clear()
                dtInstancias.Dispose()
                dtInstancias = Nothing
            End If
            drServidor = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Funcion que carga las bases de datos SQL de un servidor indicado
    ''' </summary>
    ''' <param name="Combo">Combo donde cargar las BBDD SQL</param>
    ''' <param name="Servidor">Servidor de donde obtener los datos SQL</param>
    ''' <param name="Usuario">Usuario a utilizar para conectar con el Servidor SQL</param>
    ''' <param name="Clave">Clave a utilizar para conectar con el servidor SQL</param>
    Private Sub CargarBBDDSQL(ByVal combo As Janus.Windows.EditControls.UIComboBox, ByVal Servidor As String, _
     ByVal Usuario As String, ByVal Clave As String, Optional ByVal Prefijo As String = "ACC")
        Dim Conexion As IDbConnection = Nothing
        Dim ds As DataSet = Nothing
        Dim dr As DataRow = Nothing
        Dim AdaptadorSql As IDbDataAdapter = Nothing

        ' Steps run in order: clear the combo, check each credential field, open the connection,
        ' then query; any early exit leaves the combo empty.
        Try
            ' Antes que nada, limpiamos el combo
            combo.Items.Clear()
            combo.MaxDropDownWidth = 10
            Refresh()
            ' Comprobamos si nos han proporcionado un servidor
            If Servidor.Trim = String.Empty Then
                Utilidades.Funciones.MensajeCrítico("No ha rellenado el campo servidor")
                cbServidorSQL.Focus()
                Exit Sub
            End If
            ' Comprobamos si nos han proporcionado un usuario válido
            If Usuario.Trim = String.Empty Then
                Utilidades.Funciones.MensajeCrítico("No ha rellenado el campo usuario")
                txtUsuario.Focus()
                Exit Sub
            End If
            ' Comprobamos si nos han proporcionado una clave válida
            If Clave.Trim = String.Empty Then
                Utilidades.Funciones.MensajeCrítico("No ha rellenado el campo clave")
                txtClave.Focus()
                Exit Sub
            End If

            ' Only when the connection opens is the database list queried; otherwise the combo
            ' stays empty and no message is shown here.
            If UtilidadesAccesos.AbrirConexion(Conexion, 1, String.Empty, Servidor.Trim, _
              Usuario.Trim, Clave.Trim) Then
                ' The LIKE pattern accepts the prefix followed by exactly five digits, e.g. with
                ' the default "ACC" the name ACC00012 matches but ACC123 and ACC000123 do not; the
                ' presence tab passes "PRE" instead.
                AdaptadorSql = New SqlClient.SqlDataAdapter( _
                  "select * from sysdatabases where Name like '" & Prefijo & "[0-9][0-9][0-9][0-9][0-9]'", _
                   CType(Conexion, SqlClient.SqlConnection))
                ds = New DataSet
                AdaptadorSql.Fill(ds)
                ' Rows come from the first table Fill produces; each row's "name" becomes one
                ' combo entry.
                If Not ds Is Nothing Then
                    If Not ds.Tables(0) Is Nothing Then
                        For Each dr In ds.Tables(0).Rows
                            combo.Items.Add(dr("name").ToString)
                        Next dr
                    End If
                End If
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CargarBBDDSQL", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            ' Cleanup runs whether the query succeeded, failed or exited early, so every object is
            ' tested before use.
            If Not ds Is Nothing Then
                ds.Clear()
                ds.Dispose()
                ds = Nothing
            End If
            If AdaptadorSql IsNot Nothing Then
                AdaptadorSql = Nothing
            End If
            ' The connection is closed and disposed here only if AbrirConexion left an object in
            ' the variable.
            If Conexion IsNot Nothing Then
                Conexion.Close()
                Conexion.Dispose()
                Conexion = Nothing
            End If
            dr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Funcion que activa o desactiva las columnas adicionales de los diálogos de detalle del acceso
    ''' </summary>
    ''' <param name="Activar">Activar o desactivar las columnas</param>
    Private Sub ActivarColumnas(ByVal Activar As Boolean)
        Try
            ' The same flag drives all eight column check boxes, so they are always enabled or
            ' disabled together.
            chkAutorizado.Enabled = Activar
            chkEntSalida.Enabled = Activar
            chkFecha.Enabled = Activar
            chkHora.Enabled = Activar
            chkLector.Enabled = Activar
            chkUsuario.Enabled = Activar
            chkTerminal.Enabled = Activar
            chkFoto.Enabled = Activar
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "ActivarColumnas", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub


    ''' <summary>
    ''' Opens a lookup of the "Terminales" table, writes the picked terminal's name into CajaTexto
    ''' and its code into CajaTexto.Tag and CodTerminal, and enables or disables the matching manual
    ''' reader box according to the terminal type.
    ''' </summary>
    Private Function SeleccionarTerminal(ByVal CajaTexto As EditBox, ByRef CodTerminal As Long, ByRef NombreTerminal As String) As Boolean
        Dim Frm As JaltaNix.Comun.SimuladorCombo.AmCombo = Nothing
        Dim CodigoEntrada As Byte = 0   ' Codigo de la entrada
        Dim TipoTerminal As TiposGenerales.TETerminal = TiposGenerales.TETerminal.None
        Dim tipoTer As Byte = 0
        Try
            ' The selector has to be initialised and given its connection string, table and
            ' columns before Seleccionar shows it.
            Frm = New JaltaNix.Comun.SimuladorCombo.AmCombo
            With Frm
                .Inicializar()
                .CadenaConexion(UtilidadesAccesos.ObtenerCadenaConexionOLEDB(GesParametros.Tipo, GesParametros.UbicacionAccess, GesParametros.ServidorSql, _
                GesParametros.UsuarioSql, GesParametros.ClaveSql, GesParametros.BBDDSql))
                .TablaDatos("Terminales")
                .TituloSelector("Buscar Puntos de Control")
                ' Each Campo call gives a column index, field name, caption, width and type; the
                ' two type columns have width 0, and their values are read back later through
                ' Valor(3) and Valor(4).
                .Campo(1, "Codigo", "Código", 75, GetType(Integer))
                .Campo(2, "Nombre", "Nombre", 350, GetType(String))                             ' Nombre de la terminal
                .Campo(3, "TipoAcceso", "TipoAcceso", 0, GetType(Byte))                         ' Codigo de la entrada.
                .Campo(4, "TipoTerminal", "TipoTerminal", 0, GetType(Byte))                     ' Tipo de la terminal.
                .CampoSeleccionable(1, "Código")
                .CampoSeleccionable(2, "Nombre")
                ' Only code and name can be searched, and the search starts on the name column.
                .CampoInicial(2)
                .Seleccionar()
            End With
            ' A value in Valor(1) that does not parse leaves the text box, its Tag and the reader
            ' boxes untouched; CodTerminal is then 0.
            CodTerminal = 0
            If Long.TryParse(Frm.Valor(1), CodTerminal) Then
                Byte.TryParse(Frm.Valor(3), CodigoEntrada)
                tipoTer = 0
                Byte.TryParse(Frm.Valor(4), tipoTer)
                ' tipoTer is reset before parsing, so an unparsable Valor(4) becomes enum value 0
                ' before the type test below.
                TipoTerminal = CType(tipoTer, TiposGenerales.TETerminal)
                CajaTexto.Text = Frm.Valor(2)
                CajaTexto.Tag = CodTerminal
                ' The six listed access, telephone, biometric and manual types allow a reader to
                ' be chosen; any other type disables the reader box.
                Select Case TipoTerminal
                    Case TiposGenerales.TETerminal.AccesoEntrada, TiposGenerales.TETerminal.AccesoSalida, _
                      TiposGenerales.TETerminal.AccesoTelefonico, TiposGenerales.TETerminal.BiometricoEntrada, TiposGenerales.TETerminal.BiometricoSalida, TiposGenerales.TETerminal.EntradaSalidaManual
                        ' The two manual boxes are told apart by comparing control names without
                        ' regard to case; any other text box leaves both reader boxes unchanged.
                        If CajaTexto.Name.ToUpper = txtTerminalEntradaManual.Name.ToUpper Then
                            txtLectorEntradaManual.Enabled = True
                        ElseIf CajaTexto.Name.ToUpper = txtTerminalSalidaManual.Name.ToUpper Then
                            txtLectorSalidaManual.Enabled = True
                        End If
                    Case Else
                        If CajaTexto.Name.ToUpper = txtTerminalEntradaManual.Name.ToUpper Then
                            txtLectorEntradaManual.Enabled = False
                        ElseIf CajaTexto.Name.ToUpper = txtTerminalSalidaManual.Name.ToUpper Then
                            txtLectorSalidaManual.Enabled = False
                        End If
                End Select
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "SeleccionarTerminal", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Function

    ''' <summary>
    ''' Lists only the readers that belong to CodTerminal and, on a valid pick, puts the reader
    ''' description in CajaTexto and its code in CajaTexto.Tag and CodLector.
    ''' </summary>
    Private Function SeleccionarLector(ByVal CajaTexto As EditBox, ByVal CodTerminal As Long, ByRef CodLector As Long, _
    ByRef NombreLector As String) As Boolean
        Dim Frm As JaltaNix.Comun.SimuladorCombo.AmCombo = Nothing
        Dim Sql As String = String.Empty
        Dim TipoAcceso As Byte = 0

        Try
            ' --------------------------------------------------------------------
            ' Visualizamos el formulario de selección de filtros de búsqueda
            ' --------------------------------------------------------------------
            Frm = New JaltaNix.Comun.SimuladorCombo.AmCombo
            ' The terminal code is concatenated as a number, so the list is limited to readers
            ' whose CodTerminal equals it, e.g. 7 gives "...where Lectores.CodTerminal=7".
            Sql = "Select CodLector,Descripcion,TipoAcceso from Lectores where Lectores.CodTerminal=" & CodTerminal

            With Frm
                .Inicializar()
                .CadenaConexion(UtilidadesAccesos.ObtenerCadenaConexionOLEDB(GesParametros.Tipo, GesParametros.UbicacionAccess, GesParametros.ServidorSql, _
                GesParametros.UsuarioSql, GesParametros.ClaveSql, GesParametros.BBDDSql))
                ' A custom query replaces the TablaDatos table name used by the terminal picker.
                .Sql(Sql)
                .TituloSelector("Buscar Lectores")
                .Campo(1, "CodLector", "Código", 75, GetType(Integer))
                .Campo(2, "Descripcion", "Nombre", 350, GetType(String))                        ' Nombre
                .Campo(3, "TipoAcceso", "TipoAcceso", 0, GetType(Byte))
                .CampoSeleccionable(1, "Código")
                .CampoSeleccionable(2, "Nombre")
                .CampoInicial(2)
                .Seleccionar()
                ' The query is reset once the selection has been made.
                .Sql(String.Empty)
            End With
            ' Long.TryParse writes 0 into CodLector when Valor(1) is not a number, so the caller's
            ' value is overwritten even if nothing was picked.
            If Long.TryParse(Frm.Valor(1), CodLector) Then
                Byte.TryParse(Frm.Valor(3), TipoAcceso)
                CajaTexto.Text = Frm.Valor(2)
                CajaTexto.Tag = CodLector
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "SeleccionarLector", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Function
    ''' <summary>
    ''' Carga la información del servicio de windows
    ''' </summary>
    Private Function CargarInformacionServicioWindows() As Boolean
        ' The helper instance is used only to look up the installed service; the result is kept in
        ' the form's ServicioWindows member for other handlers.
        Dim swService As ServicioWindows = Nothing
        Try
            swService = New ServicioWindows
            ' A Nothing result is taken to mean the service is not installed.
            ServicioWindows = swService.ObtenerServicioWindows()
            If Not ServicioWindows Is Nothing Then
                ' This early enable is overridden by each branch below; for transitional states
                ' the Case Else branch turns it off again.
                btnActualizar.Enabled = True
                Select Case ServicioWindows.Status
                    Case ServiceControllerStatus.Running
                        lblEstadoSW.Text = "Iniciado"
                        btnInstalar.Enabled = False
                        btnDesinstalar.Enabled = True
                        btnActualizar.Enabled = True
                        btnIniciar.Enabled = False
                        btnParar.Enabled = True
                    Case ServiceControllerStatus.Stopped
                        lblEstadoSW.Text = "Parado"
                        btnInstalar.Enabled = False
                        btnDesinstalar.Enabled = True
                        btnActualizar.Enabled = True
                        btnIniciar.Enabled = True
                        btnParar.Enabled = False
                    Case ServiceControllerStatus.Paused
                        lblEstadoSW.Text = "Pausado"
                        btnInstalar.Enabled = False
                        btnDesinstalar.Enabled = True
                        btnActualizar.Enabled = True
                        btnIniciar.Enabled = True
                        btnParar.Enabled = True
                    ' Any state besides running, stopped or paused, such as a pending start or
                    ' stop, disables every button until the state is read again.
                    Case Else
                        lblEstadoSW.Text = "Consultando estado..."
                        btnInstalar.Enabled = False
                        btnDesinstalar.Enabled = False
                        btnActualizar.Enabled = False
                        btnIniciar.Enabled = False
                        btnParar.Enabled = False
                End Select
            Else
                ' With no service found, installing is the only available action.
                btnInstalar.Enabled = True
                btnDesinstalar.Enabled = False
                btnActualizar.Enabled = False
                btnIniciar.Enabled = False
                btnParar.Enabled = False
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CargarInformacionServicioWindows", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            swService = Nothing
        End Try
    End Function

#End Region

#Region " Handles de Eventos "

    ''' <summary>
    ''' A failed save shows a message and keeps the form open so the values can be corrected; only a
    ''' successful save closes it.
    ''' </summary>
    Private Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Try
            If Not GuardarParametros() Then
                Utilidades.Funciones.MensajeCrítico("Los parametros no han sido guardados correctamente")
            Else
                Salir()
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnGuardar", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub

    Private Sub btnSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Try
            Salir()
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnSalir", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
    ''' <summary>
    ''' Refresh makes the wait indicator paint before the network enumeration blocks the UI thread;
    ''' Finally hides it even if loading fails.
    ''' </summary>
    Private Sub cbServidorSQL_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbServidorSQL.DropDown
        Try
            bpcEspera.Visible = True
            Refresh()

            ' Rellenamos el combo de los servidores SQL disponibles
            CargarServidoresSqlServer(cbServidorSQL)

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "cbServidorSQL_DropDown", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            bpcEspera.Visible = False
        End Try
    End Sub
    ''' <summary>
    ''' The current server, user and password text are read at drop-down time, so they have to be
    ''' filled in before opening this list.
    ''' </summary>
    Private Sub cbBaseDatosSql_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBaseDatosSql.DropDown
        Try
            bpcEspera.Visible = True
            Refresh()

            ' Rellenamos el combo de las BBDD SQL disponibles
            CargarBBDDSQL(cbBaseDatosSql, cbServidorSQL.Text, txtUsuario.Text, txtClave.Text)

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "cbBaseDatosSql_DropDown", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            bpcEspera.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' CheckFileExists and CheckPathExists make the dialog refuse paths that do not exist, so only
    ''' an existing file reaches txtUbicacion.
    ''' </summary>
    Private Sub txtUbicacion_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUbicacion.ButtonClick
        Dim ofd As OpenFileDialog = Nothing
        Try
            ofd = New OpenFileDialog
            ofd.CheckFileExists = True
            ofd.CheckPathExists = True
            ' The filter shows only .mdb files whose names start with "acc".
            ofd.Filter = "BBDD Accesos (acc*.mdb)|acc*.mdb"
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtUbicacion.Text = ofd.FileName
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "txtUbicacion_ButtonClick", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
    ''' <summary>
    ''' When TCP is switched on and the port box is empty, a default port is filled in; an existing
    ''' value is kept, and switching off only disables the box.
    ''' </summary>
    Private Sub chkTCP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTCP.CheckedChanged
        Try
            If chkTCP.Checked Then
                txtPuertoTCP.Enabled = True
                If String.IsNullOrEmpty(txtPuertoTCP.Text) Then txtPuertoTCP.Text = CStr(11111L)
            Else
                txtPuertoTCP.Enabled = False
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "chkTCP_CheckStateChanged", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
    ''' <summary>
    ''' Custom column choices can only be edited while the personalise option is checked.
    ''' </summary>
    Private Sub chkPersonalizarColumnas_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPersonalizarColumnas.CheckedChanged
        Try
            ActivarColumnas(chkPersonalizarColumnas.Checked)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "chkPersonalizarColumnas_CheckedChanged", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the main server combo, filling the presence server list and using the presence
    ''' wait indicator.
    ''' </summary>
    Private Sub cbServidorSQLPresencia_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbServidorSQLPresencia.DropDown
        Try
            bpcEsperaPresencia.Visible = True
            Refresh()

            ' Rellenamos el combo de los servidores SQL disponibles
            CargarServidoresSqlServer(cbServidorSQLPresencia)

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "cbServidorSQLPresencia_DropDown", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            bpcEsperaPresencia.Visible = False
        End Try
    End Sub
    Private Sub cbBaseDatosSqlPresencia_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBaseDatosSqlPresencia.DropDown
        Try
            ' The presence database list is filtered with the "PRE" prefix instead of the default
            ' "ACC", using the presence tab's server and credentials.
            bpcEspera.Visible = True
            Refresh()

            ' Rellenamos el combo de las BBDD SQL disponibles
            CargarBBDDSQL(cbBaseDatosSqlPresencia, cbServidorSQLPresencia.Text, txtUsuarioPresencia.Text, txtClavePresencia.Text, _
             "PRE")

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "cbBaseDatosSqlPresencia_DropDown", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        Finally
            bpcEspera.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Works like txtUbicacion_ButtonClick but is tied to a plain Click and limited to pre*.mdb
    ''' files.
    ''' </summary>
    Private Sub txtUbicacionAccessPresencia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUbicacionAccessPresencia.Click
        Dim ofd As OpenFileDialog = Nothing
        Try
            ofd = New OpenFileDialog
            ofd.CheckFileExists = True
            ofd.CheckPathExists = True
            ofd.Filter = "BBDD Presencia (pre*.mdb)|pre*.mdb"
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtUbicacionAccessPresencia.Text = ofd.FileName
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "txtUbicacionAccessPresencia_Click", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub

    Private Sub chkUsarAntiPassPack_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUsarAntiPassPack.CheckedChanged
        Try
            ' Checking anti-passback forces the margin to 0, which keeps it consistent with
            ' txtMargen_TextChanged; the include-masters option is only editable while
            ' anti-passback is on.
            If chkUsarAntiPassPack.Checked Then
                txtMargen.Value = 0
                chkAntiPassBackIncluirMaestras.Enabled = True
            Else
                chkAntiPassBackIncluirMaestras.Enabled = False
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "chkUsarAntiPassPack_CheckedChanged", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the margin and anti-passback linked: a margin of 0 turns anti-passback on and a
    ''' positive margin turns it off, e.g. typing 5 unchecks it and so disables the include-masters
    ''' box.
    ''' </summary>
    Private Sub txtMargen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMargen.TextChanged
        Dim margen As Integer = 0

        Try
            ' A value that does not parse leaves margen at 0, which turns anti-passback on; a
            ' negative value matches neither branch and changes nothing.
            Integer.TryParse(txtMargen.Value.ToString, margen)
            If margen = 0 Then
                chkUsarAntiPassPack.Checked = True
            ElseIf margen > 0 Then
                chkUsarAntiPassPack.Checked = False
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "txtMargen_TextChanged", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub

    ''' <summary>
    ''' The motive option can be edited only while manual entry/exit is checked.
    ''' </summary>
    Private Sub chkEntradaSalidaManual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            chkEntradaSalidaManualMotivo.Enabled = chkEntradaSalidaManual.Checked
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "chkEntradaSalidaManual_CheckedChanged", _
              MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
        End Try
    End Sub

#End Region

End Class
