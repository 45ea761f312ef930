Imports System.Drawing
Imports System.IO
Imports System.Reflection

''' <summary>The controller's jobs from the main window, over a SQLite access database.</summary>
Public Class ControladorTests
    Implements IDisposable

    ''' <summary>
    ''' One watcher per test, created before the form, notes and closes each modal window the test
    ''' raises.
    ''' </summary>
    Private ReadOnly Vigia As New Vigilante
    Private Principal As frmPrincipal

    ''' <summary>
    ''' Runs after each test: the form first, then the watcher, then the shared connection that
    ''' Arrancar leaves open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Principal IsNot Nothing Then Principal.Dispose()
        Vigia.Dispose()
        CerrarConexiones()
    End Sub

    Private Function Celda(Fila As Integer, Columna As String) As Object
        Return Principal.jgVisor.Rows(Fila).Cells(Columna).Value
    End Function

    <Fact>
    Public Sub LectorCodigoBarras_RegistraAutorizadosYRechazadosConSusEstadisticas()
        Principal = Arrancar({}, "General|MostrarEstadisticas=1")
        ' Codes typed on the main form count as reads at Recepción, terminal 3. Card 1001 is let
        ' in and 1002 refused; both are stored, one with Permitido=1.
        Teclear(Principal, "1001")
        Teclear(Principal, "1002")
        Assert.Equal(2, Principal.jgVisor.RowCount)
        Assert.Equal(True, Celda(0, "Autorizado"))
        Assert.Equal("Ana García", Celda(0, "NombrePersonal"))
        Assert.Equal("Recepción", Celda(0, "Terminal"))
        Assert.Equal("", Celda(0, "DescripcionMotivoRechazo"))
        Assert.Equal(Color.LightGreen, Principal.jgVisor.Rows(0).DefaultCellStyle.BackColor)
        Assert.Equal(False, Celda(1, "Autorizado"))
        Assert.Equal("Acceso no autorizado.1002", Celda(1, "DescripcionMotivoRechazo"))
        Assert.NotEqual(Color.LightGreen, Principal.jgVisor.Rows(1).DefaultCellStyle.BackColor)
        Assert.Equal("", Principal.txtCodigoBarras.Text)
        Assert.Equal(2L, Consultar("Select count(*) from Fichajes where CodTarjeta in (1001,1002) and CodTerminal=3"))
        Assert.Equal(1L, Consultar("Select count(*) from Fichajes where Permitido=1"))
        Assert.Equal("Código Barras", Principal.fgEstadisticasAcceso(1, 0))
        ' One allowed and one refused out of two reads gives 1 (50%) in each column. ToString("F")
        ' makes the decimals follow the current culture.
        Assert.Equal("1 (" & 50.0.ToString("F") & "%)", Principal.fgEstadisticasAcceso(1, 2))
        Assert.Equal("1 (" & 50.0.ToString("F") & "%)", Principal.fgEstadisticasAcceso(1, 3))
        Assert.Equal(4, Principal.fgEstadisticasConexion.Rows.Count)
    End Sub

    <Fact>
    Public Sub Visor_SeVaciaPasadasLasCienFilas()
        Principal = Arrancar({})
        ' Card 1003's date limit has passed, so every read is refused. After 102 reads only one
        ' row is left, showing the visor was emptied once past a hundred rows.
        For Lectura As Integer = 1 To 102
            Teclear(Principal, "1003")
        Next
        Assert.Equal(1, Principal.jgVisor.RowCount)
        Assert.Equal(TextosIdioma.MSG_ACCESO_FUERA_FECHA & ".1003", Celda(0, "DescripcionMotivoRechazo"))
    End Sub

    <Fact>
    Public Sub ModoVisor_LeeLosFichajesNuevosUnaVez()
        ' Two passages from today and one from 2020: only today's two are shown. A passage added
        ' later appears as one more row, so each is read only once.
        Principal = Arrancar({"INSERT INTO Fichajes(CodTerminal,CodLector,CodTarjeta,Fecha,Permitido,TipoTerminal,MotivoRechazo,Entrada) VALUES (1,2,1001,date('now','localtime') || ' 00:00:05',1,13,0,0)",
                              "INSERT INTO Fichajes(CodTerminal,CodLector,CodTarjeta,Fecha,Permitido,TipoTerminal,MotivoRechazo,Entrada) VALUES (2,1,1002,date('now','localtime') || ' 00:00:09',0,14,3,1)",
                              "INSERT INTO Fichajes(CodTerminal,CodLector,CodTarjeta,Fecha,Permitido,TipoTerminal,MotivoRechazo,Entrada) VALUES (2,1,1001,'2020-05-05 10:00:00',1,14,0,1)"},
                             "ServicioWindows|Version=1", "ServicioWindows|Ubicacion=/opt/servicio/AmServicio.exe", "General|ModoVisor=1", "General|IntervaloModoVisor=1")
        ' The ServicioWindows keys make the start show one notice about the Windows service. In
        ' visor mode Conectar stays disabled.
        Assert.Contains("Servicio de Windows", Vigia.Vistos.Single)
        Assert.False(Principal.btnConectar.Enabled)
        ' Nothing is read within 300 ms; with the interval set to 1, the rows are there after 1300
        ' ms in all.
        Esperar(300)
        Assert.Equal(0, Principal.jgVisor.RowCount)
        Esperar(1000)
        Assert.Equal(2, Principal.jgVisor.RowCount)
        Assert.Equal(True, Celda(0, "Autorizado"))
        Assert.Equal("Ana García", Celda(0, "NombrePersonal"))
        Assert.Equal("Puerta principal", Celda(0, "Terminal"))
        Assert.Equal("Salida", Celda(0, "Lector"))
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), Celda(0, "Fecha"))
        Assert.Equal(False, Celda(1, "Autorizado"))
        Assert.Equal("Torno", Celda(1, "Lector"))
        ' A passage inserted through the program's own connection shows as a third row on a later
        ' round, and the first two are not added again.
        UtilidadesAccesos.EjecutarConsultaSinResultados(General.oConexion, 0, "INSERT INTO Fichajes(CodTerminal,CodLector,CodTarjeta,Fecha,Permitido,Entrada) VALUES (1,1,1001,date('now','localtime') || ' 00:01:00',1,1)", Nothing, "", 0)
        Esperar(1500)
        Assert.Equal(3, Principal.jgVisor.RowCount)
        Assert.Equal("Entrada", Celda(2, "Lector"))
    End Sub

    <Fact>
    Public Sub DesconectarYConectar()
        Principal = Arrancar({}, "General|MostrarPuntosControl=1")
        ' Four buttons, one per reader in DatosBase: terminal 1 has two readers, terminals 2 and 3
        ' one each. Reconnecting must recreate the same count.
        Dim Botones As Integer = Principal.ExplorerBarContainerControl4.Controls.Count
        Principal.btnDesconectar.PerformClick()
        Assert.Equal("BBDD ERROR", Principal.lblBaseDatos.Text)
        Assert.True(Principal.btnConectar.Enabled)
        Assert.False(Principal.btnSeguimiento.Enabled)
        ' While disconnected, every control-point button and Seguimiento are disabled.
        Assert.All(Principal.ExplorerBarContainerControl4.Controls.Cast(Of Control), Sub(Boton) Assert.False(Boton.Enabled))
        Principal.btnConectar.PerformClick()
        Esperar(100)
        Assert.Equal("BBDD OK", Principal.lblBaseDatos.Text)
        Assert.True(Principal.btnDesconectar.Enabled)
        Assert.True(Principal.btnSeguimiento.Enabled)
        Assert.Equal(4, Botones)
        Assert.Equal(Botones, Principal.ExplorerBarContainerControl4.Controls.Count)
    End Sub

    <Fact>
    Public Sub BotonesRele_SeCreanPorPuntoDeControlYEnvianLaPeticion()
        Principal = Arrancar({}, "General|MostrarPuntosControl=1", "General|PuntosControl=1;2")
        Dim Botones As List(Of Control) = Principal.ExplorerBarContainerControl4.Controls.Cast(Of Control).ToList
        ' With PuntosControl=1;2 only those terminals get buttons: 2 readers plus 1 gives 3. A
        ' terminal with two readers labels each button with both names; one with a single reader
        ' shows just its own name.
        Assert.Equal({"Puerta principal" & vbNewLine & "Entrada", "Puerta principal" & vbNewLine & "Salida", "Torno parking"}, Botones.Select(Function(b) b.Text))
        Assert.All(Botones, Sub(Boton) Assert.True(Boton.Enabled))
        ' Button 1 is reader 2 of terminal 1, with address A2, which the status line names.
        CType(Botones(1), Button).PerformClick()
        Assert.Equal("Petición RELE_TX485 enviada al punto de control 1 (dirección A2)", Principal.lblEstado.Text)
    End Sub

    <Fact>
    Public Sub ActualizarTarjetas_CuentaLasQueSeEnviarian()
        Principal = Arrancar({})
        Principal.btnActualizarTarjetas.PerformClick()
        ' The 3 is the count of terminals in DatosBase.
        Assert.Equal("2 tarjetas preparadas para 3 puntos de control", Principal.lblEstado.Text)
    End Sub

    <Fact>
    Public Sub EnlaceCaido_SeMarcaEnLaBarraDeEstadoConSusTerminales()
        Principal = Arrancar({})
        ' EnlaceControlador is private, so it is read by reflection. Marking terminal 1 down turns
        ' TX485 red, names the terminal in its Tag and disables Desconectar, while SSB stays OK.
        Dim Enlace As ControladorEnlace = CType(GetType(frmPrincipal).GetField("EnlaceControlador", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Principal), ControladorEnlace)
        Enlace.MarcarTerminalCaido(1, True)
        Assert.Equal("TX485 ERROR", Principal.lblTX485.Text)
        Assert.Equal("Puerta principal", Principal.lblTX485.Tag)
        Assert.Equal(Color.Red, Principal.lblTX485.ForegroundStyle.ForeColor)
        Assert.False(Principal.btnDesconectar.Enabled)
        Assert.Equal("SSB OK", Principal.lblSSB.Text)
        Enlace.MarcarTerminalCaido(1, False)
        Assert.Equal("TX485 OK", Principal.lblTX485.Text)
        Assert.True(Principal.btnDesconectar.Enabled)
    End Sub

    <Fact>
    Public Sub EntradaManual_GrabaElEventoYLosAccesos()
        Principal = Arrancar({}, "General|EntradaSalidaManual=1", "General|EntradaSalidaManualMotivo=1", "General|TerminalEntradaPredeterminada=1", "General|LectorEntradaPredeterminada=1")
        ' Two input boxes are answered in order: the reason, then the passage count 3. The queue
        ' must end empty, proving both were asked.
        Dim Respuestas As New Queue(Of String)({"Avería del torno", "3"})
        Vigia.Responder = Function(Ventana)
                              Dim Caja As TextBox = Ventana.Controls.OfType(Of TextBox).First
                              Caja.Text = Respuestas.Dequeue
                              Ventana.DialogResult = DialogResult.OK
                              Return True
                          End Function
        Principal.btnEntradaManual.PerformClick()
        Assert.Empty(Respuestas)
        Assert.Equal("Avería del torno", Consultar("Select Descripcion from Eventos where Tipo=99 and IdDispositivo='MANUAL' and CodTerminal=1"))
        Assert.Equal(3L, Consultar("Select count(*) from Fichajes where CodTerminal=1 and CodLector=1 and Entrada=1 and IdDispositivo='MANUAL'"))
        ' The default checkpoint's terminal type and its reader's access type go with each passage.
        Assert.Equal(3L, Consultar("Select count(*) from Fichajes where TipoTerminal=13 and TipoAcceso=1 and IdDispositivo='MANUAL'"))
        ' Four rows: the 3 manual passages plus a fourth whose NombrePersonal joins the count and
        ' the reason.
        Assert.Equal(4, Principal.jgVisor.RowCount)
        Assert.Equal("Entrada", Celda(0, "Lector"))
        Assert.Equal("3 : Avería del torno", Celda(3, "NombrePersonal"))
        Assert.Equal("El proceso de entrada/salida manual ha concluido correctamente", Principal.lblEstado.Text)
    End Sub

    <Fact>
    Public Sub Seguimiento_ListaLosDeDentroYReiniciaLosMarcados()
        ' Two people are inside on accesses 10 and 11. The answer unticks 11, so the reset moves
        ' only 10, to state 2, and the list drops from 2 rows to 1.
        Principal = Arrancar({"INSERT INTO Accesos VALUES (10,'Ana García - 1001','')", "INSERT INTO Accesos VALUES (11,'Luis Pérez - 1002','')",
                              "INSERT INTO AccesosEstado VALUES (10,date('now','localtime') || ' 00:00:00',1,1001,1,datetime('now','localtime'),NULL)",
                              "INSERT INTO AccesosEstado VALUES (11,date('now','localtime') || ' 00:00:00',1,1002,1,datetime('now','localtime'),NULL)"})
        Dim Listados As New List(Of Integer)
        Vigia.Responder = Function(Ventana)
                              Dim Seguimiento As frmSeguimiento = TryCast(Ventana, frmSeguimiento)
                              If Seguimiento Is Nothing Then Return False
                              ' The list is checked only after this activation, which the window
                              ' manager does not raise here.
                              Activar(Seguimiento)
                              Listados.Add(Seguimiento.jgVisor.RowCount)
                              Seguimiento.jgVisor.Rows.Cast(Of DataGridViewRow).First(Function(f) f.Cells("CodAcceso").Value.Equals(11L)).Cells("Sel").Value = False
                              ' The reset opens a message box of its own: click once this answer is over.
                              Seguimiento.BeginInvoke(Sub()
                                                          Seguimiento.btnReset.PerformClick()
                                                          Listados.Add(Seguimiento.jgVisor.RowCount)
                                                          Seguimiento.Close()
                                                      End Sub)
                              Return True
                          End Function
        Principal.btnSeguimiento.PerformClick()
        Assert.Equal({2, 1}, Listados)
        Assert.Contains("Reset AntiPassBack: El proceso ha concluido satisfactoriamente", Vigia.Vistos)
        Assert.Equal(2L, Consultar("Select Estado from AccesosEstado where CodAcceso=10"))
        Assert.Equal(1L, Consultar("Select Estado from AccesosEstado where CodAcceso=11"))
    End Sub

    <Fact>
    Public Sub Cerrar_OcultaEnLaBandejaYMostrarLaDevuelveConSusEstadisticas()
        Principal = Arrancar({}, "General|MostrarEstadisticas=1")
        Teclear(Principal, "1001")
        ' Close hides the form to the tray instead of disposing it. The statistics survive the
        ' trip: after one more refused read, the allowed column still shows 1 (50%).
        Principal.Close()
        Assert.False(Principal.IsDisposed)
        Assert.True(Principal.niTray.Visible)
        Assert.False(Principal.ShowInTaskbar)
        Principal.tsmMostrar.PerformClick()
        Assert.False(Principal.niTray.Visible)
        Assert.True(Principal.ShowInTaskbar)
        Teclear(Principal, "1002")
        Assert.Equal("1 (" & 50.0.ToString("F") & "%)", Principal.fgEstadisticasAcceso(1, 2))
    End Sub

    <Fact>
    Public Sub Historico_PasaLosFichajesAntiguosASuBaseYSporttiaDiceSuEstado()
        ' BBDDHistorico holds just the file name, and the history base is expected in the temp
        ' folder, where BaseNueva puts the access database.
        Dim Historico As String = "historico.mdb"
        File.Delete(Path.Combine(Path.GetTempPath, Historico))
        Principal = Arrancar({"INSERT INTO Parametros VALUES (-1,'General','ControlHistorico','1')", "INSERT INTO Parametros VALUES (-1,'General','DiasHistorico','30')",
                              "INSERT INTO Parametros VALUES (-1,'General','BBDDHistorico','historico.mdb')",
                              "INSERT INTO Parametros VALUES (-1,'Importacion','UrlSporttia','https://sporttia.invalid/api')",
                              "INSERT INTO Fichajes(CodTerminal,CodLector,CodTarjeta,Fecha,Permitido,Entrada) VALUES (1,1,1001,'2020-01-10 09:00:00',1,1)",
                              "INSERT INTO Fichajes(CodTerminal,CodLector,CodTarjeta,Fecha,Permitido,Entrada) VALUES (1,1,1001,datetime('now','localtime'),1,1)"})
        ' The 2020 passage, older than the 30 days set, moves to the history base; today's passage
        ' stays in Fichajes.
        Assert.Equal(1L, Consultar("Select count(*) from Fichajes"))
        Dim ConexionHistorico As IDbConnection = Nothing
        Assert.True(UtilidadesAccesos.AbrirConexion(ConexionHistorico, 0, Path.Combine(Path.GetTempPath, Historico), "", "", ""))
        Assert.Equal("2020-01-10 09:00:00", CDate(UtilidadesAccesos.EjecutarConsultaPrimeraColumna(ConexionHistorico, 0, "Select Fecha from Fichajes")).ToString("yyyy-MM-dd HH:mm:ss"))
        UtilidadesAccesos.CerrarConexion(ConexionHistorico, True, "")
        ' The .invalid host never resolves, so the label must show the service as unavailable.
        Assert.True(Principal.lblSporttia.Visible)
        Assert.Equal("Sporttia no disponible", Principal.lblSporttia.Text)
    End Sub

End Class
