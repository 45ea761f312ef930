' Stand-in for the maker's screen modules (CM* classes), plain: the screens are not rebuilt.
' Each Mostrar*/Informe* call opens a plain window titled with the screen's name, a child of the
' window passed in, that shows what the module was handed (user, company, database, report).
Imports AMBasesAplicación
Imports AMUsuarios

Public Class CMPantallas

    Private Shared m_Bases As CBasesDatos
    Private Shared m_Usuario As CUsuarios
    Private Shared m_Informe As Object

    Public Shared Sub ControlBasesDatos(ByVal Bases As CBasesDatos)
        m_Bases = Bases
    End Sub

    Public Shared Sub ControlUsuario(ByVal Usuario As CUsuarios)
        m_Usuario = Usuario
    End Sub

    Public Shared Sub ControlCristalReport(ByVal Informe As Object)
        m_Informe = Informe
    End Sub

    ''' <summary>Opens the screen's window: an MDI child of Formulario when it is an MDI container; modal when asked.</summary>
    Protected Shared Function Mostrar(ByVal Formulario As Form, ByVal Titulo As String, ByVal Modal As Boolean) As Form
        Dim Pantalla As New Form With {.Text = Titulo, .Name = Titulo, .Width = 500, .Height = 200}
        Dim Datos As New Label With {.Dock = DockStyle.Fill, .Name = "lblDatos"}
        Datos.Text = "Usuario: " & m_Usuario.Nombre & vbCrLf &
                     "Empresa: " & m_Usuario.NúmeroEmpresa & " " & m_Usuario.NombreEmpresa & " " & m_Usuario.AñoEmpresa & vbCrLf &
                     "Base de datos: " & m_Bases.Bases("Activa").CadenaConexión & vbCrLf &
                     "Informe: " & If(m_Informe Is Nothing, "(ninguno)", m_Informe.ToString)
        Pantalla.Controls.Add(Datos)
        If Modal Then
            Pantalla.ShowDialog(Formulario)
        Else
            If Formulario.IsMdiContainer Then Pantalla.MdiParent = Formulario Else Pantalla.Owner = Formulario
            Pantalla.Show()
        End If
        Return Pantalla
    End Function

End Class

Public Class CMTerminales
    Inherits CMPantallas

    Public Shared Sub MostrarTerminales(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Puntos de Control", Modal)
    End Sub

    Public Shared Sub MostrarRecintos(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Recintos", Modal)
    End Sub

    Public Shared Sub MostrarNiveles(ByVal Formulario As Form, ByVal Modal As Boolean)
        Mostrar(Formulario, "Niveles", Modal)
    End Sub

End Class
