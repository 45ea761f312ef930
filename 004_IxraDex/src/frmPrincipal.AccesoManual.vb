' Records manual entries or exits from the main form, for modules that work without a server link,
' and lets a UI event ask the controller link to reload cards. RegistrarAccesoManual finds the
' terminal and reader either from the configured defaults or through lookup selectors. It then
' writes one event through GrabarEvento and one clocking per requested access through
' EnlaceControlador. Database work uses the shared connection General.oConexion and the engine
' code GesParametros.Tipo, which also decides the date literal format. Exceptions are logged with
' RegistrarLog and shown in a dialog only when ModoDepuracion is set.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports JaltaNix.AmAccesos.Declaraciones
Imports JaltaNix.AmAccesos.TiposGenerales
Imports JaltaNix.AmAccesos.UtilidadesAccesos
Imports JaltaNix.AmAccesos.UtilidadesSporttia


Partial Public Class frmPrincipal
  Inherits Form

#Region "Variables y constantes"

  'Variables de enlace:

#End Region

#Region "Métodos privados"

  ''' <summary>
  ''' Entrada chooses between the entry and exit defaults and is passed on to each clocking and to
  ''' the grid line. The method ends early at the motive prompt, when no terminal is chosen, or when
  ''' the count is not a positive number.
  ''' </summary>
  Private Sub RegistrarAccesoManual(ByVal Entrada As Boolean)
    'Registra un acceso manualmente para su posterior envío al servidor (opción que se utiliza en los módulos
    ' sin conexión al servidor
    Dim TipoTerminal As TETerminal
    Dim sql As String
    Dim CodTerminal As Long = 0
    Dim CodLector As Long = 0
    Dim Bucle As Long = 0
    Dim Entradas As String
    Dim FechaEntrada As Date
    Dim NumEntradas As Long
    Dim Motivo As String
    Dim Errores As Long
    Dim NombreTerminal As String
    Dim NombreLector As String
    Dim oConsulta As Object
    Dim ComboAcceso As JaltaNix.Comun.SimuladorCombo.AmCombo
    Dim tipoAcceso As Byte = 0
    Dim Automatico As Boolean = False
    Dim BytTipoTerminal As Byte = 0

    Bucle = 0
    NumEntradas = 0
    Errores = 0
    BytTipoTerminal = 0
    Automatico = False
    sql = String.Empty
    Entradas = String.Empty
    Motivo = String.Empty
    NombreTerminal = String.Empty
    FechaEntrada = Nothing
    NombreLector = String.Empty
    oConsulta = Nothing

    Try
      ComboAcceso = New JaltaNix.Comun.SimuladorCombo.AmCombo

      ' When a motive is required, an empty answer, which is also what a cancelled InputBox
      ' returns, stops the method before anything is written.
      If GesParametros.EntradaSalidaManualMotivo Then
        Motivo = InputBox("Introduzca el motivo", "Especifique le motivo para la Entrada/Salida Manual")

        If String.IsNullOrEmpty(Motivo) Then
          MessageBox.Show("Es necesario especificar un motivo", "Entrada/Salida Manual", MessageBoxButtons.OK, MessageBoxIcon.Warning)
          Exit Sub
        End If
      End If

      ' A default terminal of zero or less leaves CodTerminal at 0, which sends the flow to the
      ' interactive selector below.
      If Entrada Then
        If GesParametros.TerminalEntradaPredeterminada > 0 Then
          CodTerminal = GesParametros.TerminalEntradaPredeterminada
          CodLector = GesParametros.LectorEntradaPredeterminada
        End If
      Else
        If GesParametros.TerminalSalidaPredeterminada > 0 Then
          CodTerminal = GesParametros.TerminalSalidaPredeterminada
          CodLector = GesParametros.LectorSalidaPredeterminada
        End If
      End If
      NombreTerminal = String.Empty
      NombreLector = String.Empty

      If CodTerminal = 0 Then
        'No existe, es primera vez que se inicializa, por lo que debe seleccionar el punto de 
        'control del fichero de datos
        With ComboAcceso
          .Inicializar()
          .CadenaConexion(ObtenerCadenaConexionOLEDB(GesParametros.Tipo, GesParametros.UbicacionAccess, GesParametros.ServidorSql, GesParametros.UsuarioSql, GesParametros.ClaveSql, GesParametros.BBDDSql, FicheroLog))
          .TablaDatos("Terminales")
          .TituloSelector("Buscar Puntos de Control")
          .Campo(1, "Codigo", "Código", 75, GetType(Integer))
          .Campo(2, "Nombre", "Nombre", 350, GetType(String))
          .Campo(3, "TipoAcceso", "TipoAcceso", 0, GetType(Byte))
          .Campo(4, "TipoTerminal", "TipoTerminal", 0, GetType(Byte))
          .CampoSeleccionable(1, "Código")
          .CampoSeleccionable(2, "Nombre")
          .CampoInicial(2)
          .Seleccionar()
        End With
        CodTerminal = 0
        CodLector = 0

        ' If the selector gives nothing parseable, TryParse leaves CodTerminal at 0, and the later
        ' CodTerminal > 0 check skips the whole recording.
        If Long.TryParse(ComboAcceso.Valor(1), CodTerminal) Then
          Byte.TryParse(ComboAcceso.Valor(3), tipoAcceso)
          BytTipoTerminal = 0
          Byte.TryParse(ComboAcceso.Valor(4), BytTipoTerminal)
          TipoTerminal = BytTipoTerminal
          NombreTerminal = ComboAcceso.Valor(2)
          ' A reader is picked only for the listed terminal kinds; for any other byte value
          ' CodLector stays 0.
          Select Case TipoTerminal
            Case TETerminal.PuntoAcceso, TETerminal.MixtoOAINT,
                 TETerminal.MixtoODAT, TETerminal.Bidireccional,
                 TETerminal.TercerasPartes, TETerminal.PuertasCorrederas
              Automatico = True

            Case Else
              Automatico = False

          End Select
        End If

        If Automatico Then
          'Como se considera un dispositivo automático, se selecciona el lector asociado
          sql = "Select CodLector,Descripcion,TipoAcceso " &
                "from Lectores " &
                "where Lectores.CodTerminal=" & CodTerminal
          ' The SQL limits the reader list to readers of the chosen terminal, so the reader code
          ' picked always belongs to that terminal.
          With ComboAcceso
            .Inicializar()
            .CadenaConexion(ObtenerCadenaConexionOLEDB(GesParametros.Tipo, GesParametros.UbicacionAccess, GesParametros.ServidorSql, GesParametros.UsuarioSql, GesParametros.ClaveSql, GesParametros.BBDDSql, ""))
            .Sql(sql)
            .TituloSelector("Buscar Lectores")
            .Campo(1, "CodLector", "Código", 75, GetType(Integer))
            .Campo(2, "Descripcion", "Nombre", 350, GetType(String))
            .Campo(3, "TipoAcceso", "TipoAcceso", 0, GetType(Byte))
            .CampoSeleccionable(1, "Código")
            .CampoSeleccionable(2, "Nombre")
            .CampoInicial(2)
            .Seleccionar()
            .Sql(String.Empty)
          End With

          ' When a reader is picked, its TipoAcceso replaces the one taken from the terminal.
          If Long.TryParse(ComboAcceso.Valor(1), CodLector) Then
            Byte.TryParse(ComboAcceso.Valor(3), tipoAcceso)
            NombreLector = ComboAcceso.Valor(2)
          End If
        End If

      Else
        'Si no chequeamos TerminalSalidaPredeterminada, existen posibilidades
        'de que pueda retornar null, lo que provoca que más adelante CodTerminal, elemento no nullable y a 0
        'en este punto, intente parsear el Code retornado, generando InvalidCastException.
        oConsulta = EjecutarConsultaPrimeraColumna(General.oConexion, GesParametros.Tipo, "Select Nombre from Terminales where Codigo=" & CodTerminal, Nothing, FicheroLog)
        If Not oConsulta Is Nothing Then
          NombreTerminal = oConsulta.ToString
        End If
        oConsulta = EjecutarConsultaPrimeraColumna(General.oConexion, GesParametros.Tipo, "Select Descripcion from Lectores where CodTerminal=" & CodTerminal & " and CodLector=" & CodLector, Nothing, FicheroLog)
        If Not oConsulta Is Nothing Then
          NombreLector = oConsulta.ToString
        End If
        ' The same parameter set serves the terminal query and the reader query below, so both
        ' read the same terminal and reader pair.
        Dim ValoresPunto As New Dictionary(Of String, Object) From {{"@CodTerminal", CodTerminal}, {"@CodLector", CodLector}}
        Dim Punto As DataTable = ObtenerTablaDatos(General.oConexion, GesParametros.Tipo, "Select TipoTerminal,TipoAcceso from Terminales where Codigo=@CodTerminal", ValoresPunto, FicheroLog)
        ' If the terminal row is missing, TipoTerminal and tipoAcceso keep their zero defaults.
        If Punto IsNot Nothing AndAlso Punto.Rows.Count > 0 Then
          Byte.TryParse(Punto.Rows(0)("TipoTerminal").ToString, BytTipoTerminal)
          TipoTerminal = BytTipoTerminal
          Byte.TryParse(Punto.Rows(0)("TipoAcceso").ToString, tipoAcceso)
        End If
        oConsulta = EjecutarConsultaPrimeraColumna(General.oConexion, GesParametros.Tipo, "Select TipoAcceso from Lectores where CodTerminal=@CodTerminal and CodLector=@CodLector", ValoresPunto, FicheroLog)
        ' The reader's access type overrides the terminal's; a DBNull value is skipped so the
        ' terminal value stands.
        If Not oConsulta Is Nothing AndAlso Not IsDBNull(oConsulta) Then
          Byte.TryParse(oConsulta.ToString, tipoAcceso)
        End If

      End If

      If CodTerminal > 0 Then
        Entradas = InputBox("Introduzca el número de accesos", "Entrada/Salida Manual", "1")
        If Long.TryParse(Entradas, NumEntradas) Then
          If NumEntradas > 0 Then
            ' One event of type 99 marks the whole manual batch, whatever the count, and it is
            ' written before the clockings.
            GrabarEvento(CodTerminal, CodLector, 0, "MANUAL", "", Now, 99, Motivo, 0)
            RegistrarLog(IIf(Entrada, "Entrada", "Salida").ToString & " manual!!!. Accesos: " & NumEntradas & ". Terminal: " & CodTerminal & ". Lector " & CodLector, NombreFormulario, "RegistrarAccesoManual")
            FechaEntrada = Now
            ' Each access gets its own one-second offset so the stamps differ: 3 accesses at
            ' 10:00:00 become 10:00:00, 10:00:01 and 10:00:02.
            For Bucle = 0 To NumEntradas - 1
              If Not EnlaceControlador Is Nothing Then
                If Not EnlaceControlador.GrabarFichaje(CodTerminal, CodLector, "", 0, "MANUAL", "", FechaEntrada.AddSeconds(Bucle), True, tipoAcceso, 0, TipoTerminal, 0, Entrada, False, String.Empty, 0, 0, False, String.Empty, 0, False) Then
                  RegistrarLog("No se ha podido grabar el acceso manual " & (Bucle + 1) & " en terminal " & CodTerminal & " y lector " & CodLector, NombreFormulario, "RegistrarAccesoManual")
                  Errores = Errores + 1
                End If
              Else
                ' Without a controller link every access counts as an error, so 3 requested
                ' accesses give Errores = 3 and no grid line is added.
                Errores = Errores + 1
              End If
            Next

            ' The grid line and the success status appear only when every clocking succeeded, and
            ' one failure shows the error dialog instead. The grid text joins the count and the
            ' motive, e.g. "3 : Averia", and is stamped with the current time rather than
            ' FechaEntrada.
            If Errores = 0 Then
              'Añadimos la línea al control
              AñadirLineaAccesos(True, CodTerminal, NombreTerminal, CodLector, NombreLector, 0, NumEntradas & " : " & Motivo, Now, String.Empty, 0, True, Entrada)
              MostrarEstadoSubproceso("El proceso de entrada/salida manual ha concluido correctamente")
            Else
              MessageBox.Show("Se han producido errores durante la entrada/salida manual", "Atención!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

          End If
        Else
          MessageBox.Show("No ha especificado el número de accesos", "Atención!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

      Else
        MessageBox.Show("El número de accesos debe ser un valor numérico", "Atención!!!", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If

    Catch ex As Exception
      ' Exceptions always go to the log, but the dialog appears only in debug mode.
      If ModoDepuracion Then ProcesarError(ex.Message, NombreFormulario, "RegistrarAccesoManual", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
      RegistrarLog(ex.Message, NombreFormulario, "RegistrarAccesoManual")
    Finally
      ComboAcceso = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Inserts one row into Eventos with Resuelto fixed at 1, building the SQL by concatenation.
  ''' Single quotes in text values are doubled so they stay inside their literals, e.g. O'Neil
  ''' becomes O''Neil.
  ''' </summary>
  Private Function GrabarEvento(ByVal CodTerminal As Long, ByVal CodLector As Long, ByVal CodTarjeta As Long, ByVal IdDispositivo As String, ByVal TipoDispositivo As String, ByVal Fecha As Date, ByVal Tipo As Byte, ByVal Descripcion As String, ByVal CodAcceso As Long) As Boolean
    Dim Sql As System.Text.StringBuilder = Nothing
    Dim Errores As Long = 0
    Dim Filas As Integer = 0

    Errores = 0

    Try
      Sql = New System.Text.StringBuilder
      Sql.Length = 0

      Sql.Append("INSERT INTO Eventos(CodTerminal,CodLector,CodTarjeta,IdDispositivo,TipoDispositivo,Fecha,Tipo,Descripcion,Resuelto,CodAcceso) VALUES(")
      Sql.Append(CodTerminal)
      Sql.Append(",")
      Sql.Append(CodLector)
      Sql.Append(",")
      Sql.Append(CodTarjeta)
      Sql.Append(",'")
      Sql.Append(Replace(IdDispositivo, "'", "''"))
      Sql.Append("','")
      Sql.Append(Replace(TipoDispositivo, "'", "''"))
      Sql.Append("',")
      ' Engine 0 gets a month-first date between # signs, the Access date literal form; engine 1
      ' gets a quoted day-first string.
      Select Case GesParametros.Tipo
        Case 0
          Sql.Append("#" & Fecha.ToString("MM/dd/yyyy HH:mm:ss") & "#")
        Case 1
          Sql.Append("'" & Fecha.ToString("dd/MM/yyyy HH:mm:ss") & "'")
      End Select
      Sql.Append(",")
      Sql.Append(Tipo)
      Sql.Append(",'")
      Sql.Append(Replace(Descripcion, "'", "''"))
      Sql.Append("',")
      Sql.Append(1)
      Sql.Append(",")
      Sql.Append(CodAcceso)
      Sql.Append(")")

      ' Zero affected rows counts as a failure and is logged with the event description;
      ' exceptions are logged in the same way.
      Filas = EjecutarConsultaSinResultados(General.oConexion, GesParametros.Tipo, Sql.ToString, Nothing, "", 0)
      If Filas = 0 Then
        Errores = Errores + 1
        RegistrarLog("El evento " & Descripcion & " no se pudo grabar", NombreFormulario, "GrabarEvento")

      End If

    Catch ex As Exception
      If ModoDepuracion Then ProcesarError(ex.Message, NombreFormulario, "GrabarEvento", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
      RegistrarLog(ex.Message, NombreFormulario, "GrabarEvento")
    Finally
      Sql = Nothing
    End Try
  End Function

  ''' <summary>
  ''' Has an event handler signature so it can be wired to a UI event. It asks the controller link
  ''' to reload cards with argument 0 and does nothing when no link exists.
  ''' </summary>
  Private Sub ActualizarCSVTarjetas(ByVal sender As Object, ByVal e As EventArgs)
    Try
      If Not EnlaceControlador Is Nothing Then
        EnlaceControlador.CargarTarjetas(0)
      End If
    Catch ex As Exception
      If ModoDepuracion Then ProcesarError(ex.Message, NombreFormulario, "ActualizarCSVTarjetas", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
      RegistrarLog(ex.Message, NombreFormulario, "ActualizarCSVTarjetas")
    End Try
  End Sub

#End Region

 End Class
