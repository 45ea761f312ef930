' Stand-in for the maker's JaltaNix.AmAccesos.Parametros: the controller's settings, read from
' controlador.ini (the keys that the configuration form writes; SQL users and passwords decrypted).
Imports JaltaNix.Utilidades.Cripto
Imports JaltaNix.Utilidades.Sistema

Public Class Parametros

    ''' <summary>Key phrase of the encrypted keys; the configuration form encrypts with the same one.</summary>
    Private Const CLAVE As String = "CLAVE_PLACEHOLDER"

    ' [Ubicacion]
    Public Property Tipo As Integer
    Public Property UbicacionAccess As String = String.Empty
    Public Property ServidorSql As String = String.Empty
    Public Property UsuarioSql As String = String.Empty
    Public Property ClaveSql As String = String.Empty
    Public Property BBDDSql As String = String.Empty
    ' [General]
    Public Property MargenConfianza As Integer
    Public Property AntiPassbackMaestras As Boolean
    Public Property UsarTCP As Integer
    Public Property PuertoTCP As Integer
    Public Property MostrarPuntosControl As Integer
    Public Property MostrarEstadisticas As Integer
    Public Property ModoVisor As Integer
    Public Property IntervaloModoVisor As Integer
    Public Property AccesoExteriorObligatorio As Integer
    Public Property AccesoExteriorObligatorioMaestras As Integer
    Public Property PuntosControl As String = String.Empty
    Public Property TarjetaObligatoria As Integer
    Public Property ExportacionFichajes As Integer
    Public Property EntradaSalidaManual As Boolean
    Public Property EntradaSalidaManualMotivo As Boolean
    Public Property TerminalEntradaPredeterminada As Long
    Public Property LectorEntradaPredeterminada As Long
    Public Property TerminalSalidaPredeterminada As Long
    Public Property LectorSalidaPredeterminada As Long
    ' [SSB], [LipSoft], [UHF]
    Public Property IntervaloSSB As Integer
    Public Property IntervaloAltaSSB As Integer
    Public Property IntervaloLipsoft As Integer
    Public Property IntervaloUHF As Integer
    ' [Dimensiones]
    Public Property IncluirMaestrasControlAforo As Integer
    Public Property SincroAutoMaestras As Integer
    Public Property PersonalizarColumnas As Integer
    Public Property UsarColumnaAutorizado As Integer
    Public Property UsarColumnaEntSalida As Integer
    Public Property UsarColumnaFecha As Integer
    Public Property UsarColumnaFoto As Integer
    Public Property UsarColumnaHora As Integer
    Public Property UsarColumnaLector As Integer
    Public Property UsarColumnaPersonal As Integer
    Public Property UsarColumnaTerminal As Integer
    Public Property UsarColumnaDetalle As Integer
    Public Property AltoFila As Integer
    Public Property TamaFuente As Integer
    Public Property Alto As Integer
    Public Property Ancho As Integer
    Public Property AnchoColumnaAutorizado As Integer
    Public Property AnchoColumnaFoto As Integer
    Public Property AnchoColumnaPersonal As Integer
    Public Property AnchoColumnaTerminal As Integer
    Public Property AnchoColumnaLector As Integer
    Public Property AnchoColumnaFecha As Integer
    Public Property AnchoColumnaHora As Integer
    Public Property AnchoColumnaEntSalida As Integer
    Public Property AnchoColumnaDetalle As Integer
    ' [ServicioWindows]
    Public Property UbicacionSW As String = String.Empty
    Public Property VersionSW As Integer
    ' [Presencia]
    Public Property UsarAMPresencia As Integer
    Public Property UbicacionAccessPresencia As String = String.Empty
    Public Property ServidorSQLPresencia As String = String.Empty
    Public Property UsuarioSQLPresencia As String = String.Empty
    Public Property ClaveSQLPresencia As String = String.Empty
    Public Property BaseDatosSQLPresencia As String = String.Empty
    ' [CSVSincroTarjetas]
    Public Property RutaCSVSincroTarjetas As String = String.Empty
    Public Property IntervaloCSVSincroTarjetas As Integer

    ''' <summary>Reads the settings; a missing file or key leaves its default (empty or 0).</summary>
    Public Shared Function RecuperarParametros(ByVal Fichero As String) As Parametros
        Dim p As New Parametros
        Dim ini As New Ini
        Dim texto As Func(Of String, String, String) = Function(s, k) ini.IniRead(Fichero, s, k, String.Empty)
        Dim numero As Func(Of String, String, Integer) = Function(s, k)
                                                              Dim n As Integer = 0
                                                              Integer.TryParse(texto(s, k), n)
                                                              Return n
                                                          End Function
        Dim cifrado As Func(Of String, String, String) = Function(s, k) Descifrar(texto(s, k))

        p.Tipo = numero("Ubicacion", "TipoBaseDatos")
        p.UbicacionAccess = texto("Ubicacion", "UbicacionAccess")
        p.ServidorSql = texto("Ubicacion", "ServidorSql")
        p.UsuarioSql = cifrado("Ubicacion", "UsuarioSql")
        p.ClaveSql = cifrado("Ubicacion", "ClaveSql")
        p.BBDDSql = texto("Ubicacion", "BBDDSql")

        p.MargenConfianza = numero("General", "MargenConfianza")
        p.AntiPassbackMaestras = numero("General", "AntiPassBackMaestras") <> 0
        p.UsarTCP = numero("General", "UsarTCP")
        p.PuertoTCP = numero("General", "PuertoTCP")
        p.MostrarPuntosControl = numero("General", "MostrarPuntosControl")
        p.MostrarEstadisticas = numero("General", "MostrarEstadisticas")
        p.ModoVisor = numero("General", "ModoVisor")
        p.IntervaloModoVisor = numero("General", "IntervaloModoVisor")
        p.AccesoExteriorObligatorio = numero("General", "AccesoExteriorObligatorio")
        p.AccesoExteriorObligatorioMaestras = numero("General", "AccesoExteriorObligatorioMaestras")
        p.PuntosControl = texto("General", "PuntosControl")
        p.TarjetaObligatoria = numero("General", "TarjetaObligatoria")
        p.ExportacionFichajes = numero("General", "ExportacionFichajes")
        p.EntradaSalidaManual = numero("General", "EntradaSalidaManual") <> 0
        p.EntradaSalidaManualMotivo = numero("General", "EntradaSalidaManualMotivo") <> 0
        p.TerminalEntradaPredeterminada = numero("General", "TerminalEntradaPredeterminada")
        p.LectorEntradaPredeterminada = numero("General", "LectorEntradaPredeterminada")
        p.TerminalSalidaPredeterminada = numero("General", "TerminalSalidaPredeterminada")
        p.LectorSalidaPredeterminada = numero("General", "LectorSalidaPredeterminada")

        p.IntervaloSSB = numero("SSB", "IntervaloSSB")
        p.IntervaloAltaSSB = numero("SSB", "IntervaloAltaSSB")
        p.IntervaloLipsoft = numero("LipSoft", "IntervaloLipsoft")
        p.IntervaloUHF = numero("UHF", "IntervaloLecturas")

        p.IncluirMaestrasControlAforo = numero("Dimensiones", "IncluirMaestrasControlAforo")
        p.SincroAutoMaestras = numero("Dimensiones", "SincroAutoMaestras")
        p.PersonalizarColumnas = numero("Dimensiones", "PersonalizarColumnas")
        p.UsarColumnaAutorizado = numero("Dimensiones", "UsarColumnaAutorizado")
        p.UsarColumnaEntSalida = numero("Dimensiones", "UsarColumnaEntSalida")
        p.UsarColumnaFecha = numero("Dimensiones", "UsarColumnaFecha")
        p.UsarColumnaFoto = numero("Dimensiones", "UsarColumnaFoto")
        p.UsarColumnaHora = numero("Dimensiones", "UsarColumnaHora")
        p.UsarColumnaLector = numero("Dimensiones", "UsarColumnaLector")
        p.UsarColumnaPersonal = numero("Dimensiones", "UsarColumnaPersonal")
        p.UsarColumnaTerminal = numero("Dimensiones", "UsarColumnaTerminal")
        p.UsarColumnaDetalle = numero("Dimensiones", "UsarColumnaDetalle")
        p.AltoFila = numero("Dimensiones", "AltoFila")
        p.TamaFuente = numero("Dimensiones", "TamaFuente")
        p.Alto = numero("Dimensiones", "Alto")
        p.Ancho = numero("Dimensiones", "Ancho")
        p.AnchoColumnaAutorizado = numero("Dimensiones", "AnchoColumnaAutorizado")
        p.AnchoColumnaFoto = numero("Dimensiones", "AnchoColumnaFoto")
        p.AnchoColumnaPersonal = numero("Dimensiones", "AnchoColumnaPersonal")
        p.AnchoColumnaTerminal = numero("Dimensiones", "AnchoColumnaTerminal")
        p.AnchoColumnaLector = numero("Dimensiones", "AnchoColumnaLector")
        p.AnchoColumnaFecha = numero("Dimensiones", "AnchoColumnaFecha")
        p.AnchoColumnaHora = numero("Dimensiones", "AnchoColumnaHora")
        p.AnchoColumnaEntSalida = numero("Dimensiones", "AnchoColumnaEntSalida")
        p.AnchoColumnaDetalle = numero("Dimensiones", "AnchoColumnaDetalle")

        p.UbicacionSW = texto("ServicioWindows", "Ubicacion")
        p.VersionSW = numero("ServicioWindows", "Version")

        p.UsarAMPresencia = numero("Presencia", "UsarAMPresencia")
        p.UbicacionAccessPresencia = texto("Presencia", "UbicacionAccessPresencia")
        p.ServidorSQLPresencia = texto("Presencia", "ServidorSQLPresencia")
        p.UsuarioSQLPresencia = cifrado("Presencia", "UsuarioSQLPresencia")
        p.ClaveSQLPresencia = cifrado("Presencia", "ClaveSQLPresencia")
        p.BaseDatosSQLPresencia = texto("Presencia", "BaseDatosSQLPresencia")

        p.RutaCSVSincroTarjetas = texto("CSVSincroTarjetas", "Ruta")
        p.IntervaloCSVSincroTarjetas = numero("CSVSincroTarjetas", "Intervalo")
        Return p
    End Function

    Private Shared Function Descifrar(ByVal Valor As String) As String
        Try
            Return Criptografia.DescifradoRijndael(Valor, CLAVE)
        Catch ex As Exception
            ' A value that was not written encrypted cannot be used as a credential.
            Return String.Empty
        End Try
    End Function

End Class
