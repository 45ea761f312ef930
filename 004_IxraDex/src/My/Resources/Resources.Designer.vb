Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("AmAccesos.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property AccesoExteriorRequerido() As String
            Get
                Return ResourceManager.GetString("AccesoExteriorRequerido", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property AccesoExteriorRequeridoMaestras() As String
            Get
                Return ResourceManager.GetString("AccesoExteriorRequeridoMaestras", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 880.
        '''</summary>
        Friend ReadOnly Property Alto() As String
            Get
                Return ResourceManager.GetString("Alto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 20.
        '''</summary>
        Friend ReadOnly Property AltoFila() As String
            Get
                Return ResourceManager.GetString("AltoFila", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized icon similar to (Icono).
        '''</summary>
        Friend ReadOnly Property AMS() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AMS", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized icon similar to (Icono).
        '''</summary>
        Friend ReadOnly Property ams_ant() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ams_ant", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 990.
        '''</summary>
        Friend ReadOnly Property Ancho() As String
            Get
                Return ResourceManager.GetString("Ancho", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 80.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaAutorizado() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaAutorizado", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 220.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaDetalle() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaDetalle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 36.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaEntSalida() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaEntSalida", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 70.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaFecha() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaFecha", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 0.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaFoto() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaFoto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 45.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaHora() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaHora", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 128.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaLector() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaLector", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 300.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaPersonal() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaPersonal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 128.
        '''</summary>
        Friend ReadOnly Property AnchoColumnaTerminal() As String
            Get
                Return ResourceManager.GetString("AnchoColumnaTerminal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to .
        '''</summary>
        Friend ReadOnly Property BaseDatosSQLPresencia() As String
            Get
                Return ResourceManager.GetString("BaseDatosSQLPresencia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to controlpersonal.
        '''</summary>
        Friend ReadOnly Property BBDDSql() As String
            Get
                Return ResourceManager.GetString("BBDDSql", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ClaveSql() As String
            Get
                Return ResourceManager.GetString("ClaveSql", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to .
        '''</summary>
        Friend ReadOnly Property ClaveSQLPresencia() As String
            Get
                Return ResourceManager.GetString("ClaveSQLPresencia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property ExportarFichajes() As String
            Get
                Return ResourceManager.GetString("ExportarFichajes", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property IncluirMaestrasControlAforo() As String
            Get
                Return ResourceManager.GetString("IncluirMaestrasControlAforo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 24.
        '''</summary>
        Friend ReadOnly Property IntervaloAltaSSB() As String
            Get
                Return ResourceManager.GetString("IntervaloAltaSSB", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 60.
        '''</summary>
        Friend ReadOnly Property IntervaloSSB() As String
            Get
                Return ResourceManager.GetString("IntervaloSSB", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 60.
        '''</summary>
        Friend ReadOnly Property IntervaloUHF() As String
            Get
                Return ResourceManager.GetString("IntervaloUHF", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 5.
        '''</summary>
        Friend ReadOnly Property MargenConfianza() As String
            Get
                Return ResourceManager.GetString("MargenConfianza", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property MostrarPuntosControl() As String
            Get
                Return ResourceManager.GetString("MostrarPuntosControl", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Administrador.
        '''</summary>
        Friend ReadOnly Property Perfil() As String
            Get
                Return ResourceManager.GetString("Perfil", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property PersonalizarColumnas() As String
            Get
                Return ResourceManager.GetString("PersonalizarColumnas", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 3001.
        '''</summary>
        Friend ReadOnly Property PuertoTCP() As String
            Get
                Return ResourceManager.GetString("PuertoTCP", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property PuntosControl() As String
            Get
                Return ResourceManager.GetString("PuntosControl", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property ServidorSql() As String
            Get
                Return ResourceManager.GetString("ServidorSql", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to localhost.
        '''</summary>
        Friend ReadOnly Property ServidorSQLPresencia() As String
            Get
                Return ResourceManager.GetString("ServidorSQLPresencia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property SincroAutoMaestras() As String
            Get
                Return ResourceManager.GetString("SincroAutoMaestras", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 8.
        '''</summary>
        Friend ReadOnly Property TamaFuente() As String
            Get
                Return ResourceManager.GetString("TamaFuente", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property TarjetaObligatoria() As String
            Get
                Return ResourceManager.GetString("TarjetaObligatoria", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to 0.
        '''</summary>
        Friend ReadOnly Property TipoBaseDatos() As String
            Get
                Return ResourceManager.GetString("TipoBaseDatos", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to .
        '''</summary>
        Friend ReadOnly Property UbicacionAccess() As String
            Get
                Return ResourceManager.GetString("UbicacionAccess", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to .
        '''</summary>
        Friend ReadOnly Property UbicacionAccessPresencia() As String
            Get
                Return ResourceManager.GetString("UbicacionAccessPresencia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property UsarAMPresencia() As String
            Get
                Return ResourceManager.GetString("UsarAMPresencia", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property UsarColumnaAutorizado() As String
            Get
                Return ResourceManager.GetString("UsarColumnaAutorizado", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property UsarColumnaDetalle() As String
            Get
                Return ResourceManager.GetString("UsarColumnaDetalle", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property UsarColumnaEntSalida() As String
            Get
                Return ResourceManager.GetString("UsarColumnaEntSalida", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property UsarColumnaFecha() As String
            Get
                Return ResourceManager.GetString("UsarColumnaFecha", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property UsarColumnaFoto() As String
            Get
                Return ResourceManager.GetString("UsarColumnaFoto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property UsarColumnaHora() As String
            Get
                Return ResourceManager.GetString("UsarColumnaHora", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property UsarColumnaLector() As String
            Get
                Return ResourceManager.GetString("UsarColumnaLector", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property UsarColumnaPersonal() As String
            Get
                Return ResourceManager.GetString("UsarColumnaPersonal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Si.
        '''</summary>
        Friend ReadOnly Property UsarColumnaTerminal() As String
            Get
                Return ResourceManager.GetString("UsarColumnaTerminal", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No.
        '''</summary>
        Friend ReadOnly Property UsarTCP() As String
            Get
                Return ResourceManager.GetString("UsarTCP", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to .
        '''</summary>
        Friend ReadOnly Property UsuarioSql() As String
            Get
                Return ResourceManager.GetString("UsuarioSql", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to .
        '''</summary>
        Friend ReadOnly Property UsuarioSQLPresencia() As String
            Get
                Return ResourceManager.GetString("UsuarioSQLPresencia", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
