Option Strict Off
Option Explicit On

Partial Module Principal

    ''' <summary>
    ''' Hands the licence object the product whose licence it checks and activates, and clears the
    ''' messages of an earlier check. Called after ProtSoft is created, before ComprobarLlave.
    ''' </summary>
    Public Sub CargarDatosLicencia()
        MensajeDemo = ""
        MensajeLlave = ""
        ProtSoft.Producto = TITULOREGISTRO
    End Sub

    ''' <summary>
    ''' Keeps the outcome of the licence check. In demonstration (Demo) the message is shown.
    ''' </summary>
    Public Sub MensajeProteccion(ByVal Demo As Boolean, ByVal Mensaje As String)
        If Demo Then
            MensajeDemo = Mensaje
            MessageBox.Show(Mensaje, TITULOREGISTRO, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MensajeLlave = Mensaje
        End If
    End Sub

    ''' <summary>
    ''' Loads the data the program works with: opens the databases and takes the active company
    ''' into Usuario (none when no company is active). False when the databases can't be opened;
    ''' then the program does not go on.
    ''' </summary>
    Public Function CargarDatos() As Boolean
        Try
            Bases.NumeroPrograma = CNUMEROPROGRAMA
            Bases.IniciarBases()
            Bases.IniciarBase("Activa")
            Usuario.EstablecerEmpresa(Bases.EmpresaActiva)
            m_cargado = True
        Catch ex As Exception
            MessageBox.Show("No se han podido cargar los datos: " & ex.Message, TITULOREGISTRO, MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_cargado = False
        End Try
        Return m_cargado
    End Function

    ''' <summary>
    ''' Visual Basic's ChDrive throws where paths have no drive letters (Linux); there no drive is
    ''' changed.
    ''' </summary>
    Public Sub ChDrive(ByVal Drive As String)
        If IO.Path.VolumeSeparatorChar = ":"c Then FileSystem.ChDrive(Drive)
    End Sub

End Module
