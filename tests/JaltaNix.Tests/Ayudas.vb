Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user would while its code runs on the test's thread: a WinForms timer
''' (it ticks inside every message loop, the modal ones too) runs the steps in turn; each step
''' returns True when it has done its part. Clicks are posted, so that their dialogs open outside
''' the timer's tick. What is still open at the end is closed.
''' </summary>
Friend Class Guion
    Implements IDisposable

    Private WithEvents Reloj As New Timer With {.Interval = 100}
    Private ReadOnly m_Pasos As New List(Of Func(Of Boolean))
    Private m_Siguiente, m_Pulsando As Integer
    Private ReadOnly m_Limite As Date = Now.AddSeconds(30)

    ''' <summary>Titles and texts of the modal windows that the steps answered, in order.</summary>
    Public ReadOnly Vistos As New List(Of String)

    ''' <summary>The steps to run, in order, from the next tick.</summary>
    Public Sub Pasos(ParamArray Lista() As Func(Of Boolean))
        m_Pasos.AddRange(Lista)
        Reloj.Start()
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        Try
            If m_Siguiente < m_Pasos.Count AndAlso m_Pasos(m_Siguiente)() Then m_Siguiente += 1
        Catch ex As Exception
            Vistos.Add("Error del guion: " & ex.Message)
            m_Siguiente = m_Pasos.Count
        End Try
        If m_Siguiente < m_Pasos.Count AndAlso Now > m_Limite Then
            Vistos.Add("Sin terminar")
            m_Siguiente = m_Pasos.Count
            For Each Ventana As Form In Application.OpenForms.Cast(Of Form).ToList
                Ventana.Close()
            Next
        ElseIf m_Siguiente >= m_Pasos.Count Then
            Dim Modal As Form = VentanaModal()
            If Modal IsNot Nothing Then Modal.Close() Else Reloj.Stop()
        End If
    End Sub

    ''' <summary>True while a click's job still runs (its dialog or message is open).</summary>
    Private ReadOnly Property Anidado As Boolean
        Get
            Return m_Pulsando > 0
        End Get
    End Property

    ''' <summary>The modal window on screen (a message box or a dialog), if any.</summary>
    Public Shared Function VentanaModal() As Form
        For Each Ventana As Form In Application.OpenForms
            If Ventana.Modal AndAlso Ventana.Visible Then Return Ventana
        Next
        Return Nothing
    End Function

    ''' <summary>A step: when a modal window is open, note its title and text and answer it.</summary>
    Public Function Responder(Optional Respuesta As Action(Of Form) = Nothing) As Func(Of Boolean)
        Return Function()
                   Dim Modal As Form = VentanaModal()
                   If Modal Is Nothing Then Return False
                   Vistos.Add(Modal.Text & ": " & TextoDe(Modal))
                   If Respuesta Is Nothing Then Modal.Close() Else Respuesta(Modal)
                   Return True
               End Function
    End Function

    ''' <summary>A step: a click on the main window's command (or menu item, or picture) of that name.</summary>
    Public Function Pulsar(Nombre As String) As Func(Of Boolean)
        Return Function()
                   Dim Inicio As frmInicio = VentanaPrincipal()
                   If Inicio Is Nothing OrElse Anidado Then Return False
                   Dim Orden As Object = GetType(frmInicio).GetProperty(Nombre, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Inicio)
                   m_Pulsando += 1
                   Inicio.BeginInvoke(New Action(Sub()
                                                     Try
                                                         If TypeOf Orden Is PictureBox Then GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Orden, {EventArgs.Empty}) Else Orden.PerformClick()
                                                     Finally
                                                         m_Pulsando -= 1
                                                     End Try
                                                 End Sub))
                   Return True
               End Function
    End Function

    ''' <summary>A step: when the main window is open, activated and idle, hand it to Mirar and close it.</summary>
    Public Function CerrarPrincipal(Mirar As Action(Of frmInicio)) As Func(Of Boolean)
        Return Function()
                   Dim Inicio As frmInicio = VentanaPrincipal()
                   If Inicio Is Nothing OrElse Anidado Then Return False
                   Mirar(Inicio)
                   Inicio.Close()
                   Return True
               End Function
    End Function

    ''' <summary>An answer to a tool's dialog: writes the text (or picks the entry that starts with it) and accepts.</summary>
    Public Shared Function Escribir(Texto As String) As Action(Of Form)
        Return Sub(Dialogo)
                   For Each Campo As Control In Dialogo.Controls
                       If TypeOf Campo Is TextBox Then Campo.Text = Texto
                       Dim Lista = TryCast(Campo, ComboBox)
                       If Lista IsNot Nothing Then Lista.SelectedIndex = Lista.FindString(Texto)
                   Next
                   CType(Dialogo.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
    End Sub

    ''' <summary>The text a modal window shows: its controls', or a message box's message.</summary>
    Private Shared Function TextoDe(Ventana As Form) As String
        Dim Campo As FieldInfo = Ventana.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Campo IsNot Nothing Then Return CStr(Campo.GetValue(Ventana))
        Return String.Join(" | ", Ventana.Controls.Cast(Of Control).Select(Function(c) c.Text))
    End Function
End Class

Friend Module Ayudas

    ''' <summary>A new empty working folder, made current: the program keeps its settings and data there.</summary>
    Public Function CarpetaNueva() As String
        Dim Carpeta As String = Path.Combine(Path.GetTempPath, "JaltaNixTests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Environment.CurrentDirectory = Carpeta
        Return Carpeta
    End Function

    ''' <summary>Leaves the companies (number=name) in the working folder's data folder, each with its
    ''' database file, and the first one active.</summary>
    Public Sub EmpresaPreparada(Carpeta As String, ParamArray Empresas() As String)
        Dim Datos As String = Path.Combine(Carpeta, "Datos")
        Directory.CreateDirectory(Datos)
        File.WriteAllText(Path.Combine(Carpeta, "AMBases.ini"), "DirectorioDatos=" & Datos & vbLf & "EmpresaActiva=001" & vbLf & "BaseActiva=Empresa001.mdb" & vbLf)
        For Each Empresa As String In Empresas
            Dim Número As String = Empresa.Split("="c)(0)
            File.AppendAllText(Path.Combine(Datos, "Empresas.ini"), Empresa & ";2026;Empresa" & Número & ".mdb" & vbLf)
            File.WriteAllText(Path.Combine(Datos, "Empresa" & Número & ".mdb"), "")
        Next
    End Sub

    ''' <summary>The main window, once open and activated for the first time (its company shown);
    ''' until then it is asked to activate. None while the program runs Application.DoEvents (its
    ''' activation repaints that way): a window closed in there leaves Application.Run waiting.</summary>
    Public Function VentanaPrincipal() As frmInicio
        If New StackTrace().GetFrames().Any(Function(f) f.GetMethod().DeclaringType Is GetType(Application) AndAlso f.GetMethod().Name = "DoEvents") Then Return Nothing
        For Each Ventana As Form In Application.OpenForms
            Dim Inicio = TryCast(Ventana, frmInicio)
            If Inicio Is Nothing Then Continue For
            If Inicio.lblActivaNombre.Text <> "" Then Return Inicio
            Inicio.Activate()
        Next
        Return Nothing
    End Function

End Module
