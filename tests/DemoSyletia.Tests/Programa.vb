Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's main form as the program does (its default instance, shown from the output
''' folder) on the test's thread, and drives it as a user would: clicks, then pumps events until the
''' answer shows. Message boxes are answered and noted by a WinForms timer, which also ticks inside
''' their modal loops.
''' </summary>
Friend Class Programa
    Implements IDisposable

    Public ReadOnly Form As frmDemoSyleTia2
    ''' <summary>Title and text of every message box that was closed, in order.</summary>
    Public ReadOnly Avisos As New List(Of String)
    Private WithEvents Reloj As New Timer With {.Interval = 50}

    Public Sub New()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' The program reads its texts and looks for the fingerprint SDK in its folder, which under
        ' the test host is the host's folder: the files that the build puts beside the exe go there.
        Dim Carpeta = DemoSyletia.My.MyProject.Application.Info.DirectoryPath
        For Each Fichero In {"MisI01.dat", "MisI01.bmp", "nsearch.dll", "NBioBSP.dll"}
            If Not File.Exists(Path.Combine(Carpeta, Fichero)) Then File.Copy(Fichero, Path.Combine(Carpeta, Fichero))
        Next
        Reloj.Start()
        Form = DemoSyletia.My.MyProject.Forms.frmDemoSyleTia2
        Form.Show()
        Esperar(Function() Form.dllversion.Text.StartsWith("KNet"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Reloj.Dispose()
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each Ventana As Form In Application.OpenForms
            Dim Texto = Ventana.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If Texto IsNot Nothing AndAlso Ventana.Visible Then
                Avisos.Add(Ventana.Text & ": " & CStr(Texto.GetValue(Ventana)))
                Ventana.Close()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Pumps events until the condition holds or the time runs out; returns the condition.</summary>
    Public Shared Function Esperar(Condicion As Func(Of Boolean), Optional Segundos As Double = 5) As Boolean
        Dim Limite = Now.AddSeconds(Segundos)
        Do Until Condicion() OrElse Now > Limite
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return Condicion()
    End Function

    ''' <summary>Clicks the button (nothing happens when the user couldn't click it) and waits for the
    ''' event box to show the answer.</summary>
    Public Function Pulsar(Boton As Button, Optional Evento As String = Nothing) As String
        Form.txtEvent.Text = ""
        Boton.PerformClick()
        If Evento IsNot Nothing Then Esperar(Function() Form.txtEvent.Text.Contains(Evento))
        Return Form.txtEvent.Text
    End Function

    ''' <summary>Clicks a control that has no PerformClick, such as a flag picture.</summary>
    Public Shared Sub Clic(Control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Control, {EventArgs.Empty})
    End Sub

    Public ReadOnly Property Terminal As KNet.Terminal
        Get
            Return Form.BioNET.Terminal
        End Get
    End Property

    ''' <summary>Opens the TCP link to the terminal at this machine's address.</summary>
    Public Sub AbrirTCP()
        Form.comtab.SelectedTab = Form.tcptab
        Form.cEditCfgTCP.Text = "127.0.0.1"
        Form.cmdOpenTCP.PerformClick()
    End Sub

    ''' <summary>Opens the TCP link and sets the terminal up with the given button, waiting until the
    ''' terminal has answered (the device buttons are enabled).</summary>
    Public Sub Preparar(Optional SetUp As Button = Nothing)
        AbrirTCP()
        Pulsar(If(SetUp, Form.cmdSetUpSyleTia2))
        Esperar(Function() Form.m_bSetUp AndAlso Form.txtEvent.Text.StartsWith("AnsGetFirmwareVersion"))
    End Sub

    ''' <summary>Opens the KSP UDP link and sets the terminal up as SyleTia2 over it.</summary>
    Public Sub PrepararKSP()
        Form.comtab.SelectedTab = Form.ksptab
        Form.cEditKSP.Text = "127.0.0.1"
        Form.cmdOpenKSP.PerformClick()
        Pulsar(Form.cmdSetUpSyleTia2, "NodeConnected")
    End Sub

End Class
