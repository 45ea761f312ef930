' Stand-in for the maker's ControladorEnlace, the engine that commands the terminals. It opens
' nothing on the network: it works over the access database and reports the states of the links to
' the terminal kinds found in Terminales. What the links report after Iniciar arrives once the call
' has returned (posted to the creator's synchronization context); the other events are raised
' during the call. MarcarTerminalCaido stands for a terminal that stops (or starts again) answering.
Imports JaltaNix.AmAccesos.Declaraciones
Imports JaltaNix.AmAccesos.TiposGenerales

Public Class ControladorEnlace
    Implements IDisposable

    Public Event ActualizarEstado(ByVal Mensaje As String)
    Public Event ActualizarEstadoSporttia(ByVal Estado As String)
    Public Event ComprobarEstadoConexiones(ByVal BBDD As Boolean?, ByVal BBDDPresencia As Boolean?, ByVal PuertoEscucha As Boolean?,
                                           ByVal SSB As Boolean?, ByVal CadTerminalesSSBError As String,
                                           ByVal TX485 As Boolean?, ByVal CadTerminalesTX485Error As String,
                                           ByVal TX485TNET As Boolean?, ByVal CadTerminalesTX485TNETError As String,
                                           ByVal NR As Boolean?, ByVal CadTerminalesNRError As String,
                                           ByVal SyleTia As Boolean?, ByVal CadTerminalesSyleTiaError As String,
                                           ByVal AST3 As Boolean?, ByVal CadTerminalesAST3Error As String,
                                           ByVal CB As Boolean?, ByVal CadTerminalesCBError As String, ByVal Automatico As Boolean)
    Public Event MostrarCodigoBarras(ByVal Codigo As String)
    Public Event RegistrarAcceso(ByVal Autorizado As Boolean, ByVal CodTerminal As Long, ByVal Terminal As String, ByVal CodLector As Long, ByVal Lector As String,
                                 ByVal CodPersonal As Long, ByVal NombrePersonal As String, ByVal Fecha As Date, ByVal RutaFoto As String,
                                 ByVal MotivoRechazo As Integer, ByVal Maestra As Boolean, ByVal Entrada As Boolean)
    Public Event RegistrarEstadisticaConexion(ByVal Terminal As String, ByVal TipoEstadistica As Integer, ByVal Unidades As Long)
    Public Event RegistrarEstadisticaAcceso(ByVal TipoDispositivo As String, ByVal TipoEstadistica As Integer, ByVal Unidades As Long)

    Public Property ParametrosConfig As Parametros

    Private Conexion As IDbConnection
    Private ConexionPresencia As IDbConnection
    Private ErrorPresencia As Boolean
    Private Activo As Boolean
    Private DetalleRechazo As String = String.Empty
    Private Terminales As New DataTable
    Private ReadOnly Caidos As New HashSet(Of Long)
    Private ReadOnly Contexto As Threading.SynchronizationContext = Threading.SynchronizationContext.Current

    Private ReadOnly Property Tipo As Integer
        Get
            Return If(ParametrosConfig Is Nothing, 0, ParametrosConfig.Tipo)
        End Get
    End Property

    Public ReadOnly Property HayLectorCodigoBarrasTeclado As Boolean
        Get
            Return TerminalesDeTipo(TETerminal.RELE_CBTEC).Any
        End Get
    End Property

    ''' <summary>Starts over the open database; False when it is not open.</summary>
    Public Function Iniciar(ByVal Conexion As IDbConnection, ByVal ConexionHistorico As IDbConnection, ByVal ConexionPresencia As IDbConnection, ByVal ErrorPresencia As Boolean) As Boolean
        Me.Conexion = Conexion
        Me.ConexionPresencia = ConexionPresencia
        Me.ErrorPresencia = ErrorPresencia
        Activo = Conexion IsNot Nothing AndAlso Conexion.State = ConnectionState.Open
        If Activo Then
            Terminales = If(ObtenerTablaDatos(Conexion, Tipo, "Select Codigo,Nombre,TipoTerminal from Terminales where Codigo>0", Nothing, ""), New DataTable)
            RaiseEvent ActualizarEstado(String.Format("Controlador iniciado: {0} puntos de control", Terminales.Rows.Count))
        Else
            RaiseEvent ActualizarEstado("No hay conexión con la base de datos")
        End If
        Dim informe As Threading.SendOrPostCallback = Sub(estado)
                                                          For Each fila As DataRow In Terminales.Rows
                                                              RaiseEvent RegistrarEstadisticaConexion(fila("Nombre").ToString, If(Caidos.Contains(CLng(fila("Codigo"))), 1, 0), 1)
                                                          Next
                                                          NotificarEstado(True)
                                                      End Sub
        If Contexto Is Nothing Then informe(Nothing) Else Contexto.Post(informe, Nothing)
        Return Activo
    End Function

    Public Sub Parar(ByVal Forzar As Boolean)
        Activo = False
        RaiseEvent ActualizarEstado("Controlador parado")
    End Sub

    ''' <summary>Reports the state of the database and of each link.</summary>
    Public Sub VerificarEstado(ByVal Automatico As Boolean, ByVal Forzar As Boolean)
        NotificarEstado(Automatico)
    End Sub

    ''' <summary>A terminal stops (Caido True) or starts again answering its link.</summary>
    Public Sub MarcarTerminalCaido(ByVal CodTerminal As Long, ByVal Caido As Boolean)
        If Caido Then Caidos.Add(CodTerminal) Else Caidos.Remove(CodTerminal)
        For Each fila As DataRow In Terminales.Select("Codigo=" & CodTerminal)
            RaiseEvent RegistrarEstadisticaConexion(fila("Nombre").ToString, If(Caido, 1, 3), 1)
        Next
        NotificarEstado(True)
    End Sub

    Private Sub NotificarEstado(ByVal Automatico As Boolean)
        Dim bbdd As Boolean = Conexion IsNot Nothing AndAlso Conexion.State = ConnectionState.Open
        Dim presencia As Boolean? = Nothing
        If ConexionPresencia IsNot Nothing OrElse ErrorPresencia Then presencia = Not ErrorPresencia AndAlso ConexionPresencia IsNot Nothing AndAlso ConexionPresencia.State = ConnectionState.Open
        Dim ssb, tx485, syletia, cb As Boolean?
        Dim errSsb As String = String.Empty, errTx485 As String = String.Empty, errSyleTia As String = String.Empty, errCb As String = String.Empty
        EstadoEnlace(TETerminal.RELE_SSBIO, ssb, errSsb)
        EstadoEnlace(TETerminal.RELE_TX485, tx485, errTx485)
        EstadoEnlace(TETerminal.RELE_SyleTia2, syletia, errSyleTia)
        EstadoEnlace(TETerminal.RELE_RS232, cb, errCb)
        RaiseEvent ComprobarEstadoConexiones(bbdd, presencia, Activo, ssb, errSsb, tx485, errTx485, Nothing, String.Empty, Nothing, String.Empty,
                                             syletia, errSyleTia, Nothing, String.Empty, cb, errCb, Automatico)
    End Sub

    ''' <summary>A link is reported only when terminals of its kind exist: False, listing them, when any is down.</summary>
    Private Sub EstadoEnlace(ByVal Clase As TETerminal, ByRef Estado As Boolean?, ByRef TerminalesError As String)
        Dim lista As List(Of DataRow) = TerminalesDeTipo(Clase).ToList
        If lista.Count = 0 Then Exit Sub
        Dim sinRespuesta As List(Of String) = lista.Where(Function(f) Caidos.Contains(CLng(f("Codigo")))).Select(Function(f) f("Nombre").ToString).ToList
        Estado = Activo AndAlso sinRespuesta.Count = 0
        TerminalesError = String.Join(Environment.NewLine, sinRespuesta)
    End Sub

    Private Function TerminalesDeTipo(ByVal Clase As TETerminal) As IEnumerable(Of DataRow)
        Return Terminales.Rows.Cast(Of DataRow).Where(Function(f) Not IsDBNull(f("TipoTerminal")) AndAlso CInt(f("TipoTerminal")) = Clase)
    End Function

    Public Function ObtenerDetalleMotivoRechazo() As String
        Return DetalleRechazo
    End Function

    ''' <summary>A code read by the keyboard barcode reader: checked against Tarjetas and recorded.</summary>
    Public Sub ProcesarCodigoBarrasTeclado(ByVal Codigo As String, ByVal Fecha As Date)
        RaiseEvent MostrarCodigoBarras(Codigo)
        Dim codTarjeta As Long = 0
        Long.TryParse(Codigo.Trim, codTarjeta)
        Dim tarjeta As DataTable = ObtenerTablaDatos(Conexion, Tipo, "Select Activa,FechaCaducidad,Maestra from Tarjetas where Codigo=@Codigo", New Dictionary(Of String, Object) From {{"@Codigo", codTarjeta}}, "")
        Dim motivo As eMotivoRechazo = eMotivoRechazo.NINGUNO
        Dim maestra As Boolean = False
        If tarjeta Is Nothing OrElse tarjeta.Rows.Count = 0 Then
            motivo = eMotivoRechazo.NO_ENCONTRADA
        Else
            Dim fila As DataRow = tarjeta.Rows(0)
            maestra = Not IsDBNull(fila("Maestra")) AndAlso CInt(fila("Maestra")) <> 0
            If Not IsDBNull(fila("Activa")) AndAlso CInt(fila("Activa")) = 0 Then
                motivo = eMotivoRechazo.NO_AUTORIZADO
            ElseIf Not IsDBNull(fila("FechaCaducidad")) AndAlso CDate(fila("FechaCaducidad")) < Fecha Then
                motivo = eMotivoRechazo.FUERA_DE_FECHA
            End If
        End If
        DetalleRechazo = Codigo.Trim
        Dim lector As DataRow = Nothing
        Dim terminal As DataRow = TerminalesDeTipo(TETerminal.RELE_CBTEC).FirstOrDefault
        Dim codTerminal As Long = If(terminal Is Nothing, 0, CLng(terminal("Codigo")))
        Dim lectores As DataTable = ObtenerTablaDatos(Conexion, Tipo, "Select CodLector from Lectores where CodTerminal=@CodTerminal", New Dictionary(Of String, Object) From {{"@CodTerminal", codTerminal}}, "")
        Dim codLector As Long = If(lectores Is Nothing OrElse lectores.Rows.Count = 0, 0, CLng(lectores.Rows(0)(0)))
        GrabarFichaje(codTerminal, codLector, Codigo.Trim, codTarjeta, Codigo.Trim, "CB", Fecha, motivo = eMotivoRechazo.NINGUNO, 0, motivo,
                      TETerminal.RELE_CBTEC, 0, True, maestra, String.Empty, 0, 0, False, String.Empty, 0, False)
        Dim estadistica As Integer = If(motivo = eMotivoRechazo.NINGUNO, 1, If(motivo = eMotivoRechazo.NO_ENCONTRADA, 3, 2))
        RaiseEvent RegistrarEstadisticaAcceso("CB", estadistica, 1)
        RaiseEvent MostrarCodigoBarras(String.Empty)
    End Sub

    ''' <summary>Writes a passage to Fichajes and reports it with RegistrarAcceso. The last four arguments are not used here.</summary>
    Public Function GrabarFichaje(ByVal CodTerminal As Long, ByVal CodLector As Long, ByVal CodigoTarjeta As String, ByVal CodTarjeta As Long,
                                  ByVal IdDispositivo As String, ByVal TipoDispositivo As String, ByVal Fecha As Date, ByVal Permitido As Boolean,
                                  ByVal TipoAcceso As Byte, ByVal MotivoRechazo As Long, ByVal TipoTerminal As TETerminal, ByVal CodAcceso As Long,
                                  ByVal Entrada As Boolean, ByVal Maestra As Boolean, ByVal RutaFoto As String, ByVal CodPersonal As Long,
                                  ByVal CodTramo As Long, ByVal Opcion1 As Boolean, ByVal Texto2 As String, ByVal Valor3 As Long, ByVal Opcion4 As Boolean) As Boolean
        Dim valores As New Dictionary(Of String, Object)
        valores("@CodTerminal") = CodTerminal
        valores("@CodLector") = CodLector
        valores("@CodTarjeta") = CodTarjeta
        valores("@IdDispositivo") = IdDispositivo
        valores("@TipoDispositivo") = TipoDispositivo
        valores("@Fecha") = ValorFecha(Fecha)
        valores("@Permitido") = If(Permitido, 1, 0)
        valores("@TipoAcceso") = TipoAcceso
        valores("@TipoTerminal") = CInt(TipoTerminal)
        valores("@MotivoRechazo") = MotivoRechazo
        valores("@Entrada") = If(Entrada, 1, 0)
        If EjecutarConsultaSinResultados(Conexion, Tipo, "INSERT INTO Fichajes(CodTerminal,CodLector,CodTarjeta,IdDispositivo,TipoDispositivo,Fecha,Permitido,TipoAcceso,TipoTerminal,MotivoRechazo,Entrada) " &
                                         "VALUES(@CodTerminal,@CodLector,@CodTarjeta,@IdDispositivo,@TipoDispositivo,@Fecha,@Permitido,@TipoAcceso,@TipoTerminal,@MotivoRechazo,@Entrada)", valores, "", 0) <> 1 Then
            Return False
        End If
        Dim nombreTerminal As Object = EjecutarConsultaPrimeraColumna(Conexion, Tipo, "Select Nombre from Terminales where Codigo=@CodTerminal", valores)
        Dim nombreLector As Object = EjecutarConsultaPrimeraColumna(Conexion, Tipo, "Select Descripcion from Lectores where CodTerminal=@CodTerminal and CodLector=@CodLector", valores)
        Dim persona As DataTable = ObtenerTablaDatos(Conexion, Tipo, "Select CodPersonal,Descripcion from Tarjetas where Codigo=@CodTarjeta", valores, "")
        Dim nombrePersonal As String = String.Empty
        If persona IsNot Nothing AndAlso persona.Rows.Count > 0 AndAlso CodTarjeta <> 0 Then
            If Not IsDBNull(persona.Rows(0)("CodPersonal")) Then CodPersonal = CLng(persona.Rows(0)("CodPersonal"))
            nombrePersonal = persona.Rows(0)("Descripcion").ToString
        End If
        RaiseEvent RegistrarAcceso(Permitido, CodTerminal, If(nombreTerminal, "").ToString, CodLector, If(nombreLector, "").ToString,
                                   CodPersonal, nombrePersonal, Fecha, RutaFoto, CInt(MotivoRechazo), Maestra, Entrada)
        Return True
    End Function

    ''' <summary>A relay button: the request (type, terminal;address) would go to the terminal.</summary>
    Public Sub ProcesarPeticion(ByVal Peticion As String)
        Dim tipoPeticion As String = Peticion.Substring(0, Math.Min(10, Peticion.Length)).Trim
        Dim destino As String() = Peticion.Substring(Math.Min(10, Peticion.Length)).Split(";"c)
        RaiseEvent ActualizarEstado(String.Format("Petición {0} enviada al punto de control {1} (dirección {2})", tipoPeticion, destino(0), If(destino.Length > 1, destino(1), "")))
    End Sub

    ''' <summary>Counts the active cards that would be sent to the terminals and says so.</summary>
    Public Sub CargarTarjetas(ByVal Modo As Integer)
        Dim tarjetas As Object = EjecutarConsultaPrimeraColumna(Conexion, Tipo, "Select count(*) from Tarjetas where Activa<>0")
        RaiseEvent ActualizarEstado(String.Format("{0} tarjetas preparadas para {1} puntos de control", If(tarjetas, 0), Terminales.Rows.Count))
    End Sub

    ''' <summary>Sporttia is a web service that cannot be reached here: only its state is reported, when it is configured.</summary>
    Public Sub SincronizarSporttia(ByVal Forzar As Boolean)
        If ObtenerValorParametroTexto(Conexion, Tipo, "Importacion", "UrlSporttia", 0) <> String.Empty Then
            RaiseEvent ActualizarEstadoSporttia("no disponible")
        End If
    End Sub

    ''' <summary>Moves the passages older than Dias days from the main database to the history database.</summary>
    Public Sub ProcesarHistoricoBBDD(ByVal BaseDatos As String, ByVal Dias As Integer)
        Dim limite As New Dictionary(Of String, Object)
        limite("@Limite") = ValorFecha(Date.Today.AddDays(-Dias))
        Const Columnas As String = "CodTerminal,CodLector,CodTarjeta,IdDispositivo,TipoDispositivo,Fecha,Permitido,TipoAcceso,TipoTerminal,MotivoRechazo,Entrada"
        Dim movidos As Integer
        If Tipo = 0 Then
            Dim historico As IDbConnection = Nothing
            If Not AbrirConexion(historico, 0, BaseDatos, "", "", "") Then Exit Sub
            Dim antiguos As DataTable = ObtenerTablaDatos(General.oConexion, 0, "Select " & Columnas & " from Fichajes where Fecha<@Limite", limite, "")
            For Each fila As DataRow In antiguos.Rows
                Dim valores As New Dictionary(Of String, Object)
                For Each columna As DataColumn In antiguos.Columns
                    valores("@" & columna.ColumnName) = If(TypeOf fila(columna) Is Date, ValorFecha(CDate(fila(columna))), fila(columna))
                Next
                movidos += EjecutarConsultaSinResultados(historico, 0, "INSERT INTO Fichajes(" & Columnas & ") VALUES(@" & Columnas.Replace(",", ",@") & ")", valores, "", 0)
            Next
            CerrarConexion(historico, True, "")
        Else
            movidos = EjecutarConsultaSinResultados(General.oConexion, 1, "INSERT INTO [" & BaseDatos & "].dbo.Fichajes(" & Columnas & ") Select " & Columnas & " from Fichajes where Fecha<@Limite", limite, "", 0)
        End If
        EjecutarConsultaSinResultados(General.oConexion, Tipo, "DELETE FROM Fichajes where Fecha<@Limite", limite, "", 0)
        RaiseEvent ActualizarEstado(String.Format("{0} fichajes pasados al histórico", movidos))
    End Sub

    ''' <summary>A date as a parameter takes it: the stored text 'yyyy-MM-dd HH:mm:ss' on SQLite (Tipo 0), the date itself on SQL Server.</summary>
    Private Function ValorFecha(ByVal Fecha As Date) As Object
        If Tipo = 0 Then Return Fecha.ToString("yyyy-MM-dd HH:mm:ss")
        Return Fecha
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Activo = False
        Conexion = Nothing
        ConexionPresencia = Nothing
    End Sub

End Class
