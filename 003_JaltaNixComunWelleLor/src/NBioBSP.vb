' Wraps the NITGEN NBioBSP SDK to build fingerprint FIRs, keep them in an in-memory 1:N search
' engine, and drive the USB reader. The constructor creates one NBioAPI, then derives the NSearch
' engine, IndexSearch and Export helpers from it and starts the engine. Hex minutiae strings are
' turned into HFIR handles by ObtenerHFIR. CargarHuellaMemoria checks each new handle against the
' engine with ObtenerUsuario, adds it with AddFIR, and records it by user code in a dictionary
' that owns the handle until it is removed, cleared or disposed. Capture methods open reader 255,
' capture or enroll, then close it again. Failures come back as False, Nothing or 0 and are
' written to a daily log only when Depuracion.txt sits beside the assembly.
Imports System.IO
Imports NITGEN.SDK.NBioBSP

Public Class NBioBSP
    Implements IDisposable
    ''' <summary>
    ''' Written as the module part of every log line, before the slash and the calling method name.
    ''' </summary>
    Const NOMBRE_MODULO As String = "NBioBSP"

    ''' <summary>
    ''' Set at the end of dispose so a second Dispose call returns at once instead of disposing the
    ''' SDK objects twice.
    ''' </summary>
    Private m_ObjLiberado As Boolean

    ''' <summary>
    ''' Parent of the three SDK helpers below; it is created first and disposed last.
    ''' </summary>
    Private m_BioAPI As NBioAPI
    ''' <summary>
    ''' The 1:N database: every add, identify, remove, count, save and load in this class goes
    ''' through this engine.
    ''' </summary>
    Private objNSearch As NBioAPI.NSearch
    ''' <summary>
    ''' Cleared and disposed before objNSearch during dispose.
    ''' </summary>
    Private m_indexSearch As NBioAPI.IndexSearch
    ''' <summary>
    ''' Used only by ObtenerHFIR to turn minutiae byte arrays into FIR handles.
    ''' </summary>
    Private m_Export As NBioAPI.Export
    ''' <summary>
    ''' The date in the name is fixed at construction, so an instance that lives past midnight keeps
    ''' writing to the first day's file.
    ''' </summary>
    Private m_FicheroLog As String
    ''' <summary>
    ''' Decided once in the constructor; RegistrarLogFichero writes nothing while it is False.
    ''' </summary>
    Private m_RegistrarLog As Boolean
    Private m_UbicacionLocal As String

    ''' <summary>
    ''' Both dictionaries are keyed by user code. They keep the loaded FIRs alive and block
    ''' reloading a code until it is removed or the prints are cleared.
    ''' </summary>
    Private m_dicHuellasUsb As Dictionary(Of Long, NBioAPI.Type.INPUT_FIR)
    ''' <summary>
    ''' Holds handles built by ObtenerHFIR for type-9 loads, while m_dicHuellasUsb holds the
    ''' text-encoded INPUT_FIR entries from the other load path.
    ''' </summary>
    Private m_dicHuellas As Dictionary(Of Long, NBioAPI.Type.HFIR)
    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' Any exception here is caught and logged, so construction never throws. Fields set before
        ' the failing step stay as they are, and later ones stay Nothing.
        Try
            m_ObjLiberado = False
            ' The LOG folder and the Depuracion.txt switch are looked up next to the assembly
            ' file, not in the current working directory.
            m_UbicacionLocal = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

            If (Not Directory.Exists(Path.Combine(m_UbicacionLocal, "LOG"))) Then Directory.CreateDirectory(Path.Combine(m_UbicacionLocal, "LOG"))
            m_FicheroLog = Path.Combine(m_UbicacionLocal, "LOG", "NBioBSP_log_" + Now.ToString("yyyy_MM_dd") + ".txt")
            m_BioAPI = New NBioAPI()
            ' NSearch, IndexSearch and Export are each built on m_BioAPI, which is why dispose
            ' releases them before m_BioAPI.
            objNSearch = New NBioAPI.NSearch(m_BioAPI)
            m_indexSearch = New NBioAPI.IndexSearch(m_BioAPI)
            m_Export = New NBioAPI.Export(m_BioAPI)
            m_dicHuellasUsb = New Dictionary(Of Long, NBioAPI.Type.INPUT_FIR)()
            m_dicHuellas = New Dictionary(Of Long, NBioAPI.Type.HFIR)()

            ' The engine must be initialised before AddFIR or IdentifyData are used. A nonzero
            ' result is only logged, and construction goes on.
            Dim ret As UInt32 = objNSearch.InitEngine()

            If ret <> 0 Then
                Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "Inicio")
            End If
            ' Only the presence of the file matters; its content is never read.
            If File.Exists(Path.Combine(m_UbicacionLocal, "Depuracion.txt")) Then
                m_RegistrarLog = True
            Else
                m_RegistrarLog = False
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "Iniciar Clase")
        End Try
    End Sub
    ''' <summary>
    ''' Passes True so that dispose also releases the dictionaries and SDK objects, not only the
    ''' flag.
    ''' </summary>
    Public Overridable Overloads Sub Dispose() Implements IDisposable.Dispose
        Me.dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' With LiberacionManual False, only the flag is set and no SDK object is touched.
    ''' </summary>
    Protected Overridable Overloads Sub dispose(ByVal LiberacionManual As Boolean)
        ' revisa si el objeto ya se ha liberado.
        If Me.m_ObjLiberado Then Return

        If LiberacionManual Then
            ' liberacion de recursos manejados

            If Me.m_dicHuellas IsNot Nothing Then
                ' This class owns every HFIR stored in m_dicHuellas and releases them here, in
                ' LimpiarHuellas and in BorrarHuellaUsbMemoria. Callers must not dispose those
                ' handles themselves.
                For Each valor As NBioAPI.Type.HFIR In Me.m_dicHuellas.Values
                    ' Assigning Nothing clears only the loop variable; the dictionary is emptied
                    ' by Clear below.
                    valor.Dispose()
                    valor = Nothing
                Next
                Me.m_dicHuellas.Clear()
                Me.m_dicHuellas = Nothing
            End If
            If Me.m_dicHuellasUsb IsNot Nothing Then
                For Each valor As NBioAPI.Type.INPUT_FIR In Me.m_dicHuellasUsb.Values
                    ' Any exception from disposing one handle is swallowed, so the loop goes on
                    ' and still releases the remaining entries.
                    Try
                        Try
                            If valor.InputFIR.FIRinBSP IsNot Nothing Then
                                valor.InputFIR.FIRinBSP.Dispose()
                                valor.InputFIR.FIRinBSP = Nothing
                            End If
                        Catch ex As Exception

                        End Try
                    Catch ex As AccessViolationException
                        MsgBox(ex.Message)
                    End Try
                    ' The text FIR string is dropped together with the handle for each entry.
                    valor.InputFIR.TextFIR = Nothing

                Next
                Me.m_dicHuellasUsb.Clear()
                Me.m_dicHuellasUsb = Nothing
            End If
            ' The Export helper is only dereferenced here, not disposed.
            If (Not m_Export Is Nothing) Then
                m_Export = Nothing
            End If
            If (Not m_indexSearch Is Nothing) Then
                ' Each engine is emptied with ClearDB before Dispose, and the order IndexSearch,
                ' NSearch, NBioAPI keeps the parent alive until its children are gone.
                m_indexSearch.ClearDB()
                m_indexSearch.Dispose()
                m_indexSearch = Nothing
            End If
            If (Not objNSearch Is Nothing) Then
                objNSearch.ClearDB()
                objNSearch.Dispose()
                objNSearch = Nothing
            End If
            If (Not m_BioAPI Is Nothing) Then
                m_BioAPI.Dispose()
                m_BioAPI = Nothing
            End If
        End If

        ' liberacion de recursos no manejados

        m_ObjLiberado = True
    End Sub

    ''' <summary>
    ''' Carga una serie de huellas dactilares y el HFIR asociado en la base 
    ''' de datos de objeto NBio
    ''' </summary>
    ''' <param name="CodUsuario">Identificador para la huella a añadir</param>
    ''' <param name="Huella1">Dato asociado con la primera huella </param>
    ''' <param name="Huella2">Dato asociado con la segunda huella </param>
    ''' <param name="TipoHuella">Tipo huella (9=FIR)</param>
    ''' <returns></returns>
    Public Function CargarHuellaMemoria(ByVal CodUsuario As Long, ByVal Huella1 As String, ByVal Huella2 As String, ByVal TipoHuella As Byte, ByVal pHFIR As Long, ByVal Nivel As Integer) As Boolean
        ' Two load paths are chosen by TipoHuella. A result of True only means no attempt failed.
        ' A pair that yields no FIR, a print the engine already matches, or a code already in a
        ' dictionary all return True without adding anything.
        Dim FIR As NBioAPI.Type.HFIR = Nothing
        Dim FPInfo As NBioAPI.NSearch.FP_INFO
        Dim m_ObjInputFIR As NBioAPI.Type.INPUT_FIR = Nothing
        Dim iRes As UInt32 = 0
        Dim numError As Long = 0
        Try
            ' Type 9 means Huella1 and Huella2 are hex minutiae strings, which ObtenerHFIR
            ' converts into a new HFIR handle.
            If TipoHuella = 9 Then
                Me.RegistrarLogFichero(String.Format("Usuario: {0}. Calculando FIR...", CodUsuario), NOMBRE_MODULO, "CargarHuellaMemoria")
                FIR = Me.ObtenerHFIR(Huella1, Huella2)
                If FIR IsNot Nothing Then
                    Me.RegistrarLogFichero(String.Format("Usuario: {0}. FIR = {1}. Buscando usuario...", CodUsuario, FIR.hFIR), NOMBRE_MODULO, "CargarHuellaMemoria")
                    ' ObtenerUsuario returns 0 both for "no match" and for an engine error or
                    ' exception, so either one leads on to loading the print.
                    iRes = Me.ObtenerUsuario(FIR, Nivel)
                    ' A nonzero id means this print is already in the engine under some user code,
                    ' possibly a different one. The fresh handle is then disposed and nothing is
                    ' added.
                    If iRes = 0 Then
                        Me.RegistrarLogFichero(String.Format("Huella no encontrada, cargando huella en memoria. Usuario: {0}. FIR: {1}", CodUsuario, FIR.hFIR), NOMBRE_MODULO, "CargarHuellaMemoria")
                        If Me.m_dicHuellas Is Nothing Then
                            Me.m_dicHuellas = New Dictionary(Of Long, NBioAPI.Type.HFIR)()
                            Me.RegistrarLogFichero(String.Format("Creando diccionario de huellas"), NOMBRE_MODULO, "CargarHuellaMemoria")
                        End If
                        If Not Me.m_dicHuellas.ContainsKey(CodUsuario) Then
                            Me.RegistrarLogFichero(String.Format("Añadiendo huella {0} al diccionario", CodUsuario), NOMBRE_MODULO, "CargarHuellaMemoria")
                            ' The entry goes into the dictionary only after AddFIR succeeds, so
                            ' a failed load can be retried with the same code.
                            ' CodUsuario is a Long converted to UInt32 here. A negative value or
                            ' one above 4294967295 throws OverflowException, which the outer Catch
                            ' counts as an error.
                            If Not Me.CargarHuellaMemoria(FIR, CodUsuario) Then
                                Me.RegistrarLogFichero(String.Format("La huella {0} con HFIR {1} no se ha cargado en el modulo NBioBSP", CodUsuario, FIR.hFIR), NOMBRE_MODULO, "CargarHuellaMemoria")
                                numError += 1
                                ' The handle is never stored after a failed AddFIR, so it is
                                ' released here to avoid keeping an orphan handle.
                                FIR.Dispose()
                            Else
                                Me.m_dicHuellas.Add(CodUsuario, FIR)
                                Me.RegistrarLogFichero(String.Format("La huella {0} con HFIR {1} se ha cargado en el modulo NBioBSP", CodUsuario, FIR.hFIR), NOMBRE_MODULO, "CargarHuellaMemoria")
                            End If
                        Else
                            Me.RegistrarLogFichero(String.Format("La huella {0} ya existe en el diccionario", CodUsuario), NOMBRE_MODULO, "CargarHuellaMemoria")
                            ' A duplicate code keeps the handle loaded first, and the new one is
                            ' released.
                            FIR.Dispose()
                        End If
                    Else
                        ' Reached when the print was identified as already loaded.
                        FIR.Dispose()
                    End If
                Else
                    Me.RegistrarLogFichero(String.Format("Usuario: {0}. No se ha podido calcular FIR. H1:<<{1}>>. H2:<<{2}>>", CodUsuario, Huella1, Huella2), NOMBRE_MODULO, "CargarHuellaMemoria")
                End If
            Else
                ' Any other type treats Huella1 as a text-encoded FIR and pHFIR as a raw native
                ' handle value supplied by the caller. Huella2 is not used on this path.
                m_ObjInputFIR = New NBioAPI.Type.INPUT_FIR()

                m_ObjInputFIR.Form = NBioAPI.Type.INPUT_FIR_FORM.TEXTENCODE
                m_ObjInputFIR.InputFIR.FIR = New NBioAPI.Type.FIR()
                m_ObjInputFIR.InputFIR.TextFIR = New NBioAPI.Type.FIR_TEXTENCODE()
                m_ObjInputFIR.InputFIR.TextFIR.TextFIR = Huella1
                m_ObjInputFIR.InputFIR.FIRinBSP = New NBioAPI.Type.HFIR()
                ' New IntPtr(Long) throws OverflowException in a 32-bit process when pHFIR is
                ' outside the Int32 range; the outer Catch logs it and counts an error.
                m_ObjInputFIR.InputFIR.FIRinBSP.hFIR = New System.IntPtr(pHFIR)
                If Me.m_dicHuellasUsb Is Nothing Then
                    Me.RegistrarLogFichero(String.Format("Creando diccionario de huellas"), NOMBRE_MODULO, "CargarHuellaMemoria")
                    Me.m_dicHuellasUsb = New Dictionary(Of Long, NBioAPI.Type.INPUT_FIR)()
                End If
                ' Unlike the type-9 path, no identification runs here. Only the user code is
                ' checked for duplicates, so the same print can be loaded under two codes.
                If Not Me.m_dicHuellasUsb.ContainsKey(CodUsuario) Then
                    Me.RegistrarLogFichero(String.Format("Añadiendo huella nitgen {0} al diccionario", CodUsuario), NOMBRE_MODULO, "CargarHuellaMemoria")
                    ' CodUsuario is narrowed to UInt32 here, with the same overflow behaviour as
                    ' the type-9 path.
                    If Not Me.CargarHuellaUsbMemoria(m_ObjInputFIR, CodUsuario) Then
                        Me.RegistrarLogFichero(String.Format("La huella nitgen {0} con HFIR {1} no se ha cargado en el modulo NBioBSP", CodUsuario, m_ObjInputFIR.InputFIR.FIRinBSP.hFIR), NOMBRE_MODULO, "CargarHuellaMemoria")
                        numError += 1
                    Else
                        ' Recorded only after AddFIR succeeds, so the dictionary and the engine
                        ' list the same codes.
                        Me.m_dicHuellasUsb.Add(CodUsuario, m_ObjInputFIR)
                        Me.RegistrarLogFichero(String.Format("La huella nitgen {0} con HFIR {1} se ha cargado en el modulo NBioBSP", CodUsuario, m_ObjInputFIR.InputFIR.FIRinBSP.hFIR), NOMBRE_MODULO, "CargarHuellaMemoria")
                    End If
                Else
                    Me.RegistrarLogFichero(String.Format("La huella {0} nitgen ya existe en el diccionario", CodUsuario), NOMBRE_MODULO, "CargarHuellaMemoria")
                End If
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "CargarHuellaMemoria")
            numError += 1
        End Try

Finalizar:

        Return (numError = 0)

    End Function
    ''' <summary>
    ''' Obtiene el HFIR asociado a un par de huellas dactilares
    ''' </summary>
    ''' <param name="Huella1">Dato asociado con la primera huella </param>
    ''' <param name="Huella2">Dato asociado con la segunda huella </param>
    ''' <returns></returns>
    Public Function ValidarPatronHuellas(ByVal Huella1 As String, ByVal Huella2 As String) As NBioAPI.Type.HFIR
        ' The handle returned is not stored in either dictionary, so this class never disposes it.
        ' Nothing is returned when the strings are rejected or conversion fails.
        Dim Fir As NBioAPI.Type.HFIR = Nothing
        Try
            Fir = Me.ObtenerHFIR(Huella1, Huella2)
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "ValidarPatronHuellas")
        End Try
        Return Fir
    End Function
    ''' <summary>
    ''' Borra todas las huellas dactilares cargadas en memoria
    ''' </summary>
    ''' <returns></returns>
    Public Function LimpiarHuellas() As Boolean

        Dim numError As Long = 0
        ' ClearDB empties the search engine, and m_dicHuellas and m_dicHuellasUsb are emptied
        ' too, so the same user codes can be loaded again.
        Try
            ' Para borrar todos los usuarios debemos instanciar un objeto NBioBSP.NBioAPI.NSearch
            objNSearch.ClearDB()
            ' The keys are copied first because QuitarHuellaDiccionarios removes entries, and
            ' removing from a Dictionary while enumerating its Keys throws
            ' InvalidOperationException.
            Dim Codigos As New List(Of Long)
            If Me.m_dicHuellas IsNot Nothing Then Codigos.AddRange(Me.m_dicHuellas.Keys)
            If Me.m_dicHuellasUsb IsNot Nothing Then Codigos.AddRange(Me.m_dicHuellasUsb.Keys)
            For Each CodUsuario As Long In Codigos
                ' A code found in both dictionaries is visited twice; the second call finds
                ' nothing left and does nothing.
                Me.QuitarHuellaDiccionarios(CodUsuario)
            Next
        Catch ex As Exception

            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "LimpiarHuellas")
            numError += 1
        End Try
        Return (numError = 0)

    End Function
    ''' <summary>
    ''' Obtiene el id del usuario asociado a un FIR (identificación 1:N)
    ''' </summary>
    ''' <param name="HFIR">información del FIR a buscar</param>
    ''' <param name="iSecurity">Nivel de seguridad</param>
    ''' <returns></returns>
    Public Function ObtenerUsuario(ByVal HFIR As NBioAPI.Type.HFIR, ByRef iSecurity As Object) As UInt32
        ' The return value 0 covers no match, an SDK error and an exception alike, so callers
        ' cannot tell these apart.
        Dim FPInfo As New NBioAPI.NSearch.FP_INFO()
        Dim iRes As UInt32
        Dim numError As Long = 0
        Dim idUsuarioEncontrado As UInt32 = 0
        Dim huellasMemoria As UInt32 = 0
        Try
            ' A 1:N search of HFIR against everything added to objNSearch. iSecurity is passed
            ' through as the security level and may be changed by the SDK.
            iRes = objNSearch.IdentifyData(HFIR, iSecurity, FPInfo)
            If iRes <> 0 Then
                Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(iRes).ToString(), NOMBRE_MODULO, "ObtenerUsuario")
                GoTo Finalizar
            End If
            ' A non-empty ID is converted implicitly to UInt32 on assignment.
            If Not String.IsNullOrEmpty(FPInfo.ID) Then
                idUsuarioEncontrado = FPInfo.ID
            Else
                ' The count is read only to make the log message more useful.
                huellasMemoria = Me.ObtenerNumHuellasMemoria()
                Me.RegistrarLogFichero(String.Format("No se encuentra ID para HFIR={0}. Huellas en la base de datos {1}", HFIR.hFIR, huellasMemoria), NOMBRE_MODULO, "ObtenerUsuario")
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "ObtenerUsuario")
            numError += 1
        End Try
Finalizar:
        If (numError = 0) Then
            Return (idUsuarioEncontrado)
        Else
            Return (0)
        End If
    End Function
    ''' <summary>
    ''' Obtiene el FIR de una lista de minucias
    ''' </summary>
    ''' <param name="DatosHuella1">Cadena de datos con la primera huella</param>
    ''' <param name="DatosHuella2">Cadena de datos con la segunda huella</param>
    ''' <returns></returns>
    Public Function ObtenerHFIR(ByVal DatosHuella1 As String, ByVal DatosHuella2 As String) As NBioAPI.Type.HFIR
        ' Each input string holds two hex digits per byte. Length 800 gives 400 bytes and length
        ' 808 gives 404; any other length returns Nothing. For example, an 800-character string
        ' gives bMinconData indices 0 to 399 and a dataLen of 400. When a second string is given,
        ' it must have the same length as the first.
        Dim FIRTextEncode As NBioAPI.Type.FIR_TEXTENCODE = New NBioAPI.Type.FIR_TEXTENCODE()
        Dim bMinconData As Byte()
        Dim bMinconData2 As Byte()
        Dim MCType As NBioAPI.Type.MINCONV_DATA_TYPE = 0
        Dim i As Short
        Dim numError As Int32 = 0
        Dim dataLen As UInt32
        Dim inputMode As Integer
        Dim I_outFIR As NBioAPI.Type.HFIR = Nothing
        Dim ret As UInt32
        Try
            ' The length check applies only when a second string is given; an empty second string
            ' skips it.
            If DatosHuella2 <> "" Then
                If Len(DatosHuella1) <> Len(DatosHuella2) Then
                    numError = numError + 1
                End If
            End If


            If numError = 0 Then
                ' The string length alone selects the byte count passed as dataLen and the MCType
                ' passed to the converter.
                Select Case Len(DatosHuella1)
                    Case 800
                        inputMode = 5
                        dataLen = 400
                        MCType = 5
                    Case 808
                        inputMode = 7
                        dataLen = 404
                        MCType = 7
                    Case Else
                        numError = numError + 1
                End Select
            End If

            If numError = 0 Then
                ' Only lengths 800 and 808 reach this point, so Len / 2 - 1 is always a whole
                ' number, such as 399 or 403.
                ReDim bMinconData(Len(DatosHuella1) / 2 - 1)
                For i = 0 To Len(DatosHuella1) / 2 - 1
                    ' Pair i sits at character position 2i+1. For instance, the pair "A0" becomes
                    ' Val("&HA0") = 160.
                    bMinconData(i) = Val("&H" + Mid(DatosHuella1, (i * 2) + 1, 2))
                Next i

                ReDim bMinconData2(Len(DatosHuella1) / 2 - 1)
                ' With an empty second string, Len is 0 and the loop runs from 0 to -1, so it does
                ' nothing and the array stays all zeros.
                For i = 0 To Len(DatosHuella2) / 2 - 1
                    bMinconData2(i) = Val("&H" + Mid(DatosHuella2, (i * 2) + 1, 2))
                Next i

                ' With two strings, the FIR is built from the second one; with only one string, it
                ' is built from the first.
                If DatosHuella2 <> "" Then
                    ret = m_Export.FDxToNBioBSPEx(bMinconData2, dataLen, MCType, NBioAPI.Type.FIR_PURPOSE.IDENTIFY, I_outFIR)
                Else
                    ret = m_Export.FDxToNBioBSPEx(bMinconData, dataLen, MCType, NBioAPI.Type.FIR_PURPOSE.IDENTIFY, I_outFIR)
                    m_BioAPI.GetTextFIRFromHandle(I_outFIR, FIRTextEncode, True)
                End If

                ' Any nonzero result from the converter makes the method return Nothing, even if
                ' I_outFIR was assigned.
                If ret <> 0 Then
                    numError = numError + 1
                    Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "ObtenerHFIR")
                End If

            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "ObtenerFIR")
            numError += 1
        End Try
        If numError = 0 Then
            Return I_outFIR
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Carga una huella dactilar en la base de datos de objeto NBio
    ''' </summary>
    ''' <param name="HFIR">Objeto de tipo HFIR asociado a una huella dactilar</param>
    ''' <param name="IdUsuario">Identificador para la huella</param>
    ''' <returns></returns>
    Public Function CargarHuellaMemoria(ByVal HFIR As NBioAPI.Type.HFIR, ByVal IdUsuario As UInt32) As Boolean
        ' Adds one handle to the engine under IdUsuario but does not record it in m_dicHuellas.
        ' Direct callers therefore keep ownership of the handle, and the duplicate-code check does
        ' not see it.
        Dim numError As Long = 0
        Dim ListaUsuarios As NBioAPI.NSearch.FP_INFO() = Nothing
        Try
            ' The FP_INFO list returned by AddFIR is discarded.
            Dim ret As UInt32 = objNSearch.AddFIR(HFIR, IdUsuario, ListaUsuarios)

            If ret <> 0 Then
                Me.RegistrarLogFichero(String.Format("Error: {0}", NBioAPI.Error.GetErrorDescription(ret).ToString()), NOMBRE_MODULO, "CargarHuellaMemoria")
                numError += 1
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "CargarHuellaMemoria")
            numError += 1
        End Try

        Return (numError = 0)
    End Function

    ''' <summary>
    ''' Carga una huella dactilar en la base de datos de objeto NBio
    ''' </summary>
    ''' <param name="HFIR">Objeto de tipo INPUT_FIR asociado a una huella dactilar</param>
    ''' <param name="IdUsuario">Identificador para la huella</param>
    ''' <returns></returns>
    Public Function CargarHuellaUsbMemoria(ByVal HFIR As NBioAPI.Type.INPUT_FIR, ByVal IdUsuario As UInt32) As Boolean
        ' Same as the HFIR overload, but passes an INPUT_FIR, so the engine accepts text-encoded
        ' or handle forms. It does not touch m_dicHuellasUsb either.
        Dim numError As Long = 0
        Dim ListaUsuarios As NBioAPI.NSearch.FP_INFO() = Nothing
        Try
            Dim ret As UInt32 = objNSearch.AddFIR(HFIR, IdUsuario, ListaUsuarios)

            If ret <> 0 Then
                Me.RegistrarLogFichero(String.Format("Error: {0}", NBioAPI.Error.GetErrorDescription(ret).ToString()), NOMBRE_MODULO, "CargarHuellaUsbMemoria")
                numError += 1
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "CargarHuellaUsbMemoria")
            numError += 1
        End Try

        Return (numError = 0)
    End Function
    ''' <summary>
    ''' Borra una huella del objeto NBio
    ''' </summary>
    ''' <param name="IdUsuario"></param>
    ''' <returns></returns>
    Public Function BorrarHuellaUsbMemoria(ByVal IdUsuario As UInt32) As Boolean
        ' Removes the user code from the engine whichever load path added it, so it also clears
        ' m_dicHuellas entries despite the name.
        Dim numError As Long = 0
        Try
            ' An exception or a nonzero SDK result makes this return False. On success the code
            ' is also removed from the dictionaries.
            Dim ret As UInt32 = objNSearch.RemoveUser(IdUsuario)
            If ret <> 0 Then
                Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "BorrarHuellaUsbMemoria")
                numError += 1
            Else
                ' Dictionary entries go only after the engine removal succeeds, so on failure both
                ' still agree the code is loaded.
                Me.QuitarHuellaDiccionarios(IdUsuario)
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "BorrarHuellaUsbMemoria")
            numError += 1
        End Try

        Return (numError = 0)
    End Function
    ''' <summary>
    ''' Codes absent from both dictionaries are ignored. Each stored handle is disposed before its
    ''' entry is removed, because nothing else holds it after removal.
    ''' </summary>
    Private Sub QuitarHuellaDiccionarios(ByVal CodUsuario As Long)
        If Me.m_dicHuellas IsNot Nothing AndAlso Me.m_dicHuellas.ContainsKey(CodUsuario) Then
            Me.m_dicHuellas(CodUsuario).Dispose()
            Me.m_dicHuellas.Remove(CodUsuario)
        End If
        If Me.m_dicHuellasUsb IsNot Nothing AndAlso Me.m_dicHuellasUsb.ContainsKey(CodUsuario) Then
            Dim valor As NBioAPI.Type.INPUT_FIR = Me.m_dicHuellasUsb(CodUsuario)
            If valor.InputFIR.FIRinBSP IsNot Nothing Then valor.InputFIR.FIRinBSP.Dispose()
            Me.m_dicHuellasUsb.Remove(CodUsuario)
        End If
    End Sub
    ''' <summary>
    ''' Obtiene el identificador interno de nitgen del dispositivo usb
    ''' </summary>
    ''' <returns></returns>
    Public Function ObtenerIdNitgen() As Integer
        ' Opens the reader when none is open, reads the id, and then always closes it. The reader
        ' is therefore closed afterwards even if it was open before the call. On failure or
        ' without an instance, 0 is returned.
        Dim m_device_id As Short = 0

        Try
            If Not m_BioAPI Is Nothing Then


                m_device_id = m_BioAPI.GetOpenedDeviceID()

                If m_device_id = 0 Then
                    ' The result of the open is not checked; if opening fails, the second read
                    ' gives whatever id the SDK reports.
                    Me.AbrirDispositivoCapturaUsb()
                End If
                m_device_id = m_BioAPI.GetOpenedDeviceID()
                Me.CerrarDispositivoCapturaUsb()
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "ObtenerIdNitgen")
        End Try
        Return m_device_id
    End Function
    ''' <summary>
    ''' Captura huella del dispositivo USB NITGEN y obtiene el HFIR asociado
    ''' con la huella
    ''' </summary>
    ''' <returns></returns>
    Public Function ObtenerHuellaUSB() As NBioAPI.Type.HFIR
        ' The captured handle is returned to the caller and is not stored in the dictionaries.
        ' Nothing is returned on a capture error, a missing instance or an exception.
        Dim m_device_id As Short = 0
        Dim dataHFir As NBioAPI.Type.HFIR = Nothing
        Dim numError As Long = 0
        Try
            If Not Me.m_BioAPI Is Nothing Then
                m_device_id = m_BioAPI.GetOpenedDeviceID()

                If m_device_id = 0 Then
                    Me.AbrirDispositivoCapturaUsb()
                End If
                Dim ret As UInt32 = m_BioAPI.Capture(dataHFir)
                ' The reader is closed after the capture, whether it succeeded or not.
                Me.CerrarDispositivoCapturaUsb()

                If ret <> 0 Then
                    Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "AbrirDispositivoCapturaUsb")
                    numError += 1
                    GoTo Finalizar
                End If
            Else
                Me.RegistrarLogFichero("La instancia NBioBSP no existe", NOMBRE_MODULO, "ObtenerHuellaUSB")
                numError += 1
                GoTo Finalizar
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "ObtenerHuellaUSB")
            numError += 1
        End Try
Finalizar:
        If numError = 0 Then
            Return dataHFir
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Captura una huella del dispositivo usb NITGEN
    ''' </summary>
    ''' <param name="DatosHuella">Datos de la huella capturada</param>
    ''' <param name="HFIR">Hfir de la huella capturada</param>
    ''' <returns></returns>
    Public Function CapturarHuellaUsb(ByRef DatosHuella As String, ByRef HFIR As Integer) As Boolean
        ' Runs an enroll capture and returns the text FIR through DatosHuella and the handle value
        ' through HFIR. Unlike the other methods, exceptions are rethrown to the caller after
        ' logging, and that includes the low-quality check. A nonzero enroll result still returns
        ' False without throwing.
        Dim m_Hdata As New NBioAPI.Type.HFIR()
        Dim m_ObjInputFIR As New NBioAPI.Type.INPUT_FIR()
        Dim fPhandle As New NBioAPI.Type.HFIR()
        Dim m_ObjInputFIR2 As New NBioAPI.Type.INPUT_FIR()
        Dim m_ObjFIR_PDR As New NBioAPI.Type.HFIR()
        Dim m_Payload As New NBioAPI.Type.FIR_PAYLOAD()
        Dim m_device_id As Short = 0
        Dim m_qualityInfo As New NBioAPI.Type.QUALITY_INFO_0()
        Dim m_quality As String = String.Empty
        Dim m_dedos As String = String.Empty
        Dim m_calidadBaja As Byte = 0
        Dim textFIR As NBioAPI.Type.FIR_TEXTENCODE = Nothing
        Dim idx1 As Integer
        Dim idx2 As Integer
        Dim capturarTodos As Boolean
        Dim numError As Long = 0
        Dim options1 As New NBioAPI.Type.WINDOW_OPTION()
        Dim ret As UInt32
        Try
            If Not m_BioAPI Is Nothing Then
                m_device_id = m_BioAPI.GetOpenedDeviceID()

                If m_device_id = 0 Then
                    Me.AbrirDispositivoCapturaUsb()
                End If


                ' The outputs are reset before enrolling, so any failure leaves an empty string
                ' and 0 in them.
                DatosHuella = String.Empty
                HFIR = 0

                ret = m_BioAPI.Enroll(m_Hdata, fPhandle, m_Payload, -1, m_ObjFIR_PDR, options1)
                ' The reader is closed right after enrolling, whatever the result.
                Me.CerrarDispositivoCapturaUsb()

                If ret <> 0 Then
                    Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "CapturarHuellaUsb")
                    numError += 1
                    GoTo Finalizar
                End If

                m_BioAPI.GetTextFIRFromHandle(fPhandle, textFIR, True)
                DatosHuella = textFIR.TextFIR
                ' In a 64-bit process, IntPtr.ToInt32 throws OverflowException when the handle
                ' value exceeds the Int32 range; Catch then logs it and rethrows.
                HFIR = fPhandle.hFIR.ToInt32()

                m_ObjInputFIR.Form = NBioAPI.Type.INPUT_FIR_FORM.HANDLE
                m_ObjInputFIR.InputFIR.FIRinBSP = fPhandle
                m_ObjInputFIR2.Form = NBioAPI.Type.INPUT_FIR_FORM.HANDLE
                m_ObjInputFIR2.InputFIR.FIRinBSP = m_ObjFIR_PDR

                ' Quality is checked only when GetQualityInfo returns 0. Any other result skips
                ' the check, and the method returns True.
                ret = m_BioAPI.GetQualityInfo(m_ObjInputFIR, m_ObjInputFIR2, m_qualityInfo)
                If ret = 0 Then


                    For idx1 = 0 To 10
                        For idx2 = 0 To 1
                            ' Zero entries are skipped; each other entry is matched by the name
                            ' its ToString gives.
                            If (Not m_qualityInfo.Quality(idx1, idx2) = 0) Then
                                m_quality = m_qualityInfo.Quality(idx1, idx2).ToString()
                                Select Case m_quality
                                    Case "QUALITY_NONE", "QUALITY_BAD"
                                        m_dedos += "Dedo " & (idx1 + 1)
                                        ' Only NONE and BAD count as low quality. With two such
                                        ' entries, the exception message starts with "2 de los
                                        ' dedos".
                                        m_calidadBaja += 1
                                    Case "QUALITY_POOR"
                                    Case "QUALITY_NORMAL"
                                    Case "QUALITY_GOOD"
                                    Case "QUALITY_EXCELLENT"
                                End Select
                            End If
                        Next
                    Next
                    If m_calidadBaja > 0 Then
                        ' The throw is caught by the Catch below, which logs it and rethrows, so
                        ' it reaches the caller as an exception rather than False.
                        Throw New Exception(m_calidadBaja & " de los dedos capturados no tienen suficiente calidad")
                    End If
                End If
            Else
                Me.RegistrarLogFichero("La instancia NBioBSP no existe", NOMBRE_MODULO, "CapturarHuellaUsb")
                numError += 1
                GoTo Finalizar
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "CapturarHuellaUsb")
            numError += 1
            Throw
        Finally
            ' m_ObjFIR_PDR is released on every exit. fPhandle is not disposed here, because its
            ' handle value has been passed out through HFIR.
            If m_ObjFIR_PDR IsNot Nothing Then m_ObjFIR_PDR.Dispose()
        End Try
Finalizar:

        Return (numError = 0)
    End Function
    ''' <summary>
    ''' Obtiene el identificador interno de un dispositivo usb NITGEN
    ''' </summary>
    ''' <returns></returns>
    Public Function ObtenerIdDispositivoUSB() As Integer
        ' Only reads the currently opened id and never opens the reader. It returns 0 when no
        ' instance exists or on an exception.
        Dim m_device_id As Short
        Dim numError As Long = 0
        m_device_id = 0
        Try
            If Not m_BioAPI Is Nothing Then


                m_device_id = m_BioAPI.GetOpenedDeviceID()


            Else
                Me.RegistrarLogFichero("La instancia NBioBSP no existe", NOMBRE_MODULO, "ObtenerIdDispositivoUSB")
                numError += 1
                GoTo Finalizar
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "ObtenerIdDispositivoUSB")
            numError += 1
        End Try
Finalizar:


        Return m_device_id
    End Function
    ''' <summary>
    ''' Abre el dispositivo de captura usb de nitgen para poder utilizarlo
    ''' </summary>
    ''' <returns></returns>
    Public Function AbrirDispositivoCapturaUsb() As Boolean
        ' Any device already open is closed first; id 255 is then opened, the same id
        ' CerrarDispositivoCapturaUsb closes.
        Dim m_device_id As Short
        Dim numError As Long = 0
        Dim ret As UInt32 = 0
        m_device_id = 0

        Try
            If Not m_BioAPI Is Nothing Then


                m_device_id = m_BioAPI.GetOpenedDeviceID()
                ' The close result is ignored, and the open is attempted anyway.
                If m_device_id > 0 Then
                    Me.CerrarDispositivoCapturaUsb()
                End If
                m_device_id = 255

                ret = m_BioAPI.OpenDevice(m_device_id)

                If ret <> 0 Then
                    Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "AbrirDispositivoCapturaUsb")
                    numError += 1
                    GoTo Finalizar
                End If
            Else
                Me.RegistrarLogFichero("La instancia NBioBSP no existe", NOMBRE_MODULO, "AbrirDispositivoCapturaUsb")
                numError += 1
                GoTo Finalizar
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "AbrirDispositivoCapturaUsb")
            numError += 1
        End Try
Finalizar:
        Return (numError = 0)
    End Function
    ''' <summary>
    ''' Guardar el fichero de huellas en un fichero
    ''' </summary>
    ''' <param name="UbicacionFichero"></param>
    ''' <returns></returns>
    Public Function GuardarHuellasFichero(ByVal UbicacionFichero As String) As Boolean
        ' An existing file is deleted first. If the delete fails, the error is counted but
        ' SaveDBToFile is still tried, and the method returns False if either step failed.
        Dim m_device_id As Short
        Dim numError As Long = 0
        Dim ret As UInt32 = 0
        m_device_id = 0

        Try
            If Not objNSearch Is Nothing Then
                Try
                    If System.IO.File.Exists(UbicacionFichero) Then
                        System.IO.File.Delete(UbicacionFichero)
                    End If
                Catch ex As Exception
                    Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "GuardarHuellasDisco\LimpiarFicheroHuellas")
                    numError += 1
                End Try
                Try
                    ret = objNSearch.SaveDBToFile(UbicacionFichero)
                    If ret <> 0 Then
                        Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "AbrirDispositivoCapturaUsb")
                        numError += 1
                    End If
                Catch ex As Exception
                    Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "GuardarHuellasDisco\SaveDBToFile")
                    numError += 1
                End Try
            Else
                Me.RegistrarLogFichero("La instancia objNSearch no existe", NOMBRE_MODULO, "GuardarHuellasDisco")
                numError += 1
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "GuardarHuellasDisco")
            numError += 1
        End Try
        Return (numError = 0)
    End Function

    ''' <summary>
    ''' Carga las huellas del fichero en memoria
    ''' </summary>
    ''' <returns></returns>
    Public Function CargarHuellasFichero(ByVal UbicacionFichero As String) As Boolean
        ' A missing file returns True without loading anything. Loaded codes go into the engine
        ' only, not the dictionaries, so the duplicate-code check in CargarHuellaMemoria does not
        ' see them, though identification can still match them.
        Dim m_device_id As Short
        Dim numError As Long = 0
        Dim ret As UInt32 = 0
        m_device_id = 0
        Try
            If Not objNSearch Is Nothing Then
                If System.IO.File.Exists(UbicacionFichero) Then
                    ret = objNSearch.LoadDBFromFile(UbicacionFichero)


                    If ret <> 0 Then
                        Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "AbrirDispositivoCapturaUsb")
                        numError += 1
                    End If
                End If
            Else
                Me.RegistrarLogFichero("La instancia objNSearch no existe", NOMBRE_MODULO, "CargarHuellasFichero")
                numError += 1
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "CargarHuellasFichero")
            numError += 1
        End Try

        Return (numError = 0)

    End Function
    ''' <summary>
    ''' Obtiene el número de huellas en memoria
    ''' </summary>
    ''' <returns></returns>
    Public Function ObtenerNumHuellasMemoria() As UInt32
        ' Returns the engine's entry count. An error also gives 0, which looks the same as an
        ' empty database.
        Dim numError As Long = 0
        Dim ret As UInt32 = 0
        Dim datoCount As UInt32 = 0
        Try
            If Not objNSearch Is Nothing Then



                objNSearch.GetDataCount(datoCount)


            Else
                Me.RegistrarLogFichero("La instancia objNSearch no existe", NOMBRE_MODULO, "ObtenerNumHuellasMemoria")
                numError += 1
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "ObtenerNumHuellasMemoria")
            numError += 1
        End Try
