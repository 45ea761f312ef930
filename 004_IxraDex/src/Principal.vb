' Provides the application's entry point and two shared helpers. One helper appends a tagged line
' to a daily log file, and the other turns a rejection reason into its localized text. Main
' registers an unhandled-exception hook before it starts the main form. That hook, like the error
' path of the text lookup, writes through RegistrarLog, which swallows its own failures so that
' logging cannot raise a second exception.
Imports JaltaNix.AmAccesos

Module Funciones

#Region "Constantes y Enumeraciones"

#End Region

#Region "Variables"

#End Region

#Region "Procedimientos"

    ''' <summary>
    ''' Método para grabar un mensaje en el fichero log del acceso
    ''' </summary>
    ''' <param name="Mensaje">Mensaje a grabar en el log</param>
    ''' <param name="Modulo">Módulo</param>
    ''' <param name="Proceso">Proceso</param>
    ''' <remarks></remarks>
    Public Sub RegistrarLog(ByVal Mensaje As String, ByVal Modulo As String, ByVal Proceso As String)

        Dim sFichero As String = String.Empty
        Dim iProceso As Integer = 0

        Try
            ' The process id is read before the path is chosen because it appears both in the
            ' per-process file name and in every logged line.
            iProceso = Process.GetCurrentProcess().Id
            ' If DepuracionProcesos.txt exists beside the assembly, each process gets its own log
            ' file per day; without it, all processes share one daily file.
            If IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "DepuracionProcesos.txt")) Then
                ' For process 4120 the name becomes AccControlador_log_4120_ followed by the
                ' yyyy_MM_dd stamp and .txt, inside the LOG folder next to the assembly.
                sFichero = IO.Path.Combine(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "LOG", "AccControlador_log_" & iProceso.ToString & "_" & Now.ToString("yyyy_MM_dd") & ".txt")
            Else
                sFichero = IO.Path.Combine(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "LOG", "AccControlador_log_" & Now.ToString("yyyy_MM_dd") & ".txt")
            End If

            ' Each line is prefixed Modulo/Proceso/pid and a tab, for example
            ' Main/UnhandledException/4120 followed by a tab and the message.
            UtilidadesAccesos.RegistrarLogFichero(sFichero, Modulo & "/" & Proceso & "/" & iProceso.ToString & vbTab & Mensaje)
        Catch ex As Exception
            ' Any failure while building the path or writing the line is discarded, so callers
            ' that log from inside their own catch blocks are never interrupted.
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Método para obtener un texto descriptivo del Motivo de Rechazo de un acceso a partir del Enum de motivos de Rechazo
    ''' </summary>
    ''' <param name="Motivo">Enum eMotivoRechazo asociado al motivo a consultar</param>
    ''' <remarks></remarks>
    Public Function ObtenerTextoMotivoRechazo(ByVal Motivo As Declaraciones.eMotivoRechazo) As String

        ' Starts empty, so unmapped reasons and any failure during the lookup both return an empty
        ' string.
        Dim sRet As String = String.Empty

        Try

            Select Case Motivo
                Case Declaraciones.eMotivoRechazo.FUERA_DE_FECHA
                    sRet = TextosIdioma.MSG_ACCESO_FUERA_FECHA
                Case Declaraciones.eMotivoRechazo.NO_ENCONTRADA
                    sRet = TextosIdioma.MSG_ACCESO_NO_ENCONTRADA
                Case Declaraciones.eMotivoRechazo.NO_AUTORIZADO
                    sRet = TextosIdioma.MSG_ACCESO_NO_AUTORIZADO
                ' Shares the out-of-date text with FUERA_DE_FECHA rather than using a message of
                ' its own.
                Case Declaraciones.eMotivoRechazo.FUERA_DE_ALTA_VIAJE
                    sRet = TextosIdioma.MSG_ACCESO_FUERA_FECHA
                Case Declaraciones.eMotivoRechazo.MAXIMO_ENTRADAS
                    sRet = TextosIdioma.MSG_ACCESO_MAX_ENTRADAS
                Case Declaraciones.eMotivoRechazo.MAXIMO_TIEMPO
                    sRet = TextosIdioma.MSG_ACCESO_MAX_TIEMPO
                Case Declaraciones.eMotivoRechazo.NO_MARGEN
                    sRet = TextosIdioma.MSG_ACCESO_MARGEN
                Case Declaraciones.eMotivoRechazo.DIA_NO_PERMITIDO
                    sRet = TextosIdioma.MSG_ACCESO_DIA_SEMANA
                Case Declaraciones.eMotivoRechazo.DUPLICADO
                    sRet = TextosIdioma.MSG_ACCESO_ENTRADA_DUPLICADA
                Case Declaraciones.eMotivoRechazo.NO_ENTRADA
                    sRet = TextosIdioma.MSG_ACCESO_NO_ENTRADA
                Case Declaraciones.eMotivoRechazo.VERIFICACION_EXTERIOR
                    sRet = TextosIdioma.MSG_ACCESO_EXTERIOR_OBLIGATORIO
                Case Declaraciones.eMotivoRechazo.HUELLA_NO_REGISTRADA
                    sRet = TextosIdioma.MSG_ACCESO_HUELLA_NO_REGISTRADA
                Case Declaraciones.eMotivoRechazo.HUELLA_NO_DETECTADA
                    sRet = TextosIdioma.MSG_ACCESO_HUELLA_NO_DETECTADA
                Case Else
                    Exit Select
            End Select

        Catch ex As Exception
            ' The error dialog appears only in debug mode; the log entry below is written either
            ' way.
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, "Funciones", "ObtenerTextoMotivoRechazo", MessageBoxButtons.OK, MessageBoxIcon.Error, False, False)
            End If
            RegistrarLog(ex.Message, "Funciones", "ObtenerTextoMotivoRechazo")
        End Try

        Return sRet

    End Function

#End Region

End Module

Module Principal

    <STAThread()>
    Public Sub main()
        Dim dominio As AppDomain = AppDomain.CurrentDomain
        ' Hooked before Application.Run so that exceptions not caught anywhere else are still
        ' written to the log.
        AddHandler dominio.UnhandledException, AddressOf RegistrarExcepcionNoControlada

        Try
            ' Blocks until the main form closes; an exception escaping the form is shown to the
            ' user here rather than logged.
            Application.Run(New frmPrincipal())
        Catch ex As Exception
            MessageBox.Show("Error no controlado: " & ex.Message)
        End Try
    End Sub

    Public Sub RegistrarExcepcionNoControlada(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
        ' Only the exception's message is logged, under module Main and process
        ' UnhandledException, without its stack trace.
        Dim e As Exception = DirectCast(args.ExceptionObject, Exception)
        Funciones.RegistrarLog(e.Message, "Main", "UnhandledException")
    End Sub

End Module
