' Stand-in for the maker's AMUsuarios.GesUsuario: the users' permissions and their
' administration screen (plain). The options a user may not use are listed in AMUsuarios.ini in
' the working folder, one line a user: user=option,option. A user not listed may use them all.
Imports System.IO

Public Class GesUsuario

    Private Const FICHERO_PERMISOS As String = "AMUsuarios.ini"

    ''' <summary>True when the user may use the option (a command's name).</summary>
    Public Function TienePermiso(ByVal Usuario As String, ByVal Opcion As String) As Boolean
        Dim Fichero As String = Path.Combine(Environment.CurrentDirectory, FICHERO_PERMISOS)
        If Not File.Exists(Fichero) Then Return True
        For Each Linea As String In File.ReadAllLines(Fichero)
            Dim Partes() As String = Linea.Split("="c)
            If Partes.Length = 2 AndAlso String.Equals(Partes(0).Trim, Usuario, StringComparison.OrdinalIgnoreCase) Then
                For Each Denegada As String In Partes(1).Split(","c)
                    If String.Equals(Denegada.Trim, Opcion, StringComparison.OrdinalIgnoreCase) Then Return False
                Next
            End If
        Next
        Return True
    End Function

    ''' <summary>Opens the user-administration screen (plain) in the window passed in.</summary>
    Public Sub MostrarAdministrador(ByVal Formulario As Form, ByVal Usuario As CUsuarios)
        Dim Pantalla As New Form With {.Text = "Administrador de Usuarios", .Name = "Administrador de Usuarios"}
        Pantalla.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = "Usuario: " & Usuario.Nombre & vbCrLf & "Empresa: " & Usuario.NúmeroEmpresa & " " & Usuario.NombreEmpresa & " " & Usuario.AñoEmpresa})
        If Formulario.IsMdiContainer Then Pantalla.MdiParent = Formulario
        Pantalla.Show()
    End Sub

End Class