Finalizar:

        Return datoCount
    End Function
    ''' <summary>
    ''' Cierra el dispositivo de cpatura usb nitgen
    ''' </summary>
    ''' <returns></returns>
    Public Function CerrarDispositivoCapturaUsb() As Boolean
        ' Always closes id 255, the id opened by AbrirDispositivoCapturaUsb. A nonzero result,
        ' such as when no reader is open, is logged and returns False.
        Dim m_device_id As Short
        Dim numError As Long = 0
        Dim ret As UInt32 = 0
        m_device_id = 0

        Try
            If Not m_BioAPI Is Nothing Then


                m_device_id = 255
                ret = m_BioAPI.CloseDevice(m_device_id)


                If ret <> 0 Then
                    Me.RegistrarLogFichero("Error: " + NBioAPI.Error.GetErrorDescription(ret).ToString(), NOMBRE_MODULO, "CerrarDispositivoCapturaUsb")
                    numError += 1
                    GoTo Finalizar
                End If
            Else
                Me.RegistrarLogFichero("La instancia NBioBSP no existe", NOMBRE_MODULO, "CerrarDispositivoCapturaUsb")
                numError += 1
                GoTo Finalizar
            End If
        Catch ex As Exception
            Me.RegistrarLogFichero("Error: " + ex.Message(), NOMBRE_MODULO, "CerrarDispositivoCapturaUsb")
            numError += 1
        End Try
