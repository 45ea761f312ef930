' Stand-in for the maker's AMTiposBases library: one database of the program's set (its
' connection string and ADODB connection) and the description of a company's database.

''' <summary>A database of the set. CadenaConexión is "" when no database is behind it.</summary>
Public Class CBaseDatos

    Private m_Conexión As ADODB.Connection

    Public Sub New(ByVal Nombre As String)
        Me.Nombre = Nombre
    End Sub

    Public ReadOnly Property Nombre As String

    Public Property CadenaConexión As String = ""

    Public ReadOnly Property Conexión As ADODB.Connection
        Get
            If m_Conexión Is Nothing Then m_Conexión = New ADODB.Connection With {.ConnectionString = CadenaConexión}
            Return m_Conexión
        End Get
    End Property

    Public Sub Cerrar()
        m_Conexión = Nothing
    End Sub

End Class

''' <summary>A company and the database file (in the data folder) that holds its data.</summary>
Public Class CEmpresa
    Public Property Número As String = ""
    Public Property Nombre As String = ""
    Public Property Año As String = ""
    Public Property Fichero As String = ""
End Class
