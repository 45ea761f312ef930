Imports System.IO

''' <summary>The configuration form: settings saved to controlador.ini and read back; the Windows-service tab.</summary>
Public Class ConfiguracionTests

    <Fact>
    Public Sub Guardar_EscribeElIniCifradoYSeLeeAlVolver()
        ' Terminals 2 and 4 exist. The picker's answer selects the row named Recepción, so the
        ' saved default entry terminal must be 4, not 2.
        Dim BaseDatos As String = BaseNueva("INSERT INTO Terminales VALUES (2,'Garaje',1,7)", "INSERT INTO Terminales VALUES (4,'Recepción',1,6)")
        Configurado(BaseDatos)
        ' Responder returns True, so Vigilante leaves the picker open and the picker's own
        ' DialogResult OK closes it.
        Dim Picker As New Vigilante(Function(Ventana)
                                        Dim Rejilla As DataGridView = Ventana.Controls.OfType(Of DataGridView).Single
                                        Rejilla.CurrentCell = Rejilla.Rows.Cast(Of DataGridViewRow).Single(Function(f) f.Cells(1).Value.Equals("Recepción")).Cells(1)
                                        Ventana.DialogResult = DialogResult.OK
                                        Return True
                                    End Function)
        Using Vigia As Vigilante = Picker, Configuracion As New frmConfiguracion
            Configuracion.Show()
            Activar(Configuracion)
            Configuracion.bbUbicacion.Groups("Access").Selected = True
            Configuracion.txtUbicacion.Text = BaseDatos
            Configuracion.cbServidorSQL.Text = "servidor"
            Configuracion.txtUsuario.Text = "operador"
            Configuracion.txtClave.Text = "s3creta"
            Configuracion.chkTCP.Checked = True
            Configuracion.txtPuertoTCP.Text = "3001"
            Configuracion.chkSoloVisor.Checked = True
            Configuracion.chkEntradaSalidaManual.Checked = True
            ' The click opens the terminal picker. Vistos then holds only its title and its type
            ' name, as it has no msgbox_text field.
            Clic(Configuracion.txtTerminalEntradaManual)
            Assert.Equal("Recepción", Configuracion.txtTerminalEntradaManual.Text)
            Assert.Equal({"Buscar Puntos de Control: Ventana"}, Vigia.Vistos)
            Vigia.Vistos.Clear()
            Configuracion.txtRutaCSVSincroDispID.Text = "/datos/tarjetas.csv"
            ' Saving must open no window at all and hide the form.
            Configuracion.btnGuardar.PerformClick()
            Assert.Empty(Vigia.Vistos)
            Assert.False(Configuracion.Visible)
        End Using

        Dim Texto As String = File.ReadAllText(FicheroIni)
        ' The SQL user and password must not appear in plain text in the ini, yet
        ' RecuperarParametros gives both back exactly.
        Assert.DoesNotContain("operador", Texto)
        Assert.DoesNotContain("s3creta", Texto)
        Dim Leidos As Parametros = Parametros.RecuperarParametros(FicheroIni)
        Assert.Equal(BaseDatos, Leidos.UbicacionAccess)
        Assert.Equal("operador", Leidos.UsuarioSql)
        Assert.Equal("s3creta", Leidos.ClaveSql)
        Assert.Equal(3001, Leidos.PuertoTCP)
        ' The visor interval was never touched here, so 30 is what a save writes by default.
        Assert.Equal(30, Leidos.IntervaloModoVisor)
        Assert.Equal(4, Leidos.TerminalEntradaPredeterminada)
        Assert.Equal("/datos/tarjetas.csv", Leidos.RutaCSVSincroTarjetas)

        ' A second form opened over a connection to the same database must show the saved values,
        ' including terminal 4 by its name. Saving it unchanged must keep 4.
        Assert.True(UtilidadesAccesos.AbrirConexion(General.oConexion, 0, BaseDatos, "", "", ""))
        Try
            Using Vigia As New Vigilante, Otra As New frmConfiguracion
                Otra.Show()
                Activar(Otra)
                Assert.Empty(Vigia.Vistos)
                Assert.Equal("operador", Otra.txtUsuario.Text)
                Assert.Equal("s3creta", Otra.txtClave.Text)
                Assert.True(Otra.chkTCP.Checked)
                Assert.Equal("3001", Otra.txtPuertoTCP.Text)
                Assert.True(Otra.chkSoloVisor.Checked)
                Assert.Equal("Recepción", Otra.txtTerminalEntradaManual.Text)
                Otra.btnGuardar.PerformClick()
                Assert.Empty(Vigia.Vistos)
            End Using
            Assert.Equal(4, Parametros.RecuperarParametros(FicheroIni).TerminalEntradaPredeterminada)
        Finally
            CerrarConexiones()
        End Try
    End Sub

    <Fact>
    Public Sub SqlServerSinRutaAccess_SeGuarda()
        File.Delete(FicheroIni)
        Using Vigia As New Vigilante, Configuracion As New frmConfiguracion
            Configuracion.Show()
            Activar(Configuracion)
            ' With no ini and the Sql group selected, the save needs no Access path, and Tipo
            ' reads back as 1.
            Configuracion.bbUbicacion.Groups("Sql").Selected = True
            Configuracion.cbServidorSQL.Text = "servidor"
            Configuracion.cbBaseDatosSql.Text = "ACC00001"
            Configuracion.btnGuardar.PerformClick()
            Assert.Empty(Vigia.Vistos)
            Assert.False(Configuracion.Visible)
        End Using
        Dim Leidos As Parametros = Parametros.RecuperarParametros(FicheroIni)
        Assert.Equal(1, Leidos.Tipo)
        Assert.Equal("servidor", Leidos.ServidorSql)
        Assert.Equal("ACC00001", Leidos.BBDDSql)
    End Sub

    <Fact>
    Public Sub ServicioWindows_NoInstaladoYNoSePuedeInstalar()
        File.Delete(FicheroIni)
        Using Vigia As New Vigilante, Configuracion As New frmConfiguracion
            Configuracion.Show()
            Activar(Configuracion)
            Configuracion.uitOpciones.SelectedTab = Configuracion.UiTabPage4
            ' With no service installed, only Instalar is enabled on the service tab.
            Assert.True(Configuracion.btnInstalar.Enabled)
            Assert.False(Configuracion.btnDesinstalar.Enabled)
            Assert.False(Configuracion.btnIniciar.Enabled)
            Assert.False(Configuracion.btnParar.Enabled)
            Assert.False(Configuracion.btnActualizar.Enabled)
            ' The install cannot be prepared in the test run, and it reports this in one message
            ' box.
            Configuracion.btnInstalar.PerformClick()
            Application.DoEvents()
            Assert.Equal({"Atención!!: No se ha podido preparar la instalación del servicio de windows"}, Vigia.Vistos)
            Vigia.Vistos.Clear()
            ' Actualizar is enabled by hand to reach its message for a missing service.
            Configuracion.btnActualizar.Enabled = True
            Configuracion.btnActualizar.PerformClick()
            Assert.Equal({"Atención!!: No se ha encontrado el servicio de windows"}, Vigia.Vistos)
        End Using
    End Sub

End Class
