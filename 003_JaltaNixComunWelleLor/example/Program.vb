' Example of the JaltaNix.Comun.WelleLor library: loads two users from terminal minutiae (hex
' text), identifies one of them and an unknown print, saves the prints to a file and loads that
' file into a new instance.
Imports JaltaNix.Comun.WelleLor

Module Program

    ''' <summary>
    ''' Hex text of made-up minutiae: 800 characters (400 bytes) or 808 (404 bytes).
    ''' </summary>
    Function Minucias(ByVal semilla As Integer, ByVal longitud As Integer) As String
        Dim texto As New System.Text.StringBuilder()
        For i As Integer = 0 To longitud \ 2 - 1
            texto.Append(((i * 7 + semilla * 31) Mod 256).ToString("X2"))
        Next
        Return texto.ToString()
    End Function

    Sub Main()
        Dim huella1001 As String = Minucias(1, 800)
        Dim huella1002 As String = Minucias(2, 808)
        Dim desconocida As String = Minucias(3, 800)
        Dim fichero As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "huellas.db")

        Using bio As New NBioBSP()
            Console.WriteLine("Usuario 1001 cargado: " & bio.CargarHuellaMemoria(1001, huella1001, "", 9, 0, 5))
            Console.WriteLine("Usuario 1002 cargado: " & bio.CargarHuellaMemoria(1002, huella1002, "", 9, 0, 5))
            Console.WriteLine("Huella de 1002 identificada como: " & bio.ObtenerUsuario(bio.ValidarPatronHuellas(huella1002, ""), 5))
            Console.WriteLine("Huella desconocida identificada como: " & bio.ObtenerUsuario(bio.ValidarPatronHuellas(desconocida, ""), 5))
            Console.WriteLine("Guardado en " & fichero & ": " & bio.GuardarHuellasFichero(fichero))
        End Using

        Using otra As New NBioBSP()
            Console.WriteLine("Cargado del fichero: " & otra.CargarHuellasFichero(fichero))
            Console.WriteLine("Huellas en memoria: " & otra.ObtenerNumHuellasMemoria())
        End Using
    End Sub

End Module
