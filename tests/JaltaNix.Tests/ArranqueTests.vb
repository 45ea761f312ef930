Imports System.IO

''' <summary>The program's start through main, as the executable runs it.</summary>
Public Class ArranqueTests

    ''' <summary>
    ''' With a fresh, empty folder there is no licence and no company. The only modal window
    ''' expected is the demo notice. The first step answers it, and the second reads the status bar
    ''' and then closes the main window.
    ''' </summary>
    <Fact>
    Public Sub SinLicenciaNiEmpresa_MuestraLaDemoYAbreLaVentanaSinEmpresaActiva()
        CarpetaNueva()
        ' Estado and Minimizada are filled in the CerrarPrincipal callback, which runs on a timer
        ' tick inside main's message loop, so they hold values only after main returns.
        Dim Estado As String = "", Minimizada As Boolean
        Using G As New Guion
            G.Pasos(G.Responder(), G.CerrarPrincipal(Sub(f)
                                                         Estado = f.lblNombreUsuario.Text & "|" & f.lblActivaNombre.Text
                                                         Minimizada = f.rbPrincipal.Minimized
                                                     End Sub))
            Principal.main()
            Assert.Equal({"AM-Accesos: VERSIÓN DEMOSTRACIÓN"}, G.Vistos)
        End Using
        Assert.Equal(Environment.UserName & "|No hay Empresa Activa", Estado)
        Assert.True(Minimizada)
    End Sub

    <Fact>
    Public Sub ConEmpresaActiva_LaBarraDeEstadoMuestraUsuarioEmpresaAñoYNúmero()
        ' EmpresaPreparada writes company 001 with the year 2026, which is where the expected
        ' "2026|001" comes from.
        EmpresaPreparada(CarpetaNueva(), "001=Talleres Norte")
        Dim Estado As String = ""
        Using G As New Guion
            G.Pasos(G.Responder(), G.CerrarPrincipal(Sub(f) Estado = String.Join("|", f.lblNombreUsuario.Text, f.lblActivaNombre.Text, f.lblActivaAño.Text, f.lblActivaEmpresa.Text)))
            Principal.main()
        End Using
        Assert.Equal(Environment.UserName & "|Talleres Norte|2026|001", Estado)
    End Sub

    <Fact>
    Public Sub ConTerminalAM_ElEjecutableAmAccesosArrancaEnModoTerminalServer()
        Dim Carpeta As String = CarpetaNueva()
        ' Only the presence of TerminalAM.cnt matters here, since its content is empty. With it
        ' present, the detail label is expected to read " TS".
        File.WriteAllText(Path.Combine(Carpeta, "TerminalAM.cnt"), "")
        Dim Detalle As String = Nothing
        Using G As New Guion
            G.Pasos(G.Responder(), G.CerrarPrincipal(Sub(f) Detalle = f.lblDetalle.Text))
            Principal.main()
        End Using
        Assert.Equal(" TS", Detalle)
    End Sub

    <Fact>
    Public Sub SinPoderAbrirLasBases_AvisaYNoAbreLaVentana()
        Dim Carpeta As String = CarpetaNueva()
        File.WriteAllText(Path.Combine(Carpeta, "Fichero"), "")
        ' DirectorioDatos points beneath "Fichero", which is a plain file, so that data folder
        ' cannot exist.
        File.WriteAllText(Path.Combine(Carpeta, "AMBases.ini"), "DirectorioDatos=" & Path.Combine(Carpeta, "Fichero", "Datos") & vbLf)
        Using G As New Guion
            ' There are two Responder steps and no CerrarPrincipal: the demo notice and then the
            ' load error. The main window is never expected to open, and the timer stops once both
            ' are answered.
            G.Pasos(G.Responder(), G.Responder())
            Principal.main()
            Assert.Equal(2, G.Vistos.Count)
            Assert.StartsWith("AM-Accesos: No se han podido cargar los datos", G.Vistos(1))
        End Using
        ' No form may remain open after main returns.
        Assert.Equal(0, Application.OpenForms.Count)
    End Sub

End Class
