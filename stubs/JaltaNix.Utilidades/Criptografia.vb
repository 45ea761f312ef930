' Stand-in for the maker's JaltaNix.Utilidades.Cripto.Criptografia: Rijndael (AES) encryption of
' text with a key phrase, the result in Base64.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Cripto

    Public Class Criptografia

        Private Shared ReadOnly Sal As Byte() = Encoding.UTF8.GetBytes("JaltaNix.Cripto")

        Public Shared Function CifradoRijndael(ByVal Texto As String, ByVal Clave As String) As String
            Using algoritmo As RijndaelManaged = CrearAlgoritmo(Clave), salida As New MemoryStream
                Using cifrador As New CryptoStream(salida, algoritmo.CreateEncryptor(), CryptoStreamMode.Write)
                    Dim datos As Byte() = Encoding.UTF8.GetBytes(If(Texto, String.Empty))
                    cifrador.Write(datos, 0, datos.Length)
                End Using
                Return Convert.ToBase64String(salida.ToArray)
            End Using
        End Function

        ''' <summary>Reverses CifradoRijndael; an empty text stays empty.</summary>
        Public Shared Function DescifradoRijndael(ByVal TextoCifrado As String, ByVal Clave As String) As String
            If String.IsNullOrEmpty(TextoCifrado) Then Return String.Empty
            Using algoritmo As RijndaelManaged = CrearAlgoritmo(Clave), salida As New MemoryStream
                Using descifrador As New CryptoStream(salida, algoritmo.CreateDecryptor(), CryptoStreamMode.Write)
                    Dim datos As Byte() = Convert.FromBase64String(TextoCifrado)
                    descifrador.Write(datos, 0, datos.Length)
                End Using
                Return Encoding.UTF8.GetString(salida.ToArray)
            End Using
        End Function

        Private Shared Function CrearAlgoritmo(ByVal Clave As String) As RijndaelManaged
            Dim derivada As New Rfc2898DeriveBytes(If(Clave, String.Empty), Sal, 1000)
            Dim algoritmo As New RijndaelManaged
            algoritmo.Key = derivada.GetBytes(32)
            algoritmo.IV = derivada.GetBytes(16)
            Return algoritmo
        End Function

    End Class

End Namespace
