' Stand-in for the maker's AMBasesAplicación library: the program's set of databases. The data
' folder and the active company are kept in AMBases.ini in the working folder (key=value lines);
' the companies of a data folder in its Empresas.ini (number=name;year;database file). Base names
' compare without case. No SQL Server is used unless AMBases.ini says SQLServer=1.
Imports System.IO
Imports AMTiposBases

Public Class CBasesDatos

    Private Const FICHERO_EMPRESAS As String = "Empresas.ini"
    Private ReadOnly m_Bases As New Dictionary(Of String, CBaseDatos)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly m_Ajustes As String = Path.Combine(Environment.CurrentDirectory, "AMBases.ini")

    ''' <summary>The base of that name; one not opened yet has no connection string.</summary>
    Public ReadOnly Property Bases(ByVal Nombre As String) As CBaseDatos
        Get
            If Not m_Bases.ContainsKey(Nombre) Then m_Bases(Nombre) = New CBaseDatos(Nombre)
            Return m_Bases(Nombre)
        End Get
    End Property

    Public Property NumeroPrograma As String = ""

    ''' <summary>No database here carries a version date of its own: no messages.</summary>
    Public ReadOnly Property HayMensajesVersion As Boolean

    Public ReadOnly Property SQLServer As Boolean
        Get
            Return LeerAjuste("SQLServer") = "1"
        End Get
    End Property

    ''' <summary>The folder that holds the companies' databases (by default Datos in the working folder).</summary>
    Public Property DirectorioDatos As String
        Get
            Dim Directorio As String = LeerAjuste("DirectorioDatos")
            If Directorio = "" Then Directorio = Path.Combine(Path.GetDirectoryName(m_Ajustes), "Datos")
            Return Directorio
        End Get
        Set(ByVal Value As String)
            GuardarAjuste("DirectorioDatos", Value)
        End Set
    End Property

    ''' <summary>The companies of the data folder.</summary>
    Public Function Empresas() As List(Of CEmpresa)
        Dim Lista As New List(Of CEmpresa)
        For Each Par As KeyValuePair(Of String, String) In LeerFichero(Path.Combine(DirectorioDatos, FICHERO_EMPRESAS))
            Dim Datos() As String = (Par.Value & ";;").Split(";"c)
            Lista.Add(New CEmpresa With {.Número = Par.Key, .Nombre = Datos(0), .Año = Datos(1), .Fichero = Datos(2)})
        Next
        Return Lista
    End Function

    ''' <summary>The active company, or Nothing when none is active or it is no longer in the data folder.</summary>
    Public Function EmpresaActiva() As CEmpresa
        Return Empresas().Find(Function(e) e.Número = LeerAjuste("EmpresaActiva") AndAlso e.Fichero = LeerAjuste("BaseActiva"))
    End Function

    Public Sub AñadirEmpresa(ByVal Empresa As CEmpresa)
        Dim Fichero As String = Path.Combine(DirectorioDatos, FICHERO_EMPRESAS)
        Dim Valores As Dictionary(Of String, String) = LeerFichero(Fichero)
        Valores(Empresa.Número) = Empresa.Nombre & ";" & Empresa.Año & ";" & Empresa.Fichero
        GuardarFichero(Fichero, Valores)
    End Sub

    Public Sub QuitarEmpresa(ByVal Número As String)
        Dim Fichero As String = Path.Combine(DirectorioDatos, FICHERO_EMPRESAS)
        Dim Valores As Dictionary(Of String, String) = LeerFichero(Fichero)
        Valores.Remove(Número)
        GuardarFichero(Fichero, Valores)
    End Sub

    ''' <summary>Makes the database NombreBase of company Empresa the active one ("" for none) and opens it.</summary>
    Public Sub Activar(ByVal NombreBase As String, ByVal Empresa As String)
        GuardarAjuste("EmpresaActiva", Empresa)
        GuardarAjuste("BaseActiva", NombreBase)
        IniciarBase("Activa")
    End Sub

    ''' <summary>Opens the set: the data folder is created when missing.</summary>
    Public Sub IniciarBases()
        Directory.CreateDirectory(DirectorioDatos)
    End Sub

    ''' <summary>Opens one base: the active one points at the active company's database, when its file is there.</summary>
    Public Sub IniciarBase(ByVal Nombre As String)
        Dim Base As CBaseDatos = Bases(Nombre)
        Base.Cerrar()
        Base.CadenaConexión = ""
        If String.Equals(Nombre, "Activa", StringComparison.OrdinalIgnoreCase) Then
            Dim Empresa As CEmpresa = EmpresaActiva()
            If Empresa IsNot Nothing AndAlso File.Exists(Path.Combine(DirectorioDatos, Empresa.Fichero)) Then
                Base.CadenaConexión = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(DirectorioDatos, Empresa.Fichero)
            End If
        End If
    End Sub

    Public Sub CerrarBases()
        For Each Base As CBaseDatos In m_Bases.Values
            Base.Cerrar()
        Next
    End Sub

    Private Function LeerAjuste(ByVal Clave As String) As String
        Dim Valor As String = ""
        LeerFichero(m_Ajustes).TryGetValue(Clave, Valor)
        Return If(Valor, "")
    End Function

    Private Sub GuardarAjuste(ByVal Clave As String, ByVal Valor As String)
        Dim Valores As Dictionary(Of String, String) = LeerFichero(m_Ajustes)
        Valores(Clave) = Valor
        GuardarFichero(m_Ajustes, Valores)
    End Sub

    Private Shared Function LeerFichero(ByVal Fichero As String) As Dictionary(Of String, String)
        Dim Valores As New Dictionary(Of String, String)
        If File.Exists(Fichero) Then
            For Each Linea As String In File.ReadAllLines(Fichero)
                Dim Posicion As Integer = Linea.IndexOf("="c)
                If Posicion > 0 Then Valores(Linea.Substring(0, Posicion).Trim) = Linea.Substring(Posicion + 1).Trim
            Next
        End If
        Return Valores
    End Function

    Private Shared Sub GuardarFichero(ByVal Fichero As String, ByVal Valores As Dictionary(Of String, String))
        File.WriteAllLines(Fichero, Valores.Select(Function(p) p.Key & "=" & p.Value))
    End Sub

End Class
