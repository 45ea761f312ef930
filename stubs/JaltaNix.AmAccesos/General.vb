' Stand-in for the maker's JaltaNix.AmAccesos.General module: the shared connections and debug flag.
Public Module General

    Public ModoDepuracion As Boolean

    ''' <summary>Main access database.</summary>
    Public oConexion As IDbConnection

    ''' <summary>History database, when history control is on.</summary>
    Public oConexionHistorico As IDbConnection

    ''' <summary>Presence (AmPresencia) database, when it is used.</summary>
    Public oConexionPresencia As IDbConnection

End Module
