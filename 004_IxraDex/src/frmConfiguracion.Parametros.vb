' Loads and saves the form's settings through an INI file named controlador.ini in the folder of
' the running assembly. CargarParametros reads that file with Parametros.RecuperarParametros into
' the shared GesParametros object and copies each value into the form's controls.
' GuardarParametros writes the controls back key by key through the Ini helper, and it resolves
' the same path, so each key it writes is one that the next load reads. Because the load only
' fills controls and the save reads those same controls, the form must be loaded before a save or
' unset boxes are written as blanks or zeros. Salir just closes the form.
Imports C1.Win.C1FlexGrid
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock
Imports Parametros = JaltaNix.AmAccesos.Parametros
Imports UtilidadesAccesos = JaltaNix.AmAccesos.UtilidadesAccesos
Imports Camara = JaltaNix.AmAccesos.Camara
Imports Encriptacion = JaltaNix.Utilidades.Cripto.Criptografia
Imports funciones = JaltaNix.Utilidades.Funciones
Imports ini = JaltaNix.Utilidades.Sistema.Ini
Imports System.IO
Imports System.Reflection
Imports JanusGridEX = Janus.Windows.GridEX
Imports JanusDock = Janus.Windows.UI.Dock
Imports AmFicheros = JaltaNix.Utilidades.Archivo.Ficheros
Imports System.ServiceProcess
Imports AMCombo = AmSistemaAccesos.ComboBoxAm
Imports AmSSB = AmControlador.Am_SSB.ControladorSSB
Imports System.Drawing.Imaging
Imports ClaseControlador = AmControlador.ControladorAccesos
Imports AmAccCampaña = AmAccesosCampañas
Imports AmTlo = AmModuloTipoLector
Imports DiasFeriados = AmDiasFeriados
Imports AmCamaras = AmControlCamaras
Imports XmlSerializador = JaltaNix.Utilidades.Archivo.XmlSerializador
Imports JaltaNix.AmAccesos
Imports System.Security.Cryptography
Imports JaltaNix.Utilidades.Archivo
Imports AmDatos
Imports AM_CA = AmModuloControlAforo
Imports System.Runtime.InteropServices
Imports System.Security.Permissions


