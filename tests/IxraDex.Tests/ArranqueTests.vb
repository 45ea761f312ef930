Imports System.IO

''' <summary>The start: the first activation reads controlador.ini and configures or starts the controller.</summary>
Public Class ArranqueTests

    <Fact>
    Public Sub SinConfigurar_AvisaYAbreLaConfiguracion()
        ' Without controlador.ini, activation shows exactly two modal windows in order: the
        ' message asking for configuration, then frmConfiguracion.
        File.Delete(FicheroIni)
        Using Vigia As New Vigilante, Principal As New frmPrincipal
            Principal.Show()
            Activar(Principal)
            Assert.Equal(2, Vigia.Vistos.Count)
            Assert.Contains("es necesario configurar los parametros", Vigia.Vistos(0))
            Assert.Equal("Configuración: frmConfiguracion", Vigia.Vistos(1))
        End Using
    End Sub

    <Fact>
    Public Sub Configurado_IniciaElControlador()
        ' With one terminal and manual entry on, the start raises no modal window and reports 1
        ' control point.
        Configurado(BaseNueva("INSERT INTO Terminales VALUES (1,'Puerta',1,13)"), "General|EntradaSalidaManual=1")
        Try
            Using Vigia As New Vigilante, Principal As New frmPrincipal
                Principal.Show()
                Activar(Principal)
                ' Esperar lets posted start-up work run before the labels are read.
                Esperar(100)
                Assert.Empty(Vigia.Vistos)
                Assert.Equal("BBDD OK", Principal.lblBaseDatos.Text)
                Assert.Equal("Controlador iniciado: 1 puntos de control", Principal.lblEstado.Text)
                Assert.True(Principal.btnDesconectar.Enabled)
                Assert.False(Principal.btnConectar.Enabled)
                Assert.True(Principal.btnEntradaManual.Enabled)
            End Using
        Finally
            ' The start leaves the shared connection open; closing it here keeps it from reaching
            ' the next test.
            CerrarConexiones()
        End Try
    End Sub

    <Fact>
    Public Sub BaseDeDatosQueNoSeAbre_LoDiceEnLaBarraDeEstado()
        ' The folder does not exist, so the open fails and Conectar stays enabled.
        Configurado(Path.Combine(Path.GetTempPath, "no-existe", "acc00001.mdb"))
        Using Vigia As New Vigilante, Principal As New frmPrincipal
            Principal.Show()
            Activar(Principal)
            Assert.Equal("No se pudo abrir la conexión a la base de datos", Principal.lblEstado.Text)
            Assert.True(Principal.btnConectar.Enabled)
        End Using
    End Sub

End Class
