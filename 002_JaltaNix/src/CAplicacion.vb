' Holds application-wide identity data and supplies a keyboard dispatcher for editing screens.
' Some values are stored by callers (user name, user number, licence, owning company, active
' module). Others are read on each access from the running assembly's name and its file version
' resource. FormKeyDownEditar maps function and navigation keys to named toolbar commands. It
' checks that the toolbar button with that name is enabled and visible, then calls the form's
' opciones method with the same name. Option Strict Off lets the form and toolbar arrive as Object
' and be bound late, so any form with an opciones member and any toolbar with a Buttons(name)
' indexer can use it.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.Security

Public Class CAplicacion

       'Constantes Protegidas
       Private Const m_CPLATAFORMA As String = "Windows XP,2003 y Vista"

       'Variables protegidas
       Private m_EmpresaPropietaria As String
       Private m_LicenciaUsuario As String
       Private m_NúmeroUsuario As String
	Private m_NombreUsuario As String
	Private m_NombreProducto As String
       ''' <summary>
       ''' Stays Nothing until Modulo is assigned a non-empty value, and always carries the "M"
       ''' prefix added by the setter.
       ''' </summary>
       Private m_ModuloActivo As String

       Public Property Modulo() As String
           Get
               Modulo = m_ModuloActivo
           End Get
           Set(ByVal Value As String)
               ' VB treats Nothing as equal to "", so both an empty string and Nothing leave the
               ' previous module unchanged. For example, setting "3" stores and returns "M3".
               If Value <> "" Then
                   m_ModuloActivo = "M" & Value
               End If
           End Set
       End Property

	Public Property NombreUsuario() As String
		Get
			
			NombreUsuario = m_NombreUsuario
               
		End Get
		Set(ByVal Value As String)
			
			m_NombreUsuario = Value
               
		End Set
	End Property
       Public Property NúmeroUsuario() As String
           Get
               NúmeroUsuario = m_NúmeroUsuario
           End Get
           Set(ByVal Value As String)
               m_NúmeroUsuario = Value
           End Set
       End Property


       ''' <summary>
       ''' Read on every call from the executing assembly's simple name, so it matches Título and
       ''' cannot be changed at run time.
       ''' </summary>
       Public ReadOnly Property NombreProducto() As String
           Get
               NombreProducto = Reflection.Assembly.GetExecutingAssembly.GetName.Name

           End Get
       End Property

       Public Property EmpresaPropietaria() As String
           Get
               EmpresaPropietaria = m_EmpresaPropietaria
           End Get
           Set(ByVal Value As String)
               m_EmpresaPropietaria = Value
           End Set
       End Property

       Public Property LicenciaUsuario() As String
           Get
               LicenciaUsuario = m_LicenciaUsuario
           End Get
           Set(ByVal Value As String)
               m_LicenciaUsuario = Value
           End Set
       End Property


       Public ReadOnly Property Copyright() As String
           Get
               ' Reads LegalCopyright from the version resource of the assembly file on disk,
               ' located through its Location path.
               Copyright = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).LegalCopyright
           End Get
       End Property

	Public ReadOnly Property Plataforma() As String
		Get
			
			Plataforma = m_CPLATAFORMA
               
           End Get
       End Property


       Public ReadOnly Property Path() As String
           Get
               ' Works from the process's current working directory, not the executable folder, so
               ' the result changes if the process changes CurrentDirectory. The check guarantees
               ' a trailing separator. For example, C:\App becomes C:\App\, while a drive root
               ' such as C:\ already ends in one and is returned as is.
               If Microsoft.VisualBasic.Right(System.Environment.CurrentDirectory, 1) = IO.Path.DirectorySeparatorChar Then
                   Path = System.Environment.CurrentDirectory()
               Else
                   Path = System.Environment.CurrentDirectory + IO.Path.DirectorySeparatorChar
               End If
           End Get

       End Property

	Public ReadOnly Property Título() As String
		Get
			
			Título = Reflection.Assembly.GetExecutingAssembly.GetName.Name
               
		End Get
	End Property
	Public ReadOnly Property Version() As String
		Get
               Version = "Versión: " & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart & "." & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FilePrivatePart

		End Get
	End Property
	Public ReadOnly Property Empresa() As String
		Get
							
			' Comes from the file's CompanyName resource and is independent of EmpresaPropietaria,
			' which only holds what a caller assigns.
			Empresa = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).CompanyName
               
           End Get
       End Property

       ''' <summary>
       ''' Meant to be called from a form's KeyDown handler. Formulario and BarraH are bound late,
       ''' so a form lacking opciones or a toolbar lacking Buttons only fails at run time, when the
       ''' key is pressed.
       ''' </summary>
       Function FormKeyDownEditar(ByVal Formulario As Object, ByVal BarraH As Object, ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
           'Según la tecla pulsada y el estado de la pantalla
           'y los modificadores ALT, SHIFT, CONTROL realizamos
           'una función distinta.
           'Cada pantalla puede tener distintas funciones asignadas a cada tecla
           'Devuelve TRUE si ha atrapado alguna tecla
           'A modo de resúmen:
           'Función de teclado		Tecla			Shift		Alt			Control
           'Añadiar					F2
           'Buscar						F3
           'Modificar					F4
           'Eliminar					F6
           'Seleccionar				F7
           'Salir						F12
           'Inicio						Home
           'Final						End
           'Registro Anterior			RePag
           'Registro Siguiente			AvPag
           'Filtrado                                                    x
           'Quitar Filtrado             x
           Try
               ' Starts as True, and only Case Else can change it. A listed key therefore returns
               ' True even when its button is disabled or the modifiers do not match and nothing
               ' runs.
               FormKeyDownEditar = True
               Select Case e.KeyCode
                   ' Every command follows the same pattern. The exact modifier combination is
                   ' required, then the button with the command's name must be both Enabled and
                   ' Visible. The same name string is then passed to opciones, so a hidden or
                   ' disabled toolbar command cannot be reached from the keyboard either.
                   Case System.Windows.Forms.Keys.F2   '-- AÑADIR
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Añadir").Enabled = True And BarraH.Buttons("Añadir").Visible = True) Then
                               Formulario.opciones("Añadir")
                               ' Handled is set only when a command actually ran; otherwise the
                               ' key continues to normal processing.
                               e.Handled = True
                           End If
                       End If
                   Case System.Windows.Forms.Keys.F3   '-- BUSCAR
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Buscar").Enabled = True And BarraH.Buttons("Buscar").Visible = True) Then
                               Formulario.opciones("Buscar")
                               e.Handled = True
                           End If
                       End If
                   Case System.Windows.Forms.Keys.F4   '-- MODIFICAR
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Modificar").Enabled = True And BarraH.Buttons("Modificar").Visible = True) Then
                               Formulario.opciones("Modificar")
                               e.Handled = True
                           End If
                       End If
                   Case System.Windows.Forms.Keys.F6   '-- ELIMINAR
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Eliminar").Enabled = True And BarraH.Buttons("Eliminar").Visible = True) Then
                               Formulario.opciones("Eliminar")
                               e.Handled = True
                           End If
                       End If
                   Case System.Windows.Forms.Keys.F7   '-- SELECCIONAR
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Seleccionar").Enabled = True And BarraH.Buttons("Seleccionar").Visible = True) Then
                               Formulario.opciones("Seleccionar")
                               e.Handled = True
                           End If
                       ElseIf e.Shift = True And -e.Control = 0 And -e.Alt = 0 Then '-- IMPRIMIR
                           If (BarraH.Buttons("Imprimir").Enabled = True And BarraH.Buttons("Imprimir").Visible = True) Then
                               Formulario.opciones("Imprimir")
                               e.Handled = True
                           End If
                       End If
                   Case System.Windows.Forms.Keys.F8   ' -- CANCELAR 
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Cancelar").Enabled = True And BarraH.Buttons("Cancelar").Visible = True) Then
                               Formulario.opciones("Cancelar")
                               e.Handled = True
                           End If
                       ElseIf e.Shift = True And -e.Control = 0 And -e.Alt = 0 Then '-- CANCELARFILTRAR
                           If (BarraH.Buttons("CancelarFiltrar").Enabled = True And BarraH.Buttons("CancelarFiltrar").Visible = True) Then
                               Formulario.opciones("CancelarFiltrar")
                               e.Handled = True
                           End If
                       End If

                   Case System.Windows.Forms.Keys.F9   '--> CONFIRMAR 
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Confirmar").Enabled = True And BarraH.Buttons("Confirmar").Visible = True) Then
                               Formulario.opciones("Confirmar")
                               e.Handled = True
                           End If
                       ElseIf e.Shift = True And -e.Control = 0 And -e.Alt = 0 Then '-- CONFIRMARFILTRAR
                           If (BarraH.Buttons("ConfirmarFiltrar").Enabled = True And BarraH.Buttons("ConfirmarFiltrar").Visible = True) Then
                               Formulario.opciones("ConfirmarFiltrar")
                               e.Handled = True
                           End If
                       End If
                   Case System.Windows.Forms.Keys.F11  '-- FILTRAR
                       ' Unlike the other keys, F11 needs Control for Filtrar, so a bare F11 does
                       ' nothing.
                       If e.Shift = False And e.Alt = False And e.Control = True Then
                           If (BarraH.Buttons("Filtrar").Enabled = True And BarraH.Buttons("Filtrar").Visible = True) Then
                               Formulario.opciones("Filtrar")
                               e.Handled = True
                           End If
                       ElseIf e.Shift = True Then              '-- Filtrado TERMINAR
                           If (BarraH.Buttons("TerminarFiltrar").Enabled = True And BarraH.Buttons("TerminarFiltrar").Visible = True) Then
                               Formulario.opciones("TerminarFiltrar")
                               e.Handled = True
                           End If
                       End If

                   Case System.Windows.Forms.Keys.F12  '-- SALIR
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Salir").Enabled = True And BarraH.Buttons("Salir").Visible = True) Then
                               Formulario.opciones("Salir")
                               e.Handled = True
                           End If
                       End If

                   ' Home, PageUp, PageDown and End move between records through the form's
                   ' Inicio, Anterior, Siguiente and Fin commands, but only without modifiers.
                   Case Keys.Home   '-- INICIO
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Inicio").Enabled = True And BarraH.Buttons("Inicio").Visible = True) Then
                               Formulario.opciones("Inicio")
                               e.Handled = True
                           End If
                       End If

                   Case Keys.PageUp   '-- ANTERIOR 
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Anterior").Enabled = True And BarraH.Buttons("Anterior").Visible = True) Then
                               Formulario.opciones("Anterior")
                               e.Handled = True
                           End If
                       End If

                   Case Keys.PageDown   '-- SIGUIENTE 
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Siguiente").Enabled = True And BarraH.Buttons("Siguiente").Visible = True) Then
                               Formulario.opciones("Siguiente")
                               e.Handled = True
                           End If
                       End If

                   Case Keys.End   '-- FIN
                       If e.Shift = False And e.Alt = False And e.Control = False Then
                           If (BarraH.Buttons("Fin").Enabled = True And BarraH.Buttons("Fin").Visible = True) Then
                               Formulario.opciones("Fin")
                               e.Handled = True
                           End If
                       End If
                   Case System.Windows.Forms.Keys.Return
                       ' Enter moves focus to the next control whatever modifiers are held and
                       ' whatever the toolbar state. SendKeys queues a TAB for the active window
                       ' rather than acting on Formulario directly.
                       System.Windows.Forms.SendKeys.Send("{TAB}")
                       e.Handled = True


                   Case Else
                       ' An unlisted key returns True when Shift is held and False otherwise, so
                       ' callers see any Shift combination as handled even though e.Handled stays
                       ' False.
                       If e.Shift Then
                           FormKeyDownEditar = True
                       Else
                           FormKeyDownEditar = False
                       End If
               End Select
           Catch ex As Exception
               ' Any exception, including late-binding failures on opciones or Buttons, is passed
               ' on to the caller, and the keystroke is left unhandled.
               Throw (ex)
           End Try
       End Function

End Class
