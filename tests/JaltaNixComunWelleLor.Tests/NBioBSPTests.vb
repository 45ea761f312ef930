Imports System.IO
Imports JaltaNix.Comun.WelleLor
Imports NITGEN.SDK.NBioBSP
Imports Xunit

Module Huellas
    ''' <summary>Hex text of made-up terminal minutiae: 800 or 808 characters.</summary>
    Function Minucias(ByVal semilla As Integer, ByVal longitud As Integer) As String
        Dim texto As New System.Text.StringBuilder()
        For i As Integer = 0 To longitud \ 2 - 1
            texto.Append(((i * 7 + semilla * 31) Mod 256).ToString("X2"))
        Next
        Return texto.ToString()
    End Function

    Function Bytes(ByVal hex As String) As Byte()
        ' Reads the text two characters at a time as hex bytes; with an odd length the last
        ' character is dropped.
        Return Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray()
    End Function

    ''' <summary>
    ''' Validates the text with an empty second print, then looks it up with the same 5 that every
    ''' load in these tests uses; a result of 0 means no user matched.
    ''' </summary>
    Function Identificar(ByVal bio As NBioBSP, ByVal hex As String) As UInteger
        Return bio.ObtenerUsuario(bio.ValidarPatronHuellas(hex, ""), 5)
    End Function
End Module

Public Class NBioBSPTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so these prints are rebuilt every time: h1 holds
    ''' 400 bytes and h2 holds 404.
    ''' </summary>
    Private ReadOnly h1 As String = Minucias(1, 800)
    Private ReadOnly h2 As String = Minucias(2, 808)

    <Fact>
    Public Sub Tipo9_CargaEIdentificaCadaUsuario()
        Using bio As New NBioBSP()
            Assert.True(bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5))
            Assert.True(bio.CargarHuellaMemoria(1002, h2, "", 9, 0, 5))
            Assert.Equal(2UI, bio.ObtenerNumHuellasMemoria())
            Assert.Equal(1001UI, Identificar(bio, h1))
            Assert.Equal(1002UI, Identificar(bio, h2))
            ' Seed 3 was never loaded, so no user should match it.
            Assert.Equal(0UI, Identificar(bio, Minucias(3, 800)))
        End Using
    End Sub

    <Fact>
    Public Sub Tipo9_HuellaQueYaCoincideNoSeAnade()
        Using bio As New NBioBSP()
            bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5)
            ' Loading the same print under a second user still reports success, but the count
            ' stays at 1 and the print keeps resolving to the first user.
            Assert.True(bio.CargarHuellaMemoria(1002, h1, "", 9, 0, 5))
            Assert.Equal(1UI, bio.ObtenerNumHuellasMemoria())
            Assert.Equal(1001UI, Identificar(bio, h1))
        End Using
    End Sub

    <Fact>
    Public Sub ObtenerHFIR_LongitudSeleccionaElTipoDeMinucias()
        Using bio As New NBioBSP()
            Assert.NotNull(bio.ObtenerHFIR(h1, ""))
            Assert.NotNull(bio.ObtenerHFIR(h2, ""))
            ' 798 characters is neither accepted length, so no record is built.
            Assert.Null(bio.ObtenerHFIR(h1.Substring(0, 798), ""))
            ' An 800-character print paired with a second print is rejected.
            Assert.Null(bio.ObtenerHFIR(h1, h2))
            ' 808 characters keep all 404 bytes: their first 800 are another print.
            bio.CargarHuellaMemoria(1002, h2, "", 9, 0, 5)
            Assert.Equal(0UI, Identificar(bio, h2.Substring(0, 800)))
            ' With a second print, that one is converted.
            Assert.Equal(1002UI, bio.ObtenerUsuario(bio.ObtenerHFIR(Minucias(4, 808), h2), 5))
        End Using
    End Sub

    <Fact>
    Public Sub LimpiarHuellas_VaciaLaMemoria()
        Using bio As New NBioBSP()
            bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5)
            Assert.True(bio.LimpiarHuellas())
            Assert.Equal(0UI, bio.ObtenerNumHuellasMemoria())
            Assert.Equal(0UI, Identificar(bio, h1))
            ' The same user loads again after the clean.
            Assert.True(bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5))
            Assert.Equal(1001UI, Identificar(bio, h1))
        End Using
    End Sub

    <Fact>
    Public Sub BorrarHuellaUsbMemoria_QuitaSoloEseUsuario()
        Using bio As New NBioBSP()
            bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5)
            bio.CargarHuellaMemoria(1002, h2, "", 9, 0, 5)
            Assert.True(bio.BorrarHuellaUsbMemoria(1001))
            Assert.Equal(1UI, bio.ObtenerNumHuellasMemoria())
            Assert.Equal(0UI, Identificar(bio, h1))
            Assert.Equal(1002UI, Identificar(bio, h2))
        End Using
    End Sub

    <Fact>
    Public Sub GuardarYCargarFichero_OtraInstanciaIdentifica()
        ' A fresh Guid name keeps test runs from sharing a file, and the Finally block deletes it
        ' even when an assertion fails.
        Dim fichero As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")
        Try
            Using bio As New NBioBSP()
                bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5)
                bio.CargarHuellaMemoria(1002, h2, "", 9, 0, 5)
                Assert.True(bio.GuardarHuellasFichero(fichero))
                ' Saving again replaces the file.
                Assert.True(bio.GuardarHuellasFichero(fichero))
            End Using
            ' A separate instance starts empty, so the count of 2 can only come from the file.
            Using otra As New NBioBSP()
                Assert.True(otra.CargarHuellasFichero(fichero))
                Assert.Equal(2UI, otra.ObtenerNumHuellasMemoria())
                Assert.Equal(1002UI, Identificar(otra, h2))
            End Using
        Finally
            File.Delete(fichero)
        End Try
    End Sub

    <Fact>
    Public Sub CargarHuellasFichero_FicheroInexistenteSeAcepta()
        Using bio As New NBioBSP()
            bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5)
            ' A path that does not exist still returns True and leaves the print already in memory
            ' in place.
            Assert.True(bio.CargarHuellasFichero(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")))
            Assert.Equal(1UI, bio.ObtenerNumHuellasMemoria())
        End Using
    End Sub
End Class

''' <summary>
''' Jobs of the USB reader. The finger is put on the stand-in reader with NBioAPI.PlaceFinger; the
''' tests of this class run one after another.
''' </summary>
Public Class LectorUsbTests
    Private ReadOnly h1 As String = Minucias(1, 800)

    <Fact>
    Public Sub ObtenerHuellaUSB_IdentificaAlUsuarioYCierraElLector()
        Using bio As New NBioBSP()
            bio.CargarHuellaMemoria(1001, h1, "", 9, 0, 5)
            NBioAPI.PlaceFinger(Bytes(h1))
            Assert.Equal(1001UI, bio.ObtenerUsuario(bio.ObtenerHuellaUSB(), 5))
            ' Once capture returns, the device id is expected to read 0.
            Assert.Equal(0, bio.ObtenerIdDispositivoUSB())
        End Using
    End Sub

    <Fact>
    Public Sub SinDedo_CapturaYRegistroFallan()
        ' Sets no finger before the instance exists, so nothing placed by an earlier test is read.
        NBioAPI.PlaceFinger(Nothing)
        Using bio As New NBioBSP()
            Assert.Null(bio.ObtenerHuellaUSB())
            Assert.Equal(0, bio.ObtenerIdDispositivoUSB())
            ' Both outputs start with non-default values, so the checks below prove the failed
            ' capture overwrites them.
            Dim datos As String = "x"
            Dim hfir As Integer = 1
            Assert.False(bio.CapturarHuellaUsb(datos, hfir))
            Assert.Equal("", datos)
            Assert.Equal(0, hfir)
        End Using
    End Sub

    <Fact>
    Public Sub CapturarHuellaUsb_ElFirTextoSeCargaEIdentifica()
        Using bio As New NBioBSP()
            NBioAPI.PlaceFinger(Bytes(h1))
            Dim datos As String = ""
            Dim hfir As Integer = 0
            Assert.True(bio.CapturarHuellaUsb(datos, hfir))
            Assert.NotEqual(0, hfir)
            ' Unlike the hex loads, which pass type 9 and handle 0, captured text is loaded as
            ' type 1 with its handle, then found again through the hex print it came from.
            Assert.True(bio.CargarHuellaMemoria(7, datos, "", 1, hfir, 5))
            Assert.Equal(7UI, Identificar(bio, h1))
        End Using
    End Sub

    <Fact>
    Public Sub CapturarHuellaUsb_CalidadBajaLanza()
        Using bio As New NBioBSP()
            NBioAPI.PlaceFinger(Bytes(h1), NBioAPI.Type.QUALITY.QUALITY_BAD)
            Dim datos As String = ""
            Dim hfir As Integer = 0
            ' Assert.Throws(Of Exception) passes only for a plain Exception, not a derived type,
            ' and the lambda is a Function because the capture returns a value.
            Assert.Throws(Of Exception)(Function() bio.CapturarHuellaUsb(datos, hfir))
        End Using
    End Sub
End Class
