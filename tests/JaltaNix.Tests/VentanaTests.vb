Imports System.IO

''' <summary>The main window's jobs, clicked on the window as main creates it.</summary>
Public Class VentanaTests

    ''' <summary>Starts the program, answers the demo message, runs the steps, then hands the main
    ''' window to Mirar and closes it. Returns the modal windows answered after the demo message.</summary>
    Private Shared Function Usar(Mirar As Action(Of frmInicio), ParamArray Pasos() As Func(Of Guion, Func(Of Boolean))) As List(Of String)
        ' Steps run in queue order: first the demo notice, then the test's own steps, and last the
        ' closing of the main window.
        Using G As New Guion
            G.Pasos(G.Responder())
            ' Each entry in Pasos is a factory that takes the Guion, because Pulsar and Responder
            ' are instance methods that need this G. For example, Pulsar("btnCrear") becomes
            ' G.Pulsar("btnCrear").
            G.Pasos(Pasos.Select(Function(p) p(G)).ToArray)
            G.Pasos(G.CerrarPrincipal(Mirar))
            Principal.main()
            ' Skip(1) drops the demo notice, which the first Responder records in every run. An
            ' empty result therefore means that no other modal window appeared.
            Return G.Vistos.Skip(1).ToList
        End Using
    End Function

    ''' <summary>
    ''' Choosing the Guion is deferred: Usar calls the returned factory with its own G.
    ''' </summary>
    Private Shared Function Pulsar(Nombre As String) As Func(Of Guion, Func(Of Boolean))
        Return Function(G) G.Pulsar(Nombre)
    End Function

    ''' <summary>
    ''' When Texto is Nothing, the modal window is only closed. Otherwise Guion.Escribir fills its
    ''' text box, or picks the combo entry starting with Texto, and clicks its accept button.
    ''' </summary>
    Private Shared Function Contestar(Optional Texto As String = Nothing) As Func(Of Guion, Func(Of Boolean))
        Return Function(G) G.Responder(If(Texto Is Nothing, Nothing, Guion.Escribir(Texto)))
    End Function

    ''' <summary>
    ''' Each row names a button and an option control that should open the same screen. Clicking
    ''' both opens two MDI children, both titled Título, with no modal window in between.
    ''' </summary>
    <Theory>
    <InlineData("btnParametros", "rbopcParametros", "Parámetros")>
    <InlineData("btnCentros", "rbopcCentros", "Centros")>
    <InlineData("btnPersonalCentros", "rbopcPersonalCentros", "Personal Centros")>
    <InlineData("btnZonasHorarias", "rbopcZonas", "Zonas Horarias")>
    <InlineData("btnCalendarios", "rbopcCalendarios", "Calendarios")>
    <InlineData("btnGruposAcceso", "rbopcGruposAcceso", "Grupos de Acceso")>
    <InlineData("btnGruposPersonal", "rbopcGrupos", "Grupos de Personal")>
    <InlineData("btnPersonal", "rbopcUsuarios", "Personal")>
    <InlineData("btnTarjetas", "rbopcTarjetas", "Dispositivos de Identificación")>
    <InlineData("btnPuntosControl", "rbopcPuntosControl", "Puntos de Control")>
    <InlineData("btnRecintos", "rbopcRecintos", "Recintos")>
    <InlineData("btnNiveles", "rbopcNiveles", "Niveles")>
    <InlineData("btnMotivosVisita", "rbopcMotivosVisitas", "Motivos Visita")>
    <InlineData("btnRegAccesos", "rbopcAccesos", "Registro de Accesos")>
    <InlineData("btnSeguimiento", "rbopcSeguimiento", "Seguimiento")>
    <InlineData("btnVisorAccesosDiarios", "rbopcVisorAccesosDiario", "Visor Accesos Diario")>
    <InlineData("btnControlAforo", "rbopcControlAforo", "Control Aforo")>
    <InlineData("btnLocalizacion", "rbopcLocalizacion", "Localización")>
    <InlineData("btnVisitas", "rbopcVisitas", "Registro de Visitas")>
    <InlineData("btnInfPersonal", "rbopcInfPersonal", "Listado Personal")>
    <InlineData("btnInfTarjetas", "rbopcInfTarjetas", "Listado Tarjetas")>
    <InlineData("btnInfGrupos", "rbopcInfGrupos", "Listado Grupos")>
    <InlineData("btnInfRecintos", "rbopcInfRecintos", "Listado Recintos")>
    <InlineData("btnInfNiveles", "rbopcInfNiveles", "Listado Niveles")>
    <InlineData("btnInfAutorizaciones", "rbopcInfAutorizaciones", "Listado Autorizaciones")>
    <InlineData("btnInfFichajes", "rbopcInfFichajes", "Listado Fichajes")>
    <InlineData("btnInfVisitas", "rbopcInfVisitas", "Listado Visitas")>
    <InlineData("btnInfEmergencias", "rbopcInfEmergencias", "Listado Emergencias")>
    <InlineData("btnAdminUsuarios", "rbopcAdminUsuarios", "Administrador de Usuarios")>
    Public Sub Pantalla_BotónYMenúAbrenSuVentanaConLaEmpresaActiva(Botón As String, Opción As String, Título As String)
        EmpresaPreparada(CarpetaNueva(), "001=Talleres Norte")
        Dim Hijas() As String = Nothing, Datos As String = ""
        Dim Vistos = Usar(Sub(f)
                              Hijas = f.MdiChildren.Select(Function(h) h.Text).ToArray
                              ' The first child's first control is expected to show the user and
                              ' the active company. The text "001 Talleres Norte 2026" comes from
                              ' the number, name and year written by EmpresaPreparada.
                              Datos = f.MdiChildren(0).Controls(0).Text
                          End Sub, Pulsar(Botón), Pulsar(Opción))
        Assert.Empty(Vistos)
        Assert.Equal({Título, Título}, Hijas)
        Assert.Contains("Usuario: " & Environment.UserName, Datos)
        Assert.Contains("Empresa: 001 Talleres Norte 2026", Datos)
    End Sub

    <Fact>
    Public Sub Crear_HaceLaBaseDeDatosConElEsquemaYActivaLaEmpresa()
        Dim Carpeta As String = CarpetaNueva()
        Dim Estado As String = ""
        ' No company exists yet. Contestar types the name into the create dialog, and the first
        ' company is expected to get number 001.
        Usar(Sub(f) Estado = f.lblActivaNombre.Text & "|" & f.lblActivaEmpresa.Text, Pulsar("btnCrear"), Contestar("Talleres Norte"))
        Assert.Equal("Talleres Norte|001", Estado)
        ' The database file is read as text because the test expects the schema to be written into
        ' it as plain CREATE TABLE statements.
        Assert.Contains("CREATE TABLE Fichajes", File.ReadAllText(Path.Combine(Carpeta, "Datos", "Empresa001.mdb")))
    End Sub

    <Fact>
    Public Sub Activar_LaEmpresaElegidaPasaALaBarraDeEstadoSinRepetirElDetalle()
        Dim Carpeta As String = CarpetaNueva()
        EmpresaPreparada(Carpeta, "001=Talleres Norte", "002=Hostal Sur")
        ' The detail label starts as " TS", and activating another company must leave it as " TS"
        ' rather than repeating it.
        File.WriteAllText(Path.Combine(Carpeta, "TerminalAM.cnt"), "")
        Dim Estado As String = ""
        ' Contestar("002") picks the combo entry that starts with "002", which is the line written
        ' for Hostal Sur.
        Usar(Sub(f) Estado = f.lblActivaNombre.Text & "|" & f.lblActivaEmpresa.Text & "|" & f.lblDetalle.Text, Pulsar("rbopcActivar"), Contestar("002"))
        Assert.Equal("Hostal Sur|002| TS", Estado)
    End Sub

    <Fact>
    Public Sub Borrar_LaEmpresaActivaDesapareceConSuBaseDeDatos()
        Dim Carpeta As String = CarpetaNueva()
        EmpresaPreparada(Carpeta, "001=Talleres Norte", "002=Hostal Sur")
        Dim Estado As String = ""
        ' The active company 001 is deleted. Empresas.ini must then hold only the 002 line,
        ' exactly as EmpresaPreparada wrote it.
        Usar(Sub(f) Estado = f.lblActivaNombre.Text, Pulsar("btnBorrar"), Contestar("001"))
        Assert.Equal("No hay Empresa Activa", Estado)
        Assert.False(File.Exists(Path.Combine(Carpeta, "Datos", "Empresa001.mdb")))
        Assert.Equal({"002=Hostal Sur;2026;Empresa002.mdb"}, File.ReadAllLines(Path.Combine(Carpeta, "Datos", "Empresas.ini")))
    End Sub

    <Fact>
    Public Sub Directorio_GuardaLaCarpetaDeDatosElegida()
        Dim Carpeta As String = CarpetaNueva()
        Dim Nueva As String = Path.Combine(Carpeta, "Otros")
        ' Sub(f) Return means there is nothing to inspect on the window; the assertions look only
        ' at disk.
        Usar(Sub(f) Return, Pulsar("btnDirectorio"), Contestar(Nueva))
        Assert.True(Directory.Exists(Nueva))
        ' The chosen folder is expected to be created and saved as the DirectorioDatos line of the
        ' working folder's AMBases.ini.
        Assert.Contains("DirectorioDatos=" & Nueva, File.ReadAllLines(Path.Combine(Carpeta, "AMBases.ini")))
    End Sub

    <Fact>
    Public Sub Ubicar_LlevaLasBasesALaNuevaCarpetaYVuelveACargarLaEmpresa()
        Dim Carpeta As String = CarpetaNueva()
        EmpresaPreparada(Carpeta, "001=Talleres Norte")
        Dim Nueva As String = Path.Combine(Carpeta, "Nuevas")
        Dim Estado As String = ""
        ' After the move, the .mdb must exist in Nueva and be gone from the old Datos folder,
        ' while the company stays active by name.
        Usar(Sub(f) Estado = f.lblActivaNombre.Text, Pulsar("btnUbicarDatos"), Contestar(Nueva))
        Assert.Equal("Talleres Norte", Estado)
        Assert.True(File.Exists(Path.Combine(Nueva, "Empresa001.mdb")))
        Assert.False(File.Exists(Path.Combine(Carpeta, "Datos", "Empresa001.mdb")))
    End Sub

    <Fact>
    Public Sub RevisarEstructura_AñadeLasTablasQueFaltanALaEmpresaActiva()
        Dim Carpeta As String = CarpetaNueva()
        EmpresaPreparada(Carpeta, "001=Talleres Norte")
        ' EmpresaPreparada leaves an empty .mdb, so every table is missing. After the review,
        ' Parametros must be present, and the one message must report the structure up to date;
        ' Contestar() closes it.
        Dim Vistos = Usar(Sub(f) Return, Pulsar("btnRevisarEstructura"), Contestar())
        Assert.Equal({"Revisar Estructura: La estructura de la base de datos de Talleres Norte está al día."}, Vistos)
        Assert.Contains("CREATE TABLE Parametros", File.ReadAllText(Path.Combine(Carpeta, "Datos", "Empresa001.mdb")))
    End Sub

    <Fact>
    Public Sub TraspasarASqlServer_DiceQueNoHaySqlServer()
        EmpresaPreparada(CarpetaNueva(), "001=Talleres Norte")
        ' The test environment is expected to offer no SQL Server; only the resulting message is
        ' checked.
        Dim Vistos = Usar(Sub(f) Return, Pulsar("btnConvertirSQL"), Contestar())
        Assert.Equal({"Traspasar a SQL Server: No hay ningún SQL Server disponible: los datos siguen en su base de datos."}, Vistos)
    End Sub

    <Fact>
    Public Sub CrearCopia_CopiaLaBaseDeLaEmpresaActivaAlFicheroElegido()
        Dim Carpeta As String = CarpetaNueva()
        EmpresaPreparada(Carpeta, "001=Talleres Norte")
        ' Distinct content lets the copy be compared with its source as text.
        File.WriteAllText(Path.Combine(Carpeta, "Datos", "Empresa001.mdb"), "datos de la empresa")
        Dim Copia As String = Path.Combine(Carpeta, "copia.bak")
        ' The first answer types the target path into the tool's dialog. The second closes
        ' whatever modal window follows. Vistos is not checked.
        Usar(Sub(f) Return, Pulsar("btnCrearCopia"), Contestar(Copia), Contestar())
        Assert.Equal("datos de la empresa", File.ReadAllText(Copia))
    End Sub

    <Fact>
    Public Sub RestaurarCopia_DevuelveLaCopiaALaBaseDeLaEmpresaActiva()
        Dim Carpeta As String = CarpetaNueva()
        EmpresaPreparada(Carpeta, "001=Talleres Norte")
        Dim Copia As String = Path.Combine(Carpeta, "copia.bak")
        File.WriteAllText(Copia, "datos de la copia")
        ' The answers follow the same pattern as for the copy. This time the copy's text must end
        ' up in the active company's database file.
        Usar(Sub(f) Return, Pulsar("btnRestaurarCopia"), Contestar(Copia), Contestar())
        Assert.Equal("datos de la copia", File.ReadAllText(Path.Combine(Carpeta, "Datos", "Empresa001.mdb")))
    End Sub

    <Fact>
    Public Sub CopiaSinEmpresaActiva_AvisaYNoCopiaNada()
        Dim Carpeta As String = CarpetaNueva()
        ' With no active company, a single Contestar is enough: the tool shows only a message and
        ' no dialog.
        Dim Vistos = Usar(Sub(f) Return, Pulsar("btnCrearCopia"), Contestar())
        Assert.Equal({"Crear Copia: No hay ninguna empresa activa."}, Vistos)
    End Sub

    <Fact>
    Public Sub HerramientaQueNoSePuedePreparar_AvisaYNoCreaNada()
        Dim Carpeta As String = CarpetaNueva()
        File.WriteAllText(Path.Combine(Carpeta, "Fichero"), "")
        ' Estropear runs after the demo notice is answered, once main has already loaded its data.
        ' It then rewrites AMBases.ini to point under a plain file, so only the later tool
        ' preparation fails.
        Dim Estropear As Func(Of Guion, Func(Of Boolean)) =
            Function(G) Function()
                            File.WriteAllText(Path.Combine(Carpeta, "AMBases.ini"), "DirectorioDatos=" & Path.Combine(Carpeta, "Fichero", "Datos") & vbLf)
                            Return True
                        End Function
        ' Instead of its dialog, the create command is expected to show one error message.
        Dim Vistos = Usar(Sub(f) Return, Estropear, Pulsar("btnCrear"), Contestar())
        Assert.Equal({"Activar Empresa: Ocurrió un error y no se podrá crear una nueva empresa."}, Vistos)
    End Sub

    <Fact>
    Public Sub AcercaDe_LaActivaciónDeLaLicenciaFallaYSigueEnDemostración()
        CarpetaNueva()
        ' In a bare folder, the licence activation reached through this command fails. Exactly one
        ' message is expected, and its start is checked.
        Dim Vistos = Usar(Sub(f) Return, Pulsar("btnAcercaDe"), Contestar())
        Assert.Single(Vistos)
        Assert.StartsWith("Activación: No se ha podido realizar la activación de la licencia de AM-Accesos.", Vistos(0))
    End Sub

    <Fact>
    Public Sub BuscarActualizaciones_DiceQueNoHayVersiónNueva()
        CarpetaNueva()
        ' Only the first part of the message is checked, since its text goes on past this prefix.
        Dim Vistos = Usar(Sub(f) Return, Pulsar("btnBuscarActualizaciones"), Contestar())
        Assert.Single(Vistos)
        Assert.StartsWith("Buscar Actualizaciones: No hay ninguna versión más reciente que la instalada", Vistos(0))
    End Sub

    <Fact>
    Public Sub Permisos_LasOpcionesQueElUsuarioNoPuedeUsarQuedanDesactivadas()
        Dim Carpeta As String = CarpetaNueva()
        EmpresaPreparada(Carpeta, "001=Talleres Norte")
        ' The line gives, for the current user, the control names expected to end up disabled.
        ' These are the button, option and menu item for Parametros, while btnPersonal stays
        ' enabled.
        File.WriteAllText(Path.Combine(Carpeta, "AMUsuarios.ini"), Environment.UserName & "=btnParametros,rbopcParametros,tsmParametros" & vbLf)
        Dim Estado As String = ""
        Usar(Sub(f) Estado = String.Join("|", f.btnParametros.Enabled, f.rbopcParametros.Enabled, f.tsmParametros.Enabled, f.btnPersonal.Enabled, f.MdiChildren.Length),
             Pulsar("btnParametros"))
        Assert.Equal("False|False|False|True|0", Estado)
    End Sub

    <Fact>
    Public Sub AyudaEnLínea_LaImagenDeAyudaPasaLaDirecciónAXdgOpen()
        Dim Carpeta As String = CarpetaNueva()
        Dim Abierto As String = Path.Combine(Carpeta, "abierto.txt")
        ' The fake xdg-open script writes its arguments to a .tmp file and then renames it.
        ' abierto.txt therefore appears only once complete, so the step below never reads it
        ' half-written.
        File.WriteAllText(Path.Combine(Carpeta, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > " & Abierto & ".tmp && mv " & Abierto & ".tmp " & Abierto & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(Carpeta, "xdg-open")).WaitForExit()
        Dim Ruta As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first in PATH makes an xdg-open lookup find the script. The Finally
        ' restores PATH for the later tests, which run one at a time.
        Environment.SetEnvironmentVariable("PATH", Carpeta & ":" & Ruta)
        Try
            ' The step finishes once abierto.txt exists, or earlier if a modal window opens, which
            ' Responder then records. An empty Vistos means no modal window opened.
            Dim Vistos = Usar(Sub(f) Return, Pulsar("picAyudaOnline"), Function(G) Function() File.Exists(Abierto) OrElse G.Responder()())
            Assert.Empty(Vistos)
            ' Trim removes the line break that echo adds after the address.
            Assert.Equal("http://localhost/AyudaOnline/", File.ReadAllText(Abierto).Trim)
        Finally
            Environment.SetEnvironmentVariable("PATH", Ruta)
        End Try
    End Sub

End Class
