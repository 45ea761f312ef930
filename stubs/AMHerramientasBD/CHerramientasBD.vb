' Stand-in for the maker's AMHerramientasBD library (CHerramientasBD / CHerramientasBDClass): a
' small working replacement of the company and database tools over the data folder that
' AMBasesAplicación.CBasesDatos keeps. A company's database is a SQLite file made from the
' schema that ships with the program. There is no SQL Server here.
Imports System.IO
Imports Mono.Data.Sqlite
Imports AMBasesAplicación
Imports AMTiposBases
Imports AMUsuarios
Imports JaltaNix.AmAccesos

Public Class CHerramientasBD

    Private m_Bases As CBasesDatos
    Private m_Usuario As CUsuarios
    Private m_Creado As Boolean
    Private m_NombreCreada As String = ""
    Private m_EmpresaCreada As String = ""

    ''' <summary>True once CrearEmpresa has made a new company.</summary>
    Public ReadOnly Property EjecicioNuevoCreado As Boolean
        Get
            Return m_Creado
        End Get
    End Property

    ''' <summary>The database file of the company that CrearEmpresa made.</summary>
    Public ReadOnly Property NombreNuevaCreada As String
        Get
            Return m_NombreCreada
        End Get
    End Property

    ''' <summary>The number of the company that CrearEmpresa made.</summary>
    Public ReadOnly Property EmpresaNuevaCreada As String
        Get
            Return m_EmpresaCreada
        End Get
    End Property

    ''' <summary>Readies the tools for the program's databases and user. False when the data folder can't be used.</summary>
    Public Function Iniciar(ByVal Bases As CBasesDatos, ByVal Usuario As CUsuarios) As Boolean
        If Bases Is Nothing OrElse Usuario Is Nothing Then Return False
        Try
            Directory.CreateDirectory(Bases.DirectorioDatos)
        Catch ex As Exception
            Return False
        End Try
        m_Bases = Bases
        m_Usuario = Usuario
        Return True
    End Function

    ''' <summary>Asks the new company's name and makes its database, numbered after the last one.</summary>
    Public Sub CrearEmpresa()
        Dim Nombre As String = Pregunta.Pedir("Crear Empresa", "Nombre de la nueva empresa:", "")
        If String.IsNullOrWhiteSpace(Nombre) Then Exit Sub
        Dim Último As Integer = 0
        For Each Empresa As CEmpresa In m_Bases.Empresas()
            Último = Math.Max(Último, CInt(Val(Empresa.Número)))
        Next
        Dim Nueva As New CEmpresa With {.Número = (Último + 1).ToString("000"), .Nombre = Nombre.Trim, .Año = Today.Year.ToString}
        Nueva.Fichero = "Empresa" & Nueva.Número & ".mdb"
        AplicarEsquema(Path.Combine(m_Bases.DirectorioDatos, Nueva.Fichero))
        m_Bases.AñadirEmpresa(Nueva)
        m_Creado = True
        m_NombreCreada = Nueva.Fichero
        m_EmpresaCreada = Nueva.Número
    End Sub

    ''' <summary>Asks which company to work with and activates it.</summary>
    Public Sub ActivarEmpresa()
        Dim Empresa As CEmpresa = ElegirEmpresa("Activar Empresa")
        If Empresa Is Nothing Then Exit Sub
        m_Bases.Activar(Empresa.Fichero, Empresa.Número)
        m_Usuario.EstablecerEmpresa(m_Bases.EmpresaActiva)
    End Sub

    ''' <summary>Asks which company to delete and deletes it with its database; the active one leaves none active.</summary>
    Public Sub BorrarEmpresa()
        Dim Empresa As CEmpresa = ElegirEmpresa("Borrar Empresa")
        If Empresa Is Nothing Then Exit Sub
        Dim Activa As CEmpresa = m_Bases.EmpresaActiva
        If Activa IsNot Nothing AndAlso Activa.Número = Empresa.Número Then
            m_Bases.Activar("", "")
            m_Usuario.EstablecerEmpresa(Nothing)
        End If
        m_Bases.CerrarBases()
        m_Bases.QuitarEmpresa(Empresa.Número)
        File.Delete(Path.Combine(m_Bases.DirectorioDatos, Empresa.Fichero))
    End Sub

    ''' <summary>Asks for the data folder, creates it when missing and keeps it.</summary>
    Public Sub DirectorioDatos()
        Dim Directorio As String = Pregunta.Pedir("Directorio de Datos", "Carpeta de las bases de datos:", m_Bases.DirectorioDatos)
        If String.IsNullOrWhiteSpace(Directorio) Then Exit Sub
        Directory.CreateDirectory(Directorio)
        m_Bases.DirectorioDatos = Directorio
    End Sub

    ''' <summary>Asks for a new place for the databases and moves the data folder's files there.</summary>
    Public Sub UbicarDatos()
        Dim Origen As String = m_Bases.DirectorioDatos
        Dim Destino As String = Pregunta.Pedir("Ubicar Bases de Datos", "Nueva carpeta de las bases de datos:", Origen)
        If String.IsNullOrWhiteSpace(Destino) OrElse Path.GetFullPath(Destino) = Path.GetFullPath(Origen) Then Exit Sub
        Directory.CreateDirectory(Destino)
        m_Bases.CerrarBases()
        For Each Fichero As String In Directory.GetFiles(Origen)
            File.Move(Fichero, Path.Combine(Destino, Path.GetFileName(Fichero)))
        Next
        m_Bases.DirectorioDatos = Destino
    End Sub

    ''' <summary>Brings the active company's database up to the schema: adds the tables it lacks.</summary>
    Public Sub RevisarEstructura()
        Dim Empresa As CEmpresa = m_Bases.EmpresaActiva
        If Empresa Is Nothing Then
            MessageBox.Show("No hay ninguna empresa activa.", "Revisar Estructura", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        AplicarEsquema(Path.Combine(m_Bases.DirectorioDatos, Empresa.Fichero))
        MessageBox.Show("La estructura de la base de datos de " & Empresa.Nombre & " está al día.", "Revisar Estructura", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Sub ConvertirAccesSQLServer()
        MessageBox.Show("No hay ningún SQL Server disponible: los datos siguen en su base de datos.", "Traspasar a SQL Server", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>Copies the active company's database to a file that the user picks.</summary>
    Public Sub CrearCopiaSeguridad()
        Dim Base As String = BaseActiva("Crear Copia")
        If Base = "" Then Exit Sub
        Dim Destino As String = Pregunta.Pedir("Crear Copia", "Fichero de la copia de seguridad:", Path.ChangeExtension(Base, Today.ToString("yyyyMMdd") & ".bak"))
        If String.IsNullOrWhiteSpace(Destino) Then Exit Sub
        File.Copy(Base, Destino, True)
        MessageBox.Show("Copia de seguridad creada en " & Destino, "Crear Copia", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>Puts a copy that the user picks back as the active company's database.</summary>
    Public Sub RestaurarCopiaSeguridad()
        Dim Base As String = BaseActiva("Restaurar Copia")
        If Base = "" Then Exit Sub
        Dim Origen As String = Pregunta.Pedir("Restaurar Copia", "Fichero de la copia de seguridad:", Path.ChangeExtension(Base, Today.ToString("yyyyMMdd") & ".bak"))
        If String.IsNullOrWhiteSpace(Origen) Then Exit Sub
        m_Bases.CerrarBases()
        File.Copy(Origen, Base, True)
        MessageBox.Show("Copia de seguridad restaurada desde " & Origen, "Restaurar Copia", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Function BaseActiva(ByVal Titulo As String) As String
        Dim Empresa As CEmpresa = m_Bases.EmpresaActiva
        If Empresa Is Nothing Then
            MessageBox.Show("No hay ninguna empresa activa.", Titulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return ""
        End If
        Return Path.Combine(m_Bases.DirectorioDatos, Empresa.Fichero)
    End Function

    Private Function ElegirEmpresa(ByVal Titulo As String) As CEmpresa
        Dim Empresas As List(Of CEmpresa) = m_Bases.Empresas()
        If Empresas.Count = 0 Then
            MessageBox.Show("No hay ninguna empresa en " & m_Bases.DirectorioDatos, Titulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If
        Dim Nombres() As String = Empresas.Select(Function(e) e.Número & " - " & e.Nombre & " (" & e.Año & ")").ToArray
        Dim Elegida As String = Pregunta.Pedir(Titulo, "Empresa:", "", Nombres)
        If Elegida Is Nothing Then Return Nothing
        Return Empresas(Array.IndexOf(Nombres, Elegida))
    End Function

    ''' <summary>Creates the database file when missing and adds the tables of the access
    ''' database's schema (shipped in JaltaNix.AmAccesos) that it lacks.</summary>
    Private Shared Sub AplicarEsquema(ByVal Fichero As String)
        Dim Esquema As String
        Using Lector As New StreamReader(GetType(UtilidadesAccesos).Assembly.GetManifestResourceStream("EsquemaAccesos.sql"))
            Esquema = Lector.ReadToEnd.Replace("CREATE TABLE ", "CREATE TABLE IF NOT EXISTS ")
        End Using
        Using Conexion As New SqliteConnection("Data Source=" & Fichero)
            Conexion.Open()
            Using Orden As New SqliteCommand(Esquema, Conexion)
                Orden.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class

Public Class CHerramientasBDClass
    Inherits CHerramientasBD
End Class
