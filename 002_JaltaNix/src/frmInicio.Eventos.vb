' Event handlers for the start-up form frmInicio, which both start the form and dispatch its
' commands. Activated runs a one-time set-up guarded by m_FormActivo: it creates the
' user-permissions object and then calls EmpresaActiva. Load collapses the ribbon, sets the icon
' and whitens the tabs. FormClosing releases the shared objects. Every remaining handler only
' forwards a click to an action method, so a command reached from the ToolStrip menu (tsm items)
' and from the Janus ribbon (rbopc options and btn buttons) runs the same code.
Partial Public Class frmInicio
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

  ''' <summary>
  ''' Activated fires every time the form regains focus, not only the first time, so the flag below
  ''' makes the set-up run once per form lifetime.
  ''' </summary>
  Private Sub frmInicio_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    ' A failure while creating the permissions object or activating the company is reported
    ' through ProcesarError under the "Activando Formulario" step rather than thrown out of the
    ' event.
    Try
      ' The flag is tested before any work, so later activations return at once and start-up is
      ' not slowed by repeated set-up.
      If m_FormActivo = False Then   'Para que no tarde tanto al arrancar
        ' Poner el indicador de actividad a TRUE
        m_FormActivo = True

        ' oPermisosUsuario is created here, before EmpresaActiva runs, and FormClosing sets it
        ' back to Nothing; because m_FormActivo stays True, it is not re-created within the same
        ' form lifetime.
        oPermisosUsuario = New AMUsuarios.GesUsuario

        ' EmpresaActiva runs only after the permissions object exists, on the first activation.
        EmpresaActiva()
      End If

    Catch ex As Exception
      ' The module name "Inicio" and the step text identify where the error came from; the
      ' remaining arguments are passed unchanged by every handler in this file.
      AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Activando Formulario", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
    End Try
  End Sub

  ''' <summary>
  ''' Load runs once, before the first Activated, so the ribbon is already collapsed when the
  ''' company set-up starts.
  ''' </summary>
  Private Sub frmInicio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' If minimizing the ribbon throws, the icon assignment that follows is skipped, because both
    ' steps share this Try block.
    Try
      ' Ocultar el menú principal
      rbPrincipal.Minimized = True

      ' The icon comes from the project's embedded resources.
      Me.Icon = My.Resources.AMS
    Catch ex As Exception
      ' The two Try blocks report their errors under the same step text, so a message cannot tell
      ' which block failed.
      AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Cargando Formulario", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
    End Try
    ' A separate Try lets PonerFondoBlanco run even when the ribbon or icon step has failed.
    Try
      ' Poner el color de fondo de las pestañas a blanco
      PonerFondoBlanco()
    Catch ex As Exception
      AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Cargando Formulario", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
    End Try

  End Sub

  ''' <summary>
  ''' FormClosing only clears references; it does not cancel the close, and e is not examined.
  ''' </summary>
  Private Sub frmInicio_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Any exception here is reported with the handler name as the step, and the form still closes.
    Try
      'Poner a nulo los objetos públicos creados
      Funciones = Nothing
      ' After this, oPermisosUsuario is Nothing, so code running after the form closes cannot rely
      ' on it.
      oPermisosUsuario = Nothing
    Catch ex As Exception
      AmAccesos.UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "frmInicio_FormClosing", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
    End Try
  End Sub

  ''' <summary>
  ''' Unlike the lifecycle handlers above, the click handlers have no Try block, so an exception not
  ''' caught inside the called method propagates out of the event handler.
  ''' </summary>
  Private Sub tsmCrear_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCrear.Click
    CrearEmpresa()
  End Sub

  ''' <summary>
  ''' Janus ribbon commands pass CommandEventArgs instead of EventArgs, so they need their own
  ''' handler; one Handles list covers both the ribbon option and the button.
  ''' </summary>
  Private Sub rbCrear(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcCrear.Click, btnCrear.Click
    CrearEmpresa()
  End Sub

  ''' <summary>
  ''' The menu item and the two ribbon controls below all end in ActivarEmpresa, so any change to
  ''' activation belongs there and not in these handlers.
  ''' </summary>
  Private Sub tsmActivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmActivar.Click
    ActivarEmpresa()
  End Sub

  Private Sub rbActivar(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcActivar.Click, btnActivar.Click
    ActivarEmpresa()
  End Sub

  Private Sub tsmBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBorrar.Click
    BorrarEmpresa()
  End Sub

  Private Sub rbBorrar(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcBorrar.Click, btnBorrar.Click
    BorrarEmpresa()
  End Sub

  ''' <summary>
  ''' Both directory entry points call CrearDirectorio with no arguments, so whatever they act on
  ''' comes from form state, not from the sender.
  ''' </summary>
  Private Sub tsmDirectorio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmDirectorio.Click
    CrearDirectorio()
  End Sub

  Private Sub rbDirectorio(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcDirectorio.Click, btnDirectorio.Click
    CrearDirectorio()
  End Sub

  ''' <summary>
  ''' The menu item is named for locating the database, and both its entries call UbicarDatos.
  ''' </summary>
  Private Sub tsmUbicarBaseDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUbicarBaseDatos.Click
    UbicarDatos()
  End Sub

  Private Sub rbUbicar(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcUbicar.Click, btnUbicarDatos.Click
    UbicarDatos()
  End Sub

  Private Sub tsmAcercaDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAcercaDe.Click
    MostrarAcercaDe()
  End Sub

  Private Sub rbAcercaDe(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcAcercaDe.Click, btnAcercaDe.Click
    MostrarAcercaDe()
  End Sub

  Private Sub tsmBuscarActualizaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBuscarActualizaciones.Click
    BuscarActualizaciones()
  End Sub

  Private Sub rbBuscarActualizaciones(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcBuscarActualizaciones.Click, btnBuscarActualizaciones.Click
    BuscarActualizaciones()
  End Sub

  ''' <summary>
  ''' In this file, only ribbon controls are wired to MostrarCentros; no ToolStrip item reaches it.
  ''' </summary>
  Private Sub rbCentros(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcCentros.Click, btnCentros.Click
    MostrarCentros()
  End Sub

  ''' <summary>
  ''' Personnel per centre is also ribbon-only in this file.
  ''' </summary>
  Private Sub rbPersonalCentros(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcPersonalCentros.Click, btnPersonalCentros.Click
    MostrarPersonalCentros()
  End Sub

  Private Sub tsmZonasHorarias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmZonasHorarias.Click
    MostrarZonas()
  End Sub

  Private Sub rbZonas(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcZonas.Click, btnZonasHorarias.Click
    MostrarZonas()
  End Sub

  Private Sub tsmCalendarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmCalendarios.Click
    MostrarCalendarios()
  End Sub

  Private Sub rbCalendarios(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcCalendarios.Click, btnCalendarios.Click
    MostrarCalendarios()
  End Sub

  Private Sub tsmGruposAccesos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmGruposAccesos.Click
    MostrarGruposAcceso()
  End Sub

  Private Sub rbGruposAcceso(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcGruposAcceso.Click, btnGruposAcceso.Click
    MostrarGruposAcceso()
  End Sub

  ''' <summary>
  ''' The structure check is reached from three controls: the menu item, the ribbon option and the
  ''' button.
  ''' </summary>
  Private Sub tsmRevisarEstructura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRevisarEstructura.Click
    RevisarEstructura()
  End Sub

  Private Sub rbRevisarEstructura(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcRevisarEstructura.Click, btnRevisarEstructura.Click
    RevisarEstructura()
  End Sub

  ''' <summary>
  ''' The menu item is named Traspasar, but it runs the same Access-to-SQL conversion as the ribbon
  ''' handler below.
  ''' </summary>
  Private Sub tsmTraspasarSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTraspasarSQL.Click
    ConvertirDatosAccessSQL()
  End Sub

  ''' <summary>
  ''' The button is listed before the ribbon option here; the order inside a Handles clause has no
  ''' effect.
  ''' </summary>
  Private Sub rbConvertirSQL(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnConvertirSQL.Click, rbopcConvertirSqlServer.Click
    ConvertirDatosAccessSQL()
  End Sub

  Private Sub tsmGrupos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGrupos.Click
    MostrarGruposPersonal()
  End Sub

  Private Sub rbGruposPersonal(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcGrupos.Click, btnGruposPersonal.Click
    MostrarGruposPersonal()
  End Sub

  ''' <summary>
  ''' tsmUsuarios opens the personnel screen through MostrarPersonal, not user administration; that
  ''' screen is reached through tsmUusarios further down.
  ''' </summary>
  Private Sub tsmUsuarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUsuarios.Click
    MostrarPersonal()
  End Sub

  Private Sub rbPersonal(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcUsuarios.Click, btnPersonal.Click
    MostrarPersonal()
  End Sub

  Private Sub tsmTarjetas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTarjetas.Click
    MostrarTarjetas()
  End Sub

  Private Sub rbTarjetas(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcTarjetas.Click, btnTarjetas.Click
    MostrarTarjetas()
  End Sub

  ''' <summary>
  ''' The menu item named for control points and the ribbon pair below both open MostrarTerminales.
  ''' </summary>
  Private Sub tsmPuntosDeControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPuntosDeControl.Click
    MostrarTerminales()
  End Sub

  Private Sub rbTerminales(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcPuntosControl.Click, btnPuntosControl.Click
    MostrarTerminales()
  End Sub

  Private Sub tsmRecintos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRecintos.Click
    MostrarRecintos()
  End Sub

  Private Sub rbRecintos(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcRecintos.Click, btnRecintos.Click
    MostrarRecintos()
  End Sub

  Private Sub tsmNiveles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmNiveles.Click
    MostrarNiveles()
  End Sub

  Private Sub rbNiveles(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcNiveles.Click, btnNiveles.Click
    MostrarNiveles()
  End Sub

  Private Sub tsmParametros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmParametros.Click
    MostrarParametros()
  End Sub

  Private Sub rbParametros(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnParametros.Click, rbopcParametros.Click
    MostrarParametros()
  End Sub

  ''' <summary>
  ''' The menu item named for access control opens the access register through MostrarRegAccesos.
  ''' </summary>
  Private Sub tsmControlAccesos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmControlAccesos.Click
    MostrarRegAccesos()
  End Sub

  Private Sub rbAccesos(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcAccesos.Click, btnRegAccesos.Click
    MostrarRegAccesos()
  End Sub

  Private Sub tsmSeguimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSeguimiento.Click
    MostrarSeguimiento()
  End Sub

  Private Sub rbSeguimiento(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnSeguimiento.Click, rbopcSeguimiento.Click
    MostrarSeguimiento()
  End Sub

  ''' <summary>
  ''' The daily access viewer is wired through btnVisorAccesosDiarios, with a plural name, together
  ''' with rbopcVisorAccesosDiario.
  ''' </summary>
  Private Sub tsmVisorAccesosDiario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmVisorAccesosDiario.Click
    MostrarAccesosDiario()
  End Sub

  Private Sub rbAccesosDiario(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnVisorAccesosDiarios.Click, rbopcVisorAccesosDiario.Click
    MostrarAccesosDiario()
  End Sub

  ''' <summary>
  ''' Capacity control has a menu entry and a ribbon pair, and all three end in MostrarControlAforo.
  ''' </summary>
  Private Sub tsmControlAforo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmControlAforo.Click
    MostrarControlAforo()
  End Sub

  Private Sub rbControlAforo(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnControlAforo.Click, rbopcControlAforo.Click
    MostrarControlAforo()
  End Sub

  ''' <summary>
  ''' The menu item is named Localizacion, but it calls MostrarLocalizacionUsuarios, the same method
  ''' as the ribbon handler below.
  ''' </summary>
  Private Sub tsmLocalizacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmLocalizacion.Click
    MostrarLocalizacionUsuarios()
  End Sub

  Private Sub rbLocalizacion(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcLocalizacion.Click, btnLocalizacion.Click
    MostrarLocalizacionUsuarios()
  End Sub

  ''' <summary>
  ''' Visitor management and visit reasons, in this handler and the next, are reachable only from
  ''' the ribbon in this file.
  ''' </summary>
  Private Sub rbVisitas(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcVisitas.Click, btnVisitas.Click
    MostrarGestionVisitas()
  End Sub

  Private Sub rbMotivosVisita(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcMotivosVisitas.Click, btnMotivosVisita.Click
    MostrarMantenimientoMotivosVisitas()
  End Sub

  ''' <summary>
  ''' Exiting goes through Salir rather than calling Close directly, from the menu and from both
  ''' ribbon controls.
  ''' </summary>
  Private Sub tsmSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSalir.Click
    Salir()
  End Sub

  Private Sub rbSalir(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcMenuSalir.Click, btnSalir.Click
    Salir()
  End Sub

  ''' <summary>
  ''' tsmUusarios is the handle spelled as it stands in the designer; it opens user administration,
  ''' while tsmUsuarios opens personnel.
  ''' </summary>
  Private Sub tsmUusarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUusarios.Click
    MostrarAdminUsuarios()
  End Sub

  Private Sub rbAdminUsuarios(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcAdminUsuarios.Click, btnAdminUsuarios.Click
    MostrarAdminUsuarios()
  End Sub

  ''' <summary>
  ''' The backup handlers pass no path or options, so CrearCopiaSeguridad and
  ''' RestaurarCopiaSeguridad must obtain their own.
  ''' </summary>
  Private Sub tsmCrearCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCrearCopia.Click
    CrearCopiaSeguridad()
  End Sub

  Private Sub rbCrearCopia(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnCrearCopia.Click, rbopcCrearCopia.Click
    CrearCopiaSeguridad()
  End Sub

  Private Sub tsmRestaurarCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRestaurarCopia.Click
    RestaurarCopiaSeguridad()
  End Sub

  Private Sub rbRestaurarCopia(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnRestaurarCopia.Click, rbopcRestaurarCopia.Click
    RestaurarCopiaSeguridad()
  End Sub

  ''' <summary>
  ''' The report handlers follow the same pattern: a menu item named Listado and a ribbon pair named
  ''' Inf reach one MostrarInforme method.
  ''' </summary>
  Private Sub tsmListadoGrupos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoGrupos.Click
    MostrarInformeGruposPersonal()
  End Sub

  Private Sub rbInfGruposPersonal(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcInfGrupos.Click, btnInfGrupos.Click
    MostrarInformeGruposPersonal()
  End Sub

  Private Sub tsmListadoPersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoPersonal.Click
    MostrarInformePersonal()
  End Sub

  Private Sub rbInfPersonal(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnInfPersonal.Click, rbopcInfPersonal.Click
    MostrarInformePersonal()
  End Sub

  Private Sub tsmListadoTarjetas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoTarjetas.Click
    MostrarInformeTarjetas()
  End Sub

  Private Sub rbInfTarjetas(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnInfTarjetas.Click, rbopcInfTarjetas.Click
    MostrarInformeTarjetas()
  End Sub

  Private Sub tsmListadoNiveles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoNiveles.Click
    MostrarInformeNiveles()
  End Sub

  Private Sub rbInfNiveles(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnInfNiveles.Click, rbopcInfNiveles.Click
    MostrarInformeNiveles()
  End Sub

  Private Sub tsmListadoRecintos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoRecintos.Click
    MostrarInformeRecintos()
  End Sub

  Private Sub rbInfRecintos(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnInfRecintos.Click, rbopcInfRecintos.Click
    MostrarInformeRecintos()
  End Sub

  Private Sub tsmListadoFichajes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoFichajes.Click
    MostrarInformeFichajes()
  End Sub

  Private Sub rbInfFichajes(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnInfFichajes.Click, rbopcInfFichajes.Click
    MostrarInformeFichajes()
  End Sub

  ''' <summary>
  ''' The menu item and ribbon controls are named for authorizations, but they open the access
  ''' report, MostrarInformeAccesos.
  ''' </summary>
  Private Sub tsmListadoAutorizaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmListadoAutorizaciones.Click
    MostrarInformeAccesos()
  End Sub

  Private Sub rbInfAutorizaciones(ByVal sender As System.Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles btnInfAutorizaciones.Click, rbopcInfAutorizaciones.Click
    MostrarInformeAccesos()
  End Sub

  ''' <summary>
  ''' The visits report has only this menu entry in this file; its parameters omit ByVal, which
  ''' Visual Basic uses by default anyway.
  ''' </summary>
  Private Sub tsmListadoVisitas_Click(sender As System.Object, e As System.EventArgs) Handles tsmListadoVisitas.Click
    MostrarInformeVisitas()
  End Sub

End Class