Finalizar:
        Return (numError = 0)
    End Function
    ''' <summary>
    ''' Registra un mensaje en el log
    ''' </summary>
    ''' <param name="Mensaje">Descripción del mensaje</param>
    ''' <param name="Modulo">Nombre del Módulo: cliente, servidor, bd</param>
    ''' <param name="Proceso">Nombre del métdo desde el que se escribe el log</param>
    ''' <remarks></remarks>
    Private Sub RegistrarLogFichero(ByVal Mensaje As String, ByVal Modulo As String, ByVal Proceso As String)
        ' Each call opens the file in append mode, writes one line in the form date, tab,
        ' module/process, tab, message, and closes it again. Every exception is swallowed, so
        ' logging can never make a caller fail.
        Dim _streamWriter As StreamWriter = Nothing
        Try
            If Me.m_RegistrarLog Then
                _streamWriter = New StreamWriter(Me.m_FicheroLog, True)
                _streamWriter.WriteLine(Now.ToString("dd/MM/yyyy HH:mm:ss") & vbTab & Modulo & "/" & Proceso & vbTab & Mensaje)
            End If
        Catch ex As Exception
        Finally
            If _streamWriter IsNot Nothing Then
                _streamWriter.Close()
                _streamWriter.Dispose()
                _streamWriter = Nothing
            End If
        End Try
    End Sub
End Class
