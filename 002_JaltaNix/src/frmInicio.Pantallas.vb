' Main start form that routes ribbon and menu commands, shows the active company's status, and
' opens the program's screens and database tools. Screen helpers all follow one pattern: hand a
' module the shared Bases collection and the current Usuario (plus CristalReport for some), then
' call its Mostrar method with this form as owner. Any exception goes to
' UtilidadesAccesos.ProcesarError. Database tools create a CHerramientasBDClass, configure it
' through PrepararHerramientasBD, run one operation and drop the reference in Finally. Operations
' that relocate or rebuild databases close the shared connections, reopen them, and, when
' relocating, refresh the labels through EmpresaActiva.
Imports ADODB
Imports AMHerramientasBD
Imports JaltaNix.AmAccesos

Partial Public Class frmInicio
    Inherits System.Windows.Forms.Form

#Region "Funciones Generales"

    ''' <summary>
    ''' The ribbon button and the ribbon option both raise this handler, so both open the same
    ''' visits report through MostrarInformeVisitas.
    ''' </summary>
    Private Sub rbInfVisitas(ByVal sender As Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnInfVisitas.Click, rbopcInfVisitas.Click
        MostrarInformeVisitas()
    End Sub

    ''' <summary>
    ''' The menu strip item and the two ribbon commands below all lead to MostrarInformeEmergencias,
    ''' so the emergencies report has a single entry point.
    ''' </summary>
    Private Sub tsmListadoEmergencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoEmergencias.Click
        MostrarInformeEmergencias()
    End Sub

    Private Sub rbInfEmergencias(ByVal sender As Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcInfEmergencias.Click, btnInfEmergencias.Click
        MostrarInformeEmergencias()
    End Sub

    ''' <summary>
    ''' Closes the form, then the End statement stops the whole process at once, so nothing after a
    ''' call to Salir runs.
    ''' </summary>
    Private Sub Salir()
        Me.Close()
        End
    End Sub
    ''' <summary>
    ''' Rebuilds the status labels from the active database entry and the current user and sets
    ''' HayBase. Menu permissions and the structure-review prompt only happen when a company
    ''' connection string exists. ActivarEmpresa and UbicarDatos call it after they change the
    ''' active data.
    ''' </summary>
    Public Sub EmpresaActiva()
        Try
            Dim SufijoTS As String
            Dim TipoBaseDatos As String

            ' Both suffixes feed the version label and lblDetalle; for example, a Terminal Server
            ' install on SQL Server gives " TS SQLSERVER", and a plain Access install gives an
            ' empty detail label.
            If ExisteFicheroTerminalServer() Then SufijoTS = " TS" Else SufijoTS = ""
            If Bases.SQLServer Then TipoBaseDatos = " SQLSERVER" Else TipoBaseDatos = ""

            ' Skipped when Principal.Aplicación is Nothing, and in that case the version label
            ' keeps its previous text.
            If Principal.Aplicación IsNot Nothing Then lblVersion.Text = Principal.Aplicación.Version & SufijoTS & TipoBaseDatos
            ' An empty connection string on the "Activa" entry means no company is open, so the
            ' labels show a placeholder and HayBase is set to False.
            If Bases.Bases("Activa").CadenaConexión = "" Then
                ' Zona para no permitir el Trabajo
                lblNombreUsuario.Text = Principal.Usuario.Nombre
                lblActivaNombre.Text = "No hay Empresa Activa"
                lblActivaAño.Text = ""
                lblActivaEmpresa.Text = ""
                HayBase = False
            Else
                ' Separación de Mensajes
                lblNombreUsuario.Text = Principal.Usuario.Nombre
                lblActivaNombre.Text = Principal.Usuario.NombreEmpresa
                lblActivaAño.Text = Principal.Usuario.AñoEmpresa
                lblActivaEmpresa.Text = Principal.Usuario.NúmeroEmpresa
                HayBase = True
                ' Permissions are applied only in this branch, so when no company is open the menu
                ' state is left untouched.
                EstablecerPermisosMenu()

                ' DoEvents lets the updated labels and menu repaint before the modal question
                ' below blocks the message loop.
                Application.DoEvents()

                'MUESTRA AVISO PARA REVISAR ESTRUCTURA AL TENER VERSIONES DISTINTAS EN LAS BASES DE DATOS
                'SI EXISTEN BASES CON VERSIONES DISTINTAS POR EJEMPLO EMPRESA AVANZADA (ALMACENES, REFERENCIAS ...ETC...)
                'POR DEFECTO OFRECERA REVISAR DE NUEVO
                If Bases.HayMensajesVersion And btnRevisarEstructura.Enabled Then
                    ' The offer appears only when Bases reports version mismatches and the review
                    ' button is enabled at this point. Answering Yes runs RevisarEstructura, which
                    ' closes and reopens every connection.
                    If MessageBox.Show("El sistema ha detectado que tiene bases de datos con la fecha de la versión incorrecta. ¿Deseas revisar la estructura ahora?", "Revisar Estructura", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then RevisarEstructura()
                End If

            End If
            lblDetalle.Text = SufijoTS & TipoBaseDatos
        Catch ex As Exception
            ' Reports the failure with the form and method names as context; any labels already
            ' updated before the exception keep their new values.
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "EmpresaActiva", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the tool's company-creation dialog. Activar is called with the new name and number only
    ''' when the tool reports that a new exercise was created. If preparation fails, the user just
    ''' gets an error message.
    ''' </summary>
    Private Sub CrearEmpresa()
        Dim CrearBD As CHerramientasBD
        Try
            CrearBD = New CHerramientasBDClass
            If PrepararHerramientasBD(CrearBD) Then
                CrearBD.CrearEmpresa()
                If CrearBD.EjecicioNuevoCreado Then
                    Activar(CrearBD.NombreNuevaCreada, CrearBD.EmpresaNuevaCreada)
                End If
            Else
                MessageBox.Show("Ocurrió un error y no se podrá crear una nueva empresa.", "Activar Empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "CREAR EMPRESA", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            ' Clearing the reference in Finally covers both the success and the failure path; no
            ' other release of the tool is done here.
            CrearBD = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' After the tool's activation dialog, EmpresaActiva runs whatever the dialog did, so the
    ''' labels and permissions always reflect the current active entry.
    ''' </summary>
    Private Sub ActivarEmpresa()
        Dim CrearBD As CHerramientasBD
        Try
            CrearBD = New CHerramientasBDClass
            If PrepararHerramientasBD(CrearBD) Then
                CrearBD.ActivarEmpresa()
                EmpresaActiva()
            Else
                MessageBox.Show("Ocurrió un error y no se podrá activar la empresa.", "Activar Empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "ACTIVAR EMPRESA", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            CrearBD = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lets the tool set up the data directory; unlike UbicarDatos, nothing here closes or reloads
    ''' the shared connections.
    ''' </summary>
    Private Sub CrearDirectorio()
        Dim Directorio As CHerramientasBD = Nothing
        Try
            Directorio = New CHerramientasBDClass
            If PrepararHerramientasBD(Directorio) Then
                Directorio.DirectorioDatos()
            Else
                MessageBox.Show("Ocurrió un error al intentar crear directorio de datos.", "Crear Directorio", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "DIRECTORIO", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            Directorio = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' After the tool changes where the databases live, the open connections are closed and
    ''' everything is reloaded through CargarDatos. If the reload fails, the application exits
    ''' through Salir; otherwise the status labels are refreshed.
    ''' </summary>
    Private Sub UbicarDatos()
        Dim Ubicar As CHerramientasBD = Nothing
        Try
            Ubicar = New CHerramientasBDClass
            If PrepararHerramientasBD(Ubicar) Then
                Ubicar.UbicarDatos()

                Bases.CerrarBases()
                ContinuarEjecucionPresencia = CargarDatos()
                ' ContinuarEjecucionPresencia keeps the reload result, and Exit Sub stops
                ' EmpresaActiva from running on a failed load.
                If Not ContinuarEjecucionPresencia Then Salir() : Exit Sub

                EmpresaActiva()
            Else
                MessageBox.Show("Ocurrió un error al intentar ubicar las bases de datos.", "Ubicar Bases de Datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "UBICAR DATOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            Ubicar = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Starts the licence key check and activation flow rather than showing static information. A
    ''' new CClavesAMClass is loaded with licence data and the program number, ComprobarLlave is
    ''' called, and then RealizarActivacion runs. ProtSoft is set to Nothing in Finally, so the
    ''' instance only lives for this call.
    ''' </summary>
    Private Sub MostrarAcercaDe()
        Try
            ProtSoft = New AMLicencias.CClavesAMClass
            CargarDatosLicencia()
            ProtSoft.Aplicacion = Bases.NumeroPrograma

            ' ComprobarLlave runs only after CargarDatosLicencia and the program number have been
            ' applied to ProtSoft, and it also receives the TerminalServer value.
            ProtSoft.ComprobarLlave("amaccesos.lf", "PALABRA_SECRETA", TerminalServer, 4050, 150)

            ' Esta Llamada nos lleva directamente a la Activación con los datos proporcionados para la Licencia.
            ProtSoft.RealizarActivacion()

        Catch excepTabla As Exception
            UtilidadesAccesos.ProcesarError(excepTabla.Message, "Inicio", "ACERCA DE...", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            ProtSoft = Nothing
        End Try
    End Sub


#End Region

#Region "Funciones de Jornadas"

    ''' <summary>
    ''' CMJornadas is given the current Bases and Usuario on every call, so each screen opens
    ''' against whichever company is active at that moment.
    ''' </summary>
    Private Sub MostrarZonas()
        Try
            CMJornadas.ControlBasesDatos(Bases)
            CMJornadas.ControlUsuario(Usuario)
            CMJornadas.MostrarZonasHorarias(Me, False)

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "ZONAS HORARIAS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarCalendarios()
        Try
            CMJornadas.ControlBasesDatos(Bases)
            CMJornadas.ControlUsuario(Usuario)
            CMJornadas.MostrarCalendarios(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "CALENDARIOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Centres are opened through CMPersonal, which unlike the Jornadas module also receives the
    ''' CristalReport object before the screen is shown.
    ''' </summary>
    Private Sub MostrarCentros()
        Try
            CMPersonal.ControlBasesDatos(Bases)
            CMPersonal.ControlUsuario(Usuario)
            CMPersonal.ControlCristalReport(CristalReport)

            CMPersonal.MostrarCentros(Me, 0, 0, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "CALENDARIOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

#End Region

#Region "Funciones de Personal"

    ''' <summary>
    ''' Same setup as MostrarCentros, including the report object and the two zero arguments, but
    ''' opens the staff-by-centre screen.
    ''' </summary>
    Private Sub MostrarPersonalCentros()
        Try
            CMPersonal.ControlBasesDatos(Bases)
            CMPersonal.ControlUsuario(Usuario)
            CMPersonal.ControlCristalReport(CristalReport)

            CMPersonal.MostrarPersonalCentros(Me, 0, 0, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "CALENDARIOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Access groups belong to CMJornadas, not CMPersonal, so that module receives the databases
    ''' and user here.
    ''' </summary>
    Private Sub MostrarGruposAcceso()
        Try
            CMJornadas.ControlBasesDatos(Bases)
            CMJornadas.ControlUsuario(Usuario)
            CMJornadas.MostrarGrupos(Me, False)

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "GRUPOS ACCESO", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Closes every connection, including "Activa", before the tool runs, then reopens them whether
    ''' or not PrepararHerramientasBD succeeded. This way the form continues with fresh connections
    ''' after a successful or refused review.
    ''' </summary>
    Private Sub RevisarEstructura()
        Dim RevisarBD As CHerramientasBD = Nothing

        Try
            RevisarBD = New CHerramientasBDClass
            Bases.CerrarBases()
            Bases.Bases("Activa").Cerrar()

            If PrepararHerramientasBD(RevisarBD) Then
                RevisarBD.RevisarEstructura()
            Else
                MessageBox.Show("Ocurrió un error al intentar revisar la estructura de las bases de datos.", "REVISAR ESTRUCTURA", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            Bases.IniciarBases()
            Bases.IniciarBase("Activa")

            ' On SQL Server, a CommandTimeout of 0 lets commands on the three reopened connections
            ' run with no time limit under ADO.
            If Bases.SQLServer Then
                Bases.Bases("ACTIVA").Conexión.CommandTimeout = 0
                Bases.Bases("INFORMES").Conexión.CommandTimeout = 0
                Bases.Bases("InformesAuxiliar").Conexión.CommandTimeout = 0
            End If

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "REVISAR ESTRUCTURA", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            RevisarBD = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Hands the Access-to-SQL Server conversion to the tool; the shared connections are neither
    ''' closed nor reopened here, unlike in RevisarEstructura.
    ''' </summary>
    Private Sub ConvertirDatosAccessSQL()
        Dim ConvertirBD As CHerramientasBD = Nothing
        Try
            ConvertirBD = New CHerramientasBDClass
            If PrepararHerramientasBD(ConvertirBD) Then
                ConvertirBD.ConvertirAccesSQLServer()
            Else
                MessageBox.Show("Ocurrió un error al intentar convertir la bases de datos a sql server.", "Conversión de base de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "TRASPASAR DATOS A SQL SERVER", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            ConvertirBD = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Personnel groups get only the databases and user; no report object is passed to CMPersonal
    ''' for this screen.
    ''' </summary>
    Private Sub MostrarGruposPersonal()
        Try
            CMPersonal.ControlBasesDatos(Bases)
            CMPersonal.ControlUsuario(Usuario)
            CMPersonal.MostrarGruposPersonal(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "GRUPOS USUARIOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The personnel screen receives the report object as well, so it is configured before
    ''' MostrarPersonal is called.
    ''' </summary>
    Private Sub MostrarPersonal()
        Try
            CMPersonal.ControlBasesDatos(Bases)
            CMPersonal.ControlUsuario(Usuario)
            CMPersonal.ControlCristalReport(CristalReport)
            CMPersonal.MostrarPersonal(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "USUARIOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Cards are opened with the same two zero arguments as the centre screens but without the
    ''' report object.
    ''' </summary>
    Private Sub MostrarTarjetas()
        Try
            CMPersonal.ControlBasesDatos(Bases)
            CMPersonal.ControlUsuario(Usuario)
            CMPersonal.MostrarTarjetas(Me, 0, 0, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "TARJETAS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

#End Region

#Region "Funciones de Terminales"

    ''' <summary>
    ''' The terminal-side screens share CMTerminales, which receives the current databases and user
    ''' before each screen is shown.
    ''' </summary>
    Private Sub MostrarTerminales()
        Try
            CMTerminales.ControlBasesDatos(Bases)
            CMTerminales.ControlUsuario(Usuario)
            CMTerminales.MostrarTerminales(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "PUNTOS DE CONTROL", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarRecintos()
        Try
            CMTerminales.ControlBasesDatos(Bases)
            CMTerminales.ControlUsuario(Usuario)
            CMTerminales.MostrarRecintos(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "RECINTOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarNiveles()
        Try
            CMTerminales.ControlBasesDatos(Bases)
            CMTerminales.ControlUsuario(Usuario)
            CMTerminales.MostrarNiveles(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "NIVELES", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

#End Region

#Region "Funciones de Parametros"

    ''' <summary>
    ''' Parameters are opened through CMParametros after it gets the current databases and user.
    ''' </summary>
    Private Sub MostrarParametros()
        Try
            CMParametros.ControlBasesDatos(Bases)
            CMParametros.ControlUsuario(Usuario)
            CMParametros.MostrarParametros(Me, False)

        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Parametros", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

#End Region

#Region "Funciones de Control Accesos"

    ''' <summary>
    ''' The access-control screens below all go through CMControlAccesos with the same setup before
    ''' each Mostrar call.
    ''' </summary>
    Private Sub MostrarRegAccesos()
        Try
            CMControlAccesos.ControlBasesDatos(Bases)
            CMControlAccesos.ControlUsuario(Usuario)
            CMControlAccesos.MostrarMantAccesos(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Accesos", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarSeguimiento()
        Try
            CMControlAccesos.ControlBasesDatos(Bases)
            CMControlAccesos.ControlUsuario(Usuario)
            CMControlAccesos.MostrarSeguimiento(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Seguimiento", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarAccesosDiario()
        Try
            CMControlAccesos.ControlBasesDatos(Bases)
            CMControlAccesos.ControlUsuario(Usuario)

            CMControlAccesos.MostrarAccesosDiario(Me, False)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Accesos Diario", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

#End Region

End Class