Partial Public Class frmConfiguracion
    Inherits Form

    ''' <summary>
    ''' Carga los parámetros de configuración
    ''' </summary>
    ''' <remarks>En la tabla Parámetros tan sólo hay una fila y con el campo codempresa negativo -1, sistema monopuesto. </remarks>
    Private Sub CargarParametros()

        Dim Ubicacion As String = String.Empty
        Dim sSql As String = String.Empty
        Dim oDataRead As Object = Nothing
        ' CerrarConexion records whether this method opened oConexion itself. At the end it closes
        ' only a connection it opened, and leaves one that was already open as it found it.
        Dim CerrarConexion As Boolean = False

        'obtiene el path de la aplicación y lo combina con el nombre del fichero
        'de configuración
        Ubicacion = Path.Combine(Path.GetDirectoryName( _
            [Assembly].GetExecutingAssembly().Location), "controlador.ini")

        ' A failure reading the INI is reported and the method carries on. GesParametros is then
        ' not reassigned and keeps its earlier value. If that value is Nothing, the whole fill
        ' block below is skipped.
        Try
            'lee el fichero de configuración
            GesParametros = Parametros.RecuperarParametros(Ubicacion)

        Catch ex As Exception
            ' The last argument is simply the negation of ModoDepuracion. The same pattern is
            ' repeated in every ProcesarError call in this file.
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CargarParametros", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
                                IIf(ModoDepuracion = True, False, True))
        End Try

        'rellena el formulario
        Try
            If GesParametros IsNot Nothing Then
                With GesParametros

                    'ubicacion
                    txtUbicacion.Text = .UbicacionAccess
                    cbServidorSQL.Text = .ServidorSql
                    txtUsuario.Text = .UsuarioSql
                    txtClave.Text = .ClaveSql
                    cbBaseDatosSql.Text = .BBDDSql

                    ' Tipo 0 selects the Access group and 1 selects the Sql group. Any other value
                    ' leaves the current selection untouched. GuardarParametros derives Tipo from
                    ' these same two groups, so the two methods map the values in the same way.
                    Select Case .Tipo
                        Case 0
                            bbUbicacion.Groups("Access").Selected = True
                        Case 1
                            bbUbicacion.Groups("Sql").Selected = True
                    End Select


                    'configuración
                    txtMargen.Value = .MargenConfianza
                    ' A MargenConfianza of 0 is read as anti-passback being on. This matches
                    ' GuardarParametros, which writes MargenConfianza "0" together with
                    ' AntiPassBack "1" when the box is ticked. For example, a saved margin of 5
                    ' leaves both anti-passback boxes unticked and txtMargen showing 5.
                    If .MargenConfianza = 0 Then
                        chkUsarAntiPassPack.Checked = True
                        If .AntiPassbackMaestras Then
                            chkAntiPassBackIncluirMaestras.Checked = True
                        Else
                            chkAntiPassBackIncluirMaestras.Checked = False
                        End If
                    Else
                        chkUsarAntiPassPack.Checked = False
                        chkAntiPassBackIncluirMaestras.Checked = False
                        chkUsarAntiPassPack.Checked = False
                    End If
                    ' CBool turns any non-zero stored flag into True, so 1 and -1 both tick the
                    ' box and only 0 clears it.
                    chkComprobarTarjetas.Checked = CBool(.TarjetaObligatoria)
                    chkIncluirMaestrasControlAforo.Checked = CBool(.IncluirMaestrasControlAforo)
                    chkAccesoExteriorObligatorio.Checked = CBool(.AccesoExteriorObligatorio)
                    chkAccesoExteriorObligatorioMaestras.Checked = CBool(.AccesoExteriorObligatorioMaestras)
                    txtPuntosControl.Text = .PuntosControl
                    ' A non-zero UsarTCP shows the saved port and enables its box. A zero value
                    ' blanks and disables the box. When TCP is off, GuardarParametros writes a
                    ' fixed port of 11111, which is therefore never shown here.
                    If .UsarTCP <> 0 Then
                        chkTCP.Checked = True
                        txtPuertoTCP.Text = .PuertoTCP.ToString
                        txtPuertoTCP.Enabled = True
                    Else
                        chkTCP.Checked = False
                        txtPuertoTCP.Text = String.Empty
                        txtPuertoTCP.Enabled = False
                    End If
                    If .MostrarPuntosControl <> 0 Then
                        chkPuntosControl.Checked = True
                    Else
                        chkPuntosControl.Checked = False
                    End If
                    If .MostrarEstadisticas <> 0 Then
                        chkMostrarEstadisticas.Checked = True
                    Else
                        chkMostrarEstadisticas.Checked = False
                    End If

                    ' A stored 0 is treated as unset and replaced by a default written into Text.
                    ' The same applies to the intervals below: 1000 for sampling, 5000 for
                    ' registration and 15 for UHF. Because GuardarParametros writes these boxes'
                    ' Text, a 0 in the file becomes, for example, "1000" under SSB/IntervaloSSB
                    ' after the next save.
                    If .IntervaloSSB = 0 Then
                        txtIntervaloMuestreoSSB.Text = "1000"
                    Else
                        txtIntervaloMuestreoSSB.Value = .IntervaloSSB
                    End If

                    If .IntervaloAltaSSB = 0 Then
                        txtIntervaloAltaSSB.Text = "5000"
                    Else
                        txtIntervaloAltaSSB.Value = .IntervaloAltaSSB
                    End If

                    If .IntervaloUHF = 0 Then
                        txtIntervaloUHF.Text = "15"
                    Else
                        txtIntervaloUHF.Value = .IntervaloUHF
                    End If

                    ' IntervaloLipsoft is capped at 1440. A stored 2000 is shown as "1440", while
                    ' any value up to 1440, including 0, passes through unchanged.
                    If .IntervaloLipsoft > 1440 Then
                        txtIntervaloLipsoft.Text = "1440"
                    Else
                        txtIntervaloLipsoft.Value = .IntervaloLipsoft
                    End If

                    ' IIf returns Object, so each result is converted back to Boolean for Checked.
                    ' A non-zero flag ticks the box.
                    chkSincroAutoMaestras.Checked = IIf(.SincroAutoMaestras <> 0, True, False)
                    chkExportacionFichajes.Checked = IIf(.ExportacionFichajes <> 0, True, False)
                    chkPersonalizarColumnas.Checked = IIf(.PersonalizarColumnas <> 0, True, False)
                    chkSoloVisor.Checked = IIf(.ModoVisor <> 0, True, False)

                    ' The visor interval box is enabled and loaded only in visor-only mode.
                    ' Otherwise it is zeroed and disabled. On save, a visor interval below 15 is
                    ' raised to 15 before writing, so 10 is stored as 15. When visor mode is off,
                    ' IntervaloModoVisor is not written and the file keeps its previous value.
                    If chkSoloVisor.Checked Then
                        txtIntervaloVisorAccesos.Enabled = True
                        txtIntervaloVisorAccesos.Value = .IntervaloModoVisor
                    Else
                        txtIntervaloVisorAccesos.Value = 0
                        txtIntervaloVisorAccesos.Enabled = False
                    End If

                    'dimensiones
                    If .PersonalizarColumnas <> 0 Then
                        ' The individual column flags are honoured only while column
                        ' personalisation is on. Otherwise all nine boxes are unticked and
                        ' ActivarColumnas(False) is called. GuardarParametros writes these boxes
                        ' as they stand, so with personalisation off every UsarColumna key is
                        ' saved as 0.
                        chkAutorizado.Checked = IIf(.UsarColumnaAutorizado <> 0, True, False)
                        chkEntSalida.Checked = IIf(.UsarColumnaEntSalida <> 0, True, False)
                        chkFecha.Checked = IIf(.UsarColumnaFecha <> 0, True, False)
                        chkHora.Checked = IIf(.UsarColumnaHora <> 0, True, False)
                        chkLector.Checked = IIf(.UsarColumnaLector <> 0, True, False)
                        chkUsuario.Checked = IIf(.UsarColumnaPersonal <> 0, True, False)
                        chkTerminal.Checked = IIf(.UsarColumnaTerminal <> 0, True, False)
                        chkFoto.Checked = IIf(.UsarColumnaFoto <> 0, True, False)
                        chkDetalleRechazo.Checked = IIf(.UsarColumnaDetalle <> 0, True, False)
                    Else
                        chkAutorizado.Checked = False
                        chkEntSalida.Checked = False
                        chkFecha.Checked = False
                        chkHora.Checked = False
                        chkLector.Checked = False
                        chkUsuario.Checked = False
                        chkTerminal.Checked = False
                        chkFoto.Checked = False
                        chkDetalleRechazo.Checked = False
                        ActivarColumnas(False)
                    End If

                    ' Row height and font size are shown as text. GuardarParametros writes these
                    ' boxes back exactly as entered.
                    txtAltoFila.Text = .AltoFila.ToString
                    txtTamañoFuente.Text = .TamaFuente.ToString

                    ' When AMPresencia is in use, an empty Access path means the SQL connection
                    ' fields are filled; otherwise only the Access path is. When AMPresencia is
                    ' off, none of these boxes is loaded, yet GuardarParametros writes all six
                    ' Presencia keys from whatever the boxes hold.
                    chkAMPresencia.Checked = IIf(.UsarAMPresencia <> 0, True, False)
                    If chkAMPresencia.Checked Then
                        If String.IsNullOrEmpty(.UbicacionAccessPresencia) Then
                            cbServidorSQLPresencia.Text = .ServidorSQLPresencia
                            txtUsuarioPresencia.Text = .UsuarioSQLPresencia
                            txtClavePresencia.Text = .ClaveSQLPresencia
                            cbBaseDatosSqlPresencia.Text = .BaseDatosSQLPresencia
                        Else
                            txtUbicacionAccessPresencia.Text = .UbicacionAccessPresencia
                        End If
                    End If

                    'campos adcionales para las controladoras con la función de combo
                    txtRutaCSVSincroDispID.Text = .RutaCSVSincroTarjetas
                    ' The CSV sync interval is shown through ToString. It is saved back from Text
                    ' with surrounding spaces trimmed.
                    txtIntervaloSincronizacionCSV.Text = .IntervaloCSVSincroTarjetas.ToString

                    chkEntradaSalidaManual.Checked = .EntradaSalidaManual

                End With

                ' The database is touched only for manual entry and exit, and only to turn saved
                ' terminal and reader codes into display names; each box keeps its code in Tag.
                If chkEntradaSalidaManual.Checked Then
                    ' The reason flag is loaded only in manual mode. When manual mode is off,
                    ' GuardarParametros forces EntradaSalidaManualMotivo to "0" regardless of this
                    ' box.
                    chkEntradaSalidaManualMotivo.Checked = GesParametros.EntradaSalidaManualMotivo
                    ' The connection is opened only when needed for the name lookups below, and
                    ' CerrarConexion is set so that only this method's own open is undone.
                    If oConexion.State <> ConnectionState.Open Then
                        oConexion.Open()
                        CerrarConexion = True
                    End If

                    ' A terminal code counts as set only when it is greater than 0. A reader is
                    ' looked up only for a set terminal, because the Lectores query keys on both
                    ' codes. A reader code of 0 is accepted, so terminal 3 with reader 0 queries
                    ' "CodTerminal=3 and CodLector=0". When a lookup returns Nothing, the box's
                    ' text and Tag stay as they were.
                    If GesParametros.TerminalEntradaPredeterminada > 0 Then
                        sSql = "Select Nombre from Terminales where Codigo=" & GesParametros.TerminalEntradaPredeterminada

                        oDataRead = UtilidadesAccesos.EjecutarConsultaPrimeraColumna(oConexion, GesParametros.Tipo, sSql, , "")

                        If oDataRead IsNot Nothing Then
                            txtTerminalEntradaManual.Text = oDataRead.ToString
                            txtTerminalEntradaManual.Tag = GesParametros.TerminalEntradaPredeterminada
                        End If
                    End If

                    ' The reader-name lookup for the entry side follows the same rules as the
                    ' terminal lookup. It runs only when the entry terminal is set, and a reader
                    ' code of 0 or more is accepted.
                    If GesParametros.TerminalEntradaPredeterminada > 0 And GesParametros.LectorEntradaPredeterminada >= 0 Then
                        sSql = "Select Descripcion from Lectores where CodTerminal=" & GesParametros.TerminalEntradaPredeterminada & _
                                    " and CodLector=" & GesParametros.LectorEntradaPredeterminada

                        oDataRead = UtilidadesAccesos.EjecutarConsultaPrimeraColumna(oConexion, GesParametros.Tipo, sSql, , "")

                        If oDataRead IsNot Nothing Then
                            txtLectorEntradaManual.Text = oDataRead.ToString
                            txtLectorEntradaManual.Tag = GesParametros.LectorEntradaPredeterminada
                        End If
                    End If

                    ' The exit terminal and reader follow the same rules as the entry pair above,
                    ' each with its own predeterminada code.
                    If GesParametros.TerminalSalidaPredeterminada > 0 Then
                        sSql = "Select Nombre from Terminales where Codigo=" & GesParametros.TerminalSalidaPredeterminada

                        oDataRead = UtilidadesAccesos.EjecutarConsultaPrimeraColumna(oConexion, GesParametros.Tipo, sSql, , "")

                        If oDataRead IsNot Nothing Then
                            txtTerminalSalidaManual.Text = oDataRead.ToString
                            txtTerminalSalidaManual.Tag = GesParametros.TerminalSalidaPredeterminada
                        End If
                    End If

                    If GesParametros.TerminalSalidaPredeterminada > 0 And GesParametros.LectorSalidaPredeterminada >= 0 Then
                        sSql = "Select Descripcion from Lectores where CodTerminal=" & GesParametros.TerminalSalidaPredeterminada & _
                                    " and CodLector=" & GesParametros.LectorSalidaPredeterminada

                        oDataRead = UtilidadesAccesos.EjecutarConsultaPrimeraColumna(oConexion, GesParametros.Tipo, sSql, , "")

                        If oDataRead IsNot Nothing Then
                            txtLectorSalidaManual.Text = oDataRead.ToString
                            txtLectorSalidaManual.Tag = GesParametros.LectorSalidaPredeterminada
                        End If
                    End If

                    ' The connection is closed only when this method opened it.
                    If CerrarConexion Then
                        oConexion.Close()
                    End If
                End If

                '---- SERVICIO WINDOWS
                lblUbicacionSW.Text = GesParametros.UbicacionSW
                lblVersionSW.Text = GesParametros.VersionSW.ToString

            End If

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CargarParametros", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
                            IIf(ModoDepuracion, False, True))
        End Try

    End Sub

    ''' <summary>
    ''' Guarda los parámetros de configuración
    ''' </summary>
    Private Function GuardarParametros() As Boolean

        ''Controla si el programa tiene privilegios para las carpetas de datos predeterminados
        Dim f As FileIOPermission = Nothing

        ' resultado holds only the outcome of the write-permission check on the Access path. It
        ' decides whether that path is written.
        Dim resultado As Boolean = False
        ' iErrores counts every failure caught in this function. The function returns True only
        ' when it is still 0.
        Dim iErrores As Int64 = 0
        Dim iFilas As Integer = 0
        Dim iTerminalEntrada As Integer = 0
        Dim iLectorEntrada As Integer = 0
        Dim iTerminalSalida As Integer = 0
        Dim Ubicacion As String
        Dim prueba As Integer
        Dim flag As Boolean = False
        ' A single Ini instance performs every write into the same file, and it is released just
        ' before returning.
        Dim iniControlador As New ini
        Dim n As Integer
        Ubicacion = String.Empty
        n = 0
        prueba = 0
        Dim Tipo As Byte = 0

        Ubicacion = Path.Combine(Path.GetDirectoryName( _
            [Assembly].GetExecutingAssembly().Location), "controlador.ini")

        ' The permission check demands write and path-discovery access on the Access path. Any
        ' exception counts as one error and blocks saving that path. An empty path skips the
        ' check, so resultado is True and the file-existence test below simply fails.
        Try
            'Compruebo si el programa tiene acceso Escritura y Localización
            If txtUbicacion.Text.Trim <> String.Empty Then
                f = New FileIOPermission(FileIOPermissionAccess.Write Or FileIOPermissionAccess.PathDiscovery, txtUbicacion.Text.Trim)
                f.Demand()
            End If
            resultado = True
        Catch ex As Exception
            iErrores += 1
            resultado = False
        End Try

        If resultado Then
            Try
                ' The Access path is written only when the file actually exists. A path to a
                ' missing file is not saved, and the INI keeps its previous UbicacionAccess.
                If File.Exists(txtUbicacion.Text.Trim) Then iniControlador.IniWrite(Ubicacion, "Ubicacion", "UbicacionAccess", txtUbicacion.Text.Trim)
            Catch ex As Exception
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Ubicación Access",
                               MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
                iErrores += 1
            End Try
        Else
            ' The error is already counted, so the function will return False. The remaining
            ' settings are still written after the message.
            JaltaNix.Utilidades.Funciones.MensajeCrítico("Revise los permisos. No se tiene acceso de escritura sobre " & txtUbicacion.Text.Trim)
        End If

        Try
            ' The SQL user and password pass through CifradoRijndael with CLAVE before writing,
            ' while the server and database names are stored as typed. An exception here counts
            ' one error and skips the rest of this block.
            iniControlador.IniWrite(Ubicacion, "Ubicacion", "ServidorSql", cbServidorSQL.Text.Trim)
            iniControlador.IniWrite(Ubicacion, "Ubicacion", "UsuarioSql", Encriptacion.CifradoRijndael _
                                    (txtUsuario.Text.Trim, CLAVE))
            iniControlador.IniWrite(Ubicacion, "Ubicacion", "ClaveSql", Encriptacion.CifradoRijndael _
                                    (txtClave.Text.Trim, CLAVE))
            iniControlador.IniWrite(Ubicacion, "Ubicacion", "BBDDSql", cbBaseDatosSql.Text.Trim)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Ubicación Sql", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
                            IIf(ModoDepuracion, False, True))
            iErrores += 1
        End Try

        ' Tipo stays 0, the Access value, if neither group is selected. The load side maps 0 and 1
        ' back onto these same groups.
        If bbUbicacion.Groups("Access").Selected Then
            Tipo = 0
        ElseIf bbUbicacion.Groups("Sql").Selected Then
            Tipo = 1
        End If
        iniControlador.IniWrite(Ubicacion, "Ubicacion", "TipoBaseDatos", Tipo.ToString)

        ' This branch mirrors the load. Ticked anti-passback stores margin 0 with AntiPassBack 1.
        ' Unticked stores AntiPassBack 0, the typed margin, and forces AntiPassBackMaestras to 0.
        If chkUsarAntiPassPack.Checked Then
            iniControlador.IniWrite(Ubicacion, "General", "MargenConfianza", "0")
            iniControlador.IniWrite(Ubicacion, "General", "AntiPassBack", "1")
            If chkAntiPassBackIncluirMaestras.Checked Then
                iniControlador.IniWrite(Ubicacion, "General", "AntiPassBackMaestras", "1")
            Else
                iniControlador.IniWrite(Ubicacion, "General", "AntiPassBackMaestras", "0")
            End If
        Else
            iniControlador.IniWrite(Ubicacion, "General", "AntiPassBack", "0")
            iniControlador.IniWrite(Ubicacion, "General", "MargenConfianza", txtMargen.Value.ToString)
            iniControlador.IniWrite(Ubicacion, "General", "AntiPassBackMaestras", "0")
        End If
        ' When TCP is off, the port is stored as 11111. The load side then hides it because
        ' UsarTCP is 0.
        If chkTCP.Checked Then
            iniControlador.IniWrite(Ubicacion, "General", "UsarTCP", "1")
            iniControlador.IniWrite(Ubicacion, "General", "PuertoTCP", txtPuertoTCP.Text)
        Else
            iniControlador.IniWrite(Ubicacion, "General", "UsarTCP", "0")
            iniControlador.IniWrite(Ubicacion, "General", "PuertoTCP", "11111")
        End If
        If chkPuntosControl.Checked Then
            iniControlador.IniWrite(Ubicacion, "General", "MostrarPuntosControl", "1")
        Else
            iniControlador.IniWrite(Ubicacion, "General", "MostrarPuntosControl", "0")
        End If

        If chkMostrarEstadisticas.Checked Then
            iniControlador.IniWrite(Ubicacion, "General", "MostrarEstadisticas", "1")
        Else
            iniControlador.IniWrite(Ubicacion, "General", "MostrarEstadisticas", "0")
        End If

        If chkSoloVisor.Checked Then
            iniControlador.IniWrite(Ubicacion, "General", "ModoVisor", "1")
            ' Visor mode needs at least 15. Smaller values are raised in the control itself before
            ' being written, so the form also shows 15.
            If txtIntervaloVisorAccesos.Value < 15 Then txtIntervaloVisorAccesos.Value = 15
            iniControlador.IniWrite(Ubicacion, "General", "IntervaloModoVisor", txtIntervaloVisorAccesos.Value.ToString)
        Else
            iniControlador.IniWrite(Ubicacion, "General", "ModoVisor", "0")
        End If

        ' The maestras sub-flag is kept only when the main exterior-access flag is ticked.
        ' Otherwise both keys are written as 0.
        If chkAccesoExteriorObligatorio.Checked Then
            iniControlador.IniWrite(Ubicacion, "General", "AccesoExteriorObligatorio", "1")
            If chkAccesoExteriorObligatorioMaestras.Checked Then
                iniControlador.IniWrite(Ubicacion, "General", "AccesoExteriorObligatorioMaestras", "1")
            Else
                iniControlador.IniWrite(Ubicacion, "General", "AccesoExteriorObligatorioMaestras", "0")
            End If
        Else
            iniControlador.IniWrite(Ubicacion, "General", "AccesoExteriorObligatorio", "0")
            iniControlador.IniWrite(Ubicacion, "General", "AccesoExteriorObligatorioMaestras", "0")
        End If

        ' These intervals are written straight from Text, so the defaults the load put into empty
        ' boxes ("1000", "5000", "15") end up in the file.
        iniControlador.IniWrite(Ubicacion, "SSB", "IntervaloSSB", txtIntervaloMuestreoSSB.Text)
        iniControlador.IniWrite(Ubicacion, "SSB", "IntervaloAltaSSB", txtIntervaloAltaSSB.Text)
        iniControlador.IniWrite(Ubicacion, "LipSoft", "IntervaloLipsoft", txtIntervaloLipsoft.Text)
        iniControlador.IniWrite(Ubicacion, "UHF", "IntervaloLecturas", txtIntervaloUHF.Text)
        iniControlador.IniWrite(Ubicacion, "General", "PuntosControl", txtPuntosControl.Text.Trim)
        ' IIf returns a boxed 1 or 0 here, and ToString yields "1" or "0". That is the form the
        ' load side expects for its <> 0 and CBool tests.
        iniControlador.IniWrite(Ubicacion, "General", "TarjetaObligatoria", IIf(chkComprobarTarjetas.Checked = True, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "IncluirMaestrasControlAforo", IIf(chkIncluirMaestrasControlAforo.Checked = True, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "SincroAutoMaestras", IIf(chkSincroAutoMaestras.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "General", "ExportacionFichajes", IIf(chkExportacionFichajes.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "PersonalizarColumnas", IIf(chkPersonalizarColumnas.Checked, 1, 0).ToString)
        ' The column flags are written even when personalisation is off. In that case the load has
        ' unticked them all, so they are stored as 0.
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaAutorizado", IIf(chkAutorizado.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaEntSalida", IIf(chkEntSalida.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaFecha", IIf(chkFecha.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaFoto", IIf(chkFoto.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaHora", IIf(chkHora.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaLector", IIf(chkLector.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaPersonal", IIf(chkUsuario.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaTerminal", IIf(chkTerminal.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "UsarColumnaDetalle", IIf(chkDetalleRechazo.Checked, 1, 0).ToString)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "AltoFila", txtAltoFila.Text)
        iniControlador.IniWrite(Ubicacion, "Dimensiones", "TamaFuente", txtTamañoFuente.Text)

        ' The service location and version come from labels that only CargarParametros fills, so a
        ' save without a prior load writes whatever the labels hold.
        iniControlador.IniWrite(Ubicacion, "ServicioWindows", "Ubicacion", lblUbicacionSW.Text)
        iniControlador.IniWrite(Ubicacion, "ServicioWindows", "Version", lblVersionSW.Text)


        Try
            ' All Presencia keys are written whether or not AMPresencia is ticked. The user and
            ' password pass through CifradoRijndael with CLAVE, as the main SQL credentials do.
            iniControlador.IniWrite(Ubicacion, "Presencia", "UsarAMPresencia", IIf(chkAMPresencia.Checked, 1, 0).ToString)
            iniControlador.IniWrite(Ubicacion, "Presencia", "UbicacionAccessPresencia", txtUbicacionAccessPresencia.Text.Trim)
            iniControlador.IniWrite(Ubicacion, "Presencia", "ServidorSQLPresencia", cbServidorSQLPresencia.Text.Trim)
            iniControlador.IniWrite(Ubicacion, "Presencia", "UsuarioSQLPresencia", Encriptacion.CifradoRijndael(txtUsuarioPresencia.Text.Trim, CLAVE))
            iniControlador.IniWrite(Ubicacion, "Presencia", "ClaveSQLPresencia", Encriptacion.CifradoRijndael(txtClavePresencia.Text.Trim, CLAVE))
            iniControlador.IniWrite(Ubicacion, "Presencia", "BaseDatosSQLPresencia", cbBaseDatosSqlPresencia.Text.Trim)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "Ubicación AMPresencia",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Error, True, IIf(ModoDepuracion, False, True))
            iErrores += 1
        End Try

        'campos adcionales para las controladoras con la función de combo
        iniControlador.IniWrite(Ubicacion, "General", "EntradaSalidaManual", IIf(chkEntradaSalidaManual.Checked, 1, 0).ToString)

        ' The CSV path and interval are written trimmed and without checking, so an empty box
        ' stores an empty value.
        iniControlador.IniWrite(Ubicacion, "CSVSincroTarjetas", "Ruta", txtRutaCSVSincroDispID.Text.Trim)
        iniControlador.IniWrite(Ubicacion, "CSVSincroTarjetas", "Intervalo", txtIntervaloSincronizacionCSV.Text.Trim)

        If chkEntradaSalidaManual.Checked Then
            ' In manual mode the reason flag follows its checkbox, and each default terminal and
            ' reader is taken from the lookup boxes.
            iniControlador.IniWrite(Ubicacion, "General", "EntradaSalidaManualMotivo", IIf(chkEntradaSalidaManualMotivo.Checked, 1, 0).ToString)
            ' The saved code comes from the Tag, not from the text shown. Both must be present;
            ' otherwise "0" is written. CargarParametros fills both for a saved code it finds.
            If Not String.IsNullOrEmpty(txtTerminalEntradaManual.Text) AndAlso txtTerminalEntradaManual.Tag IsNot Nothing Then
                iniControlador.IniWrite(Ubicacion, "General", "TerminalEntradaPredeterminada", txtTerminalEntradaManual.Tag.ToString)
            Else
                iniControlador.IniWrite(Ubicacion, "General", "TerminalEntradaPredeterminada", "0")
            End If

            If Not String.IsNullOrEmpty(txtLectorEntradaManual.Text) AndAlso txtLectorEntradaManual.Tag IsNot Nothing Then
                iniControlador.IniWrite(Ubicacion, "General", "LectorEntradaPredeterminada", txtLectorEntradaManual.Tag.ToString)
            Else
                iniControlador.IniWrite(Ubicacion, "General", "LectorEntradaPredeterminada", "0")
            End If

            If Not String.IsNullOrEmpty(txtTerminalSalidaManual.Text) AndAlso txtTerminalSalidaManual.Tag IsNot Nothing Then
                iniControlador.IniWrite(Ubicacion, "General", "TerminalSalidaPredeterminada", txtTerminalSalidaManual.Tag.ToString)
            Else
                iniControlador.IniWrite(Ubicacion, "General", "TerminalSalidaPredeterminada", "0")
            End If

            If Not String.IsNullOrEmpty(txtLectorSalidaManual.Text) AndAlso txtLectorSalidaManual.Tag IsNot Nothing Then
                iniControlador.IniWrite(Ubicacion, "General", "LectorSalidaPredeterminada", txtLectorSalidaManual.Tag.ToString)
            Else
                iniControlador.IniWrite(Ubicacion, "General", "LectorSalidaPredeterminada", "0")
            End If
        Else
            ' With manual mode off, every dependent key is reset to "0". A later load then skips
            ' the terminal lookup, because it needs a code greater than 0.
            iniControlador.IniWrite(Ubicacion, "General", "EntradaSalidaManualMotivo", "0")
            iniControlador.IniWrite(Ubicacion, "General", "TerminalEntradaPredeterminada", "0")
            iniControlador.IniWrite(Ubicacion, "General", "LectorEntradaPredeterminada", "0")
            iniControlador.IniWrite(Ubicacion, "General", "TerminalSalidaPredeterminada", "0")
            iniControlador.IniWrite(Ubicacion, "General", "LectorSalidaPredeterminada", "0")
        End If

        '-----------------------
        'GUARDAR LOS PARÁMETROS
        '-----------------------

        Try
            ' My.Settings holds the application settings separately from the INI. A failure to
            ' save it counts as one more error.
            My.Settings.Save()
        Catch ex As Exception
            'imposible guardar la configuración
            UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "GuardarParametros", MessageBoxButtons.OK, MessageBoxIcon.Error, True, _
                                IIf(ModoDepuracion, False, True))
            iErrores += 1
        End Try

        iniControlador = Nothing

        ' The function returns True only when no caught step failed. IniWrite calls outside the
        ' Try blocks are not caught here, so an exception from them reaches the caller instead of
        ' returning False.
        Return (iErrores = 0)

    End Function

    ''' <summary>
    ''' Cierra el formulario
    ''' </summary>
    Private Sub Salir()
        ' Close raises the form's FormClosing and FormClosed events, so any handlers attached to
        ' them run at this point.
        Close()
    End Sub


End Class
