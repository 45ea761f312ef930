Imports AMHerramientasBD
Imports AMUtilidades
Imports JaltaNix.AmAccesos
Imports Janus.Windows.Ribbon

Partial Public Class frmInicio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Readies a database tool for the active company: hands it the program's databases and user.
    ''' False when the tool can't work with them.
    ''' </summary>
    Private Function PrepararHerramientasBD(ByVal Herramienta As CHerramientasBD) As Boolean
        Return Herramienta.Iniciar(Bases, Usuario)
    End Function

    ''' <summary>
    ''' Activates the company that CrearEmpresa has just made (its database and its number) and
    ''' shows it.
    ''' </summary>
    Private Sub Activar(ByVal Nombre As String, ByVal Empresa As String)
        Bases.Activar(Nombre, Empresa)
        Usuario.EstablecerEmpresa(Bases.EmpresaActiva)
        EmpresaActiva()
    End Sub

    Private Sub BorrarEmpresa()
        Dim BorrarBD As CHerramientasBD = Nothing
        Try
            BorrarBD = New CHerramientasBDClass
            If PrepararHerramientasBD(BorrarBD) Then
                BorrarBD.BorrarEmpresa()
                EmpresaActiva()
            Else
                MessageBox.Show("Ocurrió un error y no se podrá borrar la empresa.", "Borrar Empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "BORRAR EMPRESA", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            BorrarBD = Nothing
        End Try
    End Sub

    Private Sub CrearCopiaSeguridad()
        Dim CopiaBD As CHerramientasBD = Nothing
        Try
            CopiaBD = New CHerramientasBDClass
            If PrepararHerramientasBD(CopiaBD) Then
                CopiaBD.CrearCopiaSeguridad()
            Else
                MessageBox.Show("Ocurrió un error al intentar crear la copia de seguridad.", "Crear Copia", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "CREAR COPIA", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            CopiaBD = Nothing
        End Try
    End Sub

    Private Sub RestaurarCopiaSeguridad()
        Dim CopiaBD As CHerramientasBD = Nothing
        Try
            CopiaBD = New CHerramientasBDClass
            If PrepararHerramientasBD(CopiaBD) Then
                CopiaBD.RestaurarCopiaSeguridad()
            Else
                MessageBox.Show("Ocurrió un error al intentar restaurar la copia de seguridad.", "Restaurar Copia", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "RESTAURAR COPIA", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        Finally
            CopiaBD = Nothing
        End Try
    End Sub

    Private Sub MostrarAdminUsuarios()
        Try
            oPermisosUsuario.MostrarAdministrador(Me, Usuario)
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "ADMINISTRADOR USUARIOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the maker's update service for a newer version of the program and says what it found.
    ''' </summary>
    Private Sub BuscarActualizaciones()
        Try
            Dim Nueva As String = New CActualizaciones().BuscarVersionNueva(CNUMEROPROGRAMA, Aplicación.Version)
            If Nueva = "" Then
                MessageBox.Show("No hay ninguna versión más reciente que la instalada (" & Aplicación.Version & ").", "Buscar Actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Hay una versión nueva disponible: " & Nueva, "Buscar Actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "BUSCAR ACTUALIZACIONES", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Enables the commands that the user may use, each by its name: the ribbon's (its tabs and
    ''' its control-box menu) and the menu's.
    ''' </summary>
    Private Sub EstablecerPermisosMenu()
        Dim Comandos As New List(Of CommandBase)(rbPrincipal.ControlBoxMenu.LeftCommands)
        For Each Pestaña As RibbonTab In rbPrincipal.Tabs
            For Each Grupo As RibbonGroup In Pestaña.Groups
                Comandos.AddRange(Grupo.Commands)
            Next
        Next
        Dim Opciones As New List(Of ToolStripItem)(msPrincipal.Items.Cast(Of ToolStripItem))
        Dim i As Integer = 0
        Do While i < Comandos.Count
            If TypeOf Comandos(i) Is DropDownCommand Then Comandos.AddRange(CType(Comandos(i), DropDownCommand).Commands)
            Comandos(i).Enabled = oPermisosUsuario.TienePermiso(Usuario.Nombre, Comandos(i).Name)
            i += 1
        Loop
        i = 0
        Do While i < Opciones.Count
            If TypeOf Opciones(i) Is ToolStripMenuItem Then Opciones.AddRange(CType(Opciones(i), ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem))
            Opciones(i).Enabled = oPermisosUsuario.TienePermiso(Usuario.Nombre, Opciones(i).Name)
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Opens the program's online help (the address in the AyudaOnline setting): from the picture
    ''' in the Help group and from the help's contents. Where paths have no drive letters (Linux)
    ''' the address goes to xdg-open, since Mono can't shell-execute an address.
    ''' </summary>
    Private Sub MostrarAyudaOnline()
        Try
            If IO.Path.VolumeSeparatorChar = ":"c Then
                Process.Start(New ProcessStartInfo(My.Settings.AyudaOnline) With {.UseShellExecute = True})
            Else
                Process.Start("xdg-open", My.Settings.AyudaOnline)
            End If
        Catch ex As Exception
            UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "AYUDA", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub picAyudaOnline_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAyudaOnline.Click
        MostrarAyudaOnline()
    End Sub

    Private Sub tsmContenidoIndice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmContenidoIndice.Click
        MostrarAyudaOnline()
    End Sub

    Private Sub rbAyuda(ByVal sender As Object, ByVal e As Janus.Windows.Ribbon.CommandEventArgs) Handles rbopcIndice.Click, btnAyuda.Click
        MostrarAyudaOnline()
    End Sub

End Class
