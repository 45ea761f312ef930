' Stand-in for the maker's JaltaNix.AmAccesos.UtilidadesAccesos module: errors, log files and the
' data routines. Tipo 1 is SQL Server (SqlClient); Tipo 0, an Access file, runs on SQLite.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Module UtilidadesAccesos

    ''' <summary>Reports an error: always to the trace, and to the user when mostrar is True.</summary>
    Public Sub ProcesarError(ByVal mensaje As String, ByVal modulo As String, ByVal proceso As String,
                             Optional ByVal botones As MessageBoxButtons = MessageBoxButtons.OK,
                             Optional ByVal icono As MessageBoxIcon = MessageBoxIcon.Error,
                             Optional ByVal mostrar As Boolean = True,
                             Optional ByVal ultimo As Boolean = False)
        Trace.WriteLine(modulo & " - " & proceso & ": " & mensaje)
        If mostrar Then MessageBox.Show(mensaje, modulo & " - " & proceso, botones, icono)
    End Sub

    ''' <summary>Appends a dated line to the log file, creating its folder.</summary>
    Public Sub RegistrarLogFichero(ByVal Fichero As String, ByVal Mensaje As String)
        If String.IsNullOrEmpty(Fichero) Then Exit Sub
        Dim carpeta As String = Path.GetDirectoryName(Fichero)
        If carpeta <> String.Empty AndAlso Not Directory.Exists(carpeta) Then Directory.CreateDirectory(carpeta)
        SyncLock BloqueoLog
            File.AppendAllText(Fichero, Now.ToString("dd/MM/yyyy HH:mm:ss") & vbTab & Mensaje & Environment.NewLine)
        End SyncLock
    End Sub

    Private ReadOnly BloqueoLog As New Object

    ''' <summary>
    ''' Opens the database: Tipo 0 the Access file (a new or empty file gets the schema), Tipo 1 the
    ''' SQL Server database. An open connection is kept. False when it cannot be opened.
    ''' </summary>
    Public Function AbrirConexion(ByRef Conexion As IDbConnection, ByVal Tipo As Integer, ByVal UbicacionAccess As String, ByVal Servidor As String,
                                  ByVal Usuario As String, ByVal Clave As String, Optional ByVal BaseDatos As String = "", Optional ByVal FicheroLog As String = "") As Boolean
        Try
            If Conexion IsNot Nothing AndAlso Conexion.State = ConnectionState.Open Then Return True
            If Conexion IsNot Nothing Then Conexion.Dispose()
            Conexion = Nothing
            Dim nueva As IDbConnection
            If Tipo = 0 Then
                If String.IsNullOrEmpty(UbicacionAccess) Then Throw New ArgumentException("No se ha indicado la base de datos")
                nueva = New SqliteConnection("Data Source=" & UbicacionAccess & ";Version=3")
            Else
                Dim cadena As New SqlConnectionStringBuilder
                cadena.DataSource = Servidor
                cadena.InitialCatalog = BaseDatos
                cadena.UserID = Usuario
                cadena.Password = Clave
                cadena.ConnectTimeout = 5
                nueva = New SqlConnection(cadena.ConnectionString)
            End If
            nueva.Open()
            If Tipo = 0 AndAlso CInt(EjecutarConsultaPrimeraColumna(nueva, 0, "SELECT count(*) FROM sqlite_master")) = 0 Then AplicarEsquema(nueva)
            Conexion = nueva
            Return True
        Catch ex As Exception
            RegistrarLogFichero(FicheroLog, "AbrirConexion: " & ex.Message)
            Return False
        End Try
    End Function

    Private Sub AplicarEsquema(ByVal Conexion As IDbConnection)
        Using lector As New StreamReader(GetType(UtilidadesAccesos).Assembly.GetManifestResourceStream("EsquemaAccesos.sql"))
            Using comando As IDbCommand = Conexion.CreateCommand
                comando.CommandText = lector.ReadToEnd
                comando.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub CerrarConexion(ByRef Conexion As IDbConnection, ByVal LiberarMemoria As Boolean, ByVal FicheroLog As String)
        Try
            If Conexion Is Nothing Then Exit Sub
            Conexion.Close()
            If LiberarMemoria Then
                Conexion.Dispose()
                Conexion = Nothing
            End If
        Catch ex As Exception
            RegistrarLogFichero(FicheroLog, "CerrarConexion: " & ex.Message)
        End Try
    End Sub

    ''' <summary>Runs a query and returns its rows, or Nothing when it fails.</summary>
    Public Function ObtenerTablaDatos(ByVal Conexion As IDbConnection, ByVal Tipo As Integer, ByVal Sql As String, ByVal Parametros As Object, ByVal FicheroLog As String) As DataTable
        Try
            Using comando As IDbCommand = CrearComando(Conexion, Tipo, Sql, Parametros), lector As IDataReader = comando.ExecuteReader
                Dim tabla As New DataTable
                For i As Integer = 0 To lector.FieldCount - 1
                    Dim nombre As String = lector.GetName(i)
                    Do While tabla.Columns.Contains(nombre)
                        nombre &= "1"
                    Loop
                    tabla.Columns.Add(nombre, GetType(Object))
                Next
                Dim valores(lector.FieldCount - 1) As Object
                Do While lector.Read
                    lector.GetValues(valores)
                    tabla.Rows.Add(valores)
                Loop
                Return tabla
            End Using
        Catch ex As Exception
            RegistrarLogFichero(FicheroLog, "ObtenerTablaDatos: " & ex.Message & " (" & Sql & ")")
            Return Nothing
        End Try
    End Function

    ''' <summary>First column of the first row; Nothing when there is none or the query fails.</summary>
    Public Function EjecutarConsultaPrimeraColumna(ByVal Conexion As IDbConnection, ByVal Tipo As Integer, ByVal Sql As String, Optional ByVal Parametros As Object = Nothing, Optional ByVal FicheroLog As String = "") As Object
        Try
            Using comando As IDbCommand = CrearComando(Conexion, Tipo, Sql, Parametros)
                Dim valor As Object = comando.ExecuteScalar
                If IsDBNull(valor) Then Return Nothing
                Return valor
            End Using
        Catch ex As Exception
            RegistrarLogFichero(FicheroLog, "EjecutarConsultaPrimeraColumna: " & ex.Message & " (" & Sql & ")")
            Return Nothing
        End Try
    End Function

    ''' <summary>Runs a statement, retrying up to Reintentos more times; returns the rows affected (0 on failure).</summary>
    Public Function EjecutarConsultaSinResultados(ByVal Conexion As IDbConnection, ByVal Tipo As Integer, ByVal Sql As String, ByVal Parametros As Object, ByVal FicheroLog As String, ByVal Reintentos As Integer) As Integer
        For intento As Integer = 0 To Math.Max(0, Reintentos)
            Try
                Using comando As IDbCommand = CrearComando(Conexion, Tipo, Sql, Parametros)
                    Return comando.ExecuteNonQuery
                End Using
            Catch ex As Exception
                RegistrarLogFichero(FicheroLog, "EjecutarConsultaSinResultados: " & ex.Message & " (" & Sql & ")")
            End Try
        Next
        Return 0
    End Function

    ''' <summary>Numeric value of a parameter of the Parametros table (0 when missing).</summary>
    Public Function ObtenerValorParametroNumero(ByVal Conexion As IDbConnection, ByVal Tipo As Integer, ByVal Seccion As String, ByVal Clave As String, ByVal Empresa As Long) As Double
        Dim valor As Double = 0
        Double.TryParse(ObtenerValorParametroTexto(Conexion, Tipo, Seccion, Clave, Empresa), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, valor)
        Return valor
    End Function

    ''' <summary>Text of a parameter: the company's own row, else the shared row (CodEmpresa -1); "" when missing.</summary>
    Public Function ObtenerValorParametroTexto(ByVal Conexion As IDbConnection, ByVal Tipo As Integer, ByVal Seccion As String, ByVal Clave As String, ByVal Empresa As Long) As String
        Dim parametros As New Dictionary(Of String, Object)
        parametros("@Seccion") = Seccion
        parametros("@Clave") = Clave
        parametros("@Empresa") = Empresa
        Dim valor As Object = EjecutarConsultaPrimeraColumna(Conexion, Tipo, "SELECT Valor FROM Parametros WHERE Seccion=@Seccion AND Clave=@Clave AND (CodEmpresa=@Empresa OR CodEmpresa=-1) ORDER BY CodEmpresa DESC", parametros)
        Return If(valor Is Nothing, String.Empty, valor.ToString)
    End Function

    ''' <summary>OLE DB connection string of the database, as the record pickers take it.</summary>
    Public Function ObtenerCadenaConexionOLEDB(ByVal Tipo As Integer, ByVal UbicacionAccess As String, ByVal Servidor As String, ByVal Usuario As String,
                                               ByVal Clave As String, ByVal BaseDatos As String, Optional ByVal FicheroLog As String = "") As String
        If Tipo = 0 Then Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & UbicacionAccess
        Return String.Format("Provider=SQLOLEDB;Data Source={0};Initial Catalog={1};User ID={2};Password={3}", Servidor, BaseDatos, Usuario, Clave)
    End Function

    ''' <summary>Shows the message as a tool tip at the mouse for Duracion milliseconds; an empty message hides it.</summary>
    Public Sub MostrarErrorToolTipText(ByVal SuperTip As Janus.Windows.Common.JanusSuperTip, ByVal Mensaje As String, ByVal Duracion As Integer)
        Dim formulario As Form = If(Form.ActiveForm, Application.OpenForms.Cast(Of Form).LastOrDefault)
        If formulario Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(Mensaje) Then
            AvisoToolTip.Hide(formulario)
        Else
            AvisoToolTip.ToolTipIcon = ToolTipIcon.Warning
            AvisoToolTip.Show(Mensaje, formulario, formulario.PointToClient(Cursor.Position), Duracion)
        End If
    End Sub

    Public ReadOnly AvisoToolTip As New ToolTip

    ''' <summary>The date that stands for "no date": 1/1/1900 on SQL Server, the empty VB date otherwise.</summary>
    Public Function FechaVaciaVB(ByVal SqlServer As Boolean) As Date
        If SqlServer Then Return New Date(1900, 1, 1)
        Return Date.MinValue
    End Function

    Private Function CrearComando(ByVal Conexion As IDbConnection, ByVal Tipo As Integer, ByVal Sql As String, ByVal Parametros As Object) As IDbCommand
        Dim comando As IDbCommand = Conexion.CreateCommand
        comando.CommandText = If(Tipo = 0, TraducirFechasAccess(Sql), Sql)
        Dim lista As IDictionary = TryCast(Parametros, IDictionary)
        If lista IsNot Nothing Then
            For Each nombre As Object In lista.Keys
                Dim parametro As IDbDataParameter = comando.CreateParameter
                parametro.ParameterName = nombre.ToString
                parametro.Value = If(lista(nombre), DBNull.Value)
                comando.Parameters.Add(parametro)
            Next
        End If
        Return comando
    End Function

    Private ReadOnly FechaAccess As New Regex("#(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2}))?)?#")

    ''' <summary>Turns Access date literals (#MM/dd/yyyy hh:mm:ss#) into the stored form 'yyyy-MM-dd HH:mm:ss'.</summary>
    Private Function TraducirFechasAccess(ByVal Sql As String) As String
        Return FechaAccess.Replace(Sql, Function(m) String.Format("'{0}-{1:00}-{2:00} {3:00}:{4:00}:{5:00}'", m.Groups(3).Value, CInt(m.Groups(1).Value), CInt(m.Groups(2).Value),
                                                                   Val(m.Groups(4).Value), Val(m.Groups(5).Value), Val(m.Groups(6).Value)))
    End Function

End Module
