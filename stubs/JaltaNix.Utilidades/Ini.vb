' Stand-in for the maker's JaltaNix.Utilidades.Sistema.Ini: reads and writes ini files in managed code.
Imports System.IO
Imports System.Text

Namespace Sistema

    Public Class Ini

        Private Shared ReadOnly Codificacion As New UTF8Encoding(False)

        ''' <summary>Writes Key=Value in [Section], creating the file, the section or the key as needed.</summary>
        Public Sub IniWrite(ByVal Fichero As String, ByVal Seccion As String, ByVal Clave As String, ByVal Valor As String)
            Dim lineas As New List(Of String)
            If File.Exists(Fichero) Then lineas.AddRange(File.ReadAllLines(Fichero, Codificacion))
            Dim inicio As Integer = BuscarSeccion(lineas, Seccion)
            If inicio < 0 Then
                lineas.Add("[" & Seccion & "]")
                lineas.Add(Clave & "=" & Valor)
            Else
                Dim i As Integer = inicio + 1
                Dim insertar As Integer = i
                Do While i < lineas.Count AndAlso Not lineas(i).Trim.StartsWith("[")
                    If NombreClave(lineas(i)) = Clave.ToUpperInvariant Then
                        lineas(i) = Clave & "=" & Valor
                        File.WriteAllLines(Fichero, lineas, Codificacion)
                        Exit Sub
                    End If
                    If lineas(i).Trim <> String.Empty Then insertar = i + 1
                    i += 1
                Loop
                lineas.Insert(insertar, Clave & "=" & Valor)
            End If
            File.WriteAllLines(Fichero, lineas, Codificacion)
        End Sub

        ''' <summary>Reads Key in [Section]; Defecto when the file, section or key is missing.</summary>
        Public Function IniRead(ByVal Fichero As String, ByVal Seccion As String, ByVal Clave As String, Optional ByVal Defecto As String = "") As String
            If Not File.Exists(Fichero) Then Return Defecto
            Dim lineas As New List(Of String)(File.ReadAllLines(Fichero, Codificacion))
            Dim i As Integer = BuscarSeccion(lineas, Seccion)
            If i < 0 Then Return Defecto
            i += 1
            Do While i < lineas.Count AndAlso Not lineas(i).Trim.StartsWith("[")
                If NombreClave(lineas(i)) = Clave.ToUpperInvariant Then
                    Return lineas(i).Substring(lineas(i).IndexOf("="c) + 1).Trim
                End If
                i += 1
            Loop
            Return Defecto
        End Function

        Private Shared Function BuscarSeccion(ByVal lineas As List(Of String), ByVal Seccion As String) As Integer
            Return lineas.FindIndex(Function(l) l.Trim.ToUpperInvariant = "[" & Seccion.ToUpperInvariant & "]")
        End Function

        Private Shared Function NombreClave(ByVal linea As String) As String
            Dim igual As Integer = linea.IndexOf("="c)
            If igual < 0 Then Return Nothing
            Return linea.Substring(0, igual).Trim.ToUpperInvariant
        End Function

    End Class

End Namespace
