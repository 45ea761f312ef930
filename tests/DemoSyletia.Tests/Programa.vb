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
    ''' <summary>Every text that the event box has shown, in order.</summary>
    Public ReadOnly Eventos As New List(Of String)
    Private WithEvents Reloj As New Timer With {.Interval = 50}

    Public Sub New(Optional DirectorioActual As String = Nothing)
        Environment.CurrentDirectory = If(DirectorioActual, AppDomain.CurrentDomain.BaseDirectory)
        ' The program reads its texts and looks for the fingerprint SDK in its folder, which under
        ' the test host is the host's folder: the files that the build puts beside the exe go there.
        Dim Carpeta = DemoSyletia.My.MyProject.Application.Info.DirectoryPath
        For Each Fichero In {"MisI01.dat", "MisI01.bmp", "nsearch.dll", "NBioBSP.dll"}
            If Not File.Exists(Path.Combine(Carpeta, Fichero)) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Fichero), Path.Combine(Carpeta, Fichero))
        Next
        Reloj.Start()
        Form = DemoSyletia.My.MyProject.Forms.frmDemoSyleTia2
        AddHandler Form.txtEvent.TextChanged, Sub() Eventos.Add(Form.txtEvent.Text)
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

    ''' <summary>Clicks the button (nothing happens when the user couldn't click it) and returns the
    ''' first event shown after it that holds the given text ("" when none came).</summary>
    Public Function Pulsar(Boton As Button, Evento As String) As String
        Form.txtEvent.Text = ""
        Dim Desde = Eventos.Count
        Boton.PerformClick()
        Return Evento_(Desde, Evento)
    End Function

    ''' <summary>The first event from number Desde on that holds the text, waiting for it.</summary>
    Public Function Evento_(Desde As Integer, Texto As String) As String
        Dim Visto As String = Nothing
        Esperar(Function()
                    Visto = Eventos.Skip(Desde).FirstOrDefault(Function(e) e.Contains(Texto))
                    Return Visto IsNot Nothing
                End Function)
        Return If(Visto, "")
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

    ''' <summary>Clicks the button that opens a modal dialog of type T and runs the steps on the dialog
    ''' once it shows (and Listo says it is ready), then closes it if it is still open.</summary>
    Public Sub EnDialogo(Of T As Form)(Boton As Button, Pasos As Action(Of T), Optional Listo As Func(Of T, Boolean) = Nothing)
        Dim Fallo As Exception = Nothing
        Dim Hecho As Boolean
        Dim Espera As New Timer With {.Interval = 50}
        AddHandler Espera.Tick, Sub()
                                    Dim Dialogo = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Modal)
                                    If Hecho OrElse Dialogo Is Nothing OrElse Not Dialogo.Visible Then Return
                                    If Listo IsNot Nothing AndAlso Not Listo(Dialogo) Then Return
                                    Hecho = True
                                    Espera.Stop()
                                    Try
                                        Pasos(Dialogo)
                                    Catch ex As Exception
                                        Fallo = ex
                                    End Try
                                    If Not Dialogo.IsDisposed Then Dialogo.Close()
                                End Sub
        Espera.Start()
        Boton.PerformClick()
        Espera.Dispose()
        If Fallo IsNot Nothing Then Throw New Exception("In the dialog: " & Fallo.Message, Fallo)
    End Sub

    ''' <summary>Answers an open save-file dialog with the file name, as a user types it and accepts.</summary>
    Public Sub Guardar(Dialogo As Form, Fichero As String)
        Dim Lista As New List(Of Control)
        Dim Pila As New Stack(Of Control)({Dialogo})
        While Pila.Count > 0
            Dim C = Pila.Pop()
            Lista.Add(C)
            For Each H As Control In C.Controls
                Pila.Push(H)
            Next
        End While
        Lista.First(Function(c) c.GetType Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = Fichero
        Lista.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
    End Sub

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
        Pulsar(If(SetUp, Form.cmdSetUpSyleTia2), "AnsGetFirmwareVersion")
    End Sub

    ''' <summary>Opens the KSP UDP link and sets the terminal up as SyleTia2 over it.</summary>
    Public Sub PrepararKSP()
        Form.comtab.SelectedTab = Form.ksptab
        Form.cEditKSP.Text = "127.0.0.1"
        Form.cmdOpenKSP.PerformClick()
        Pulsar(Form.cmdSetUpSyleTia2, "NodeConnected")
    End Sub

End Class
