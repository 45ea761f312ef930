' Wraps the NBioBSP fingerprint SDK for the rest of the program. One NBioAPI root object and the
' NSearch, IndexSearch and Export helpers built from it live in module fields that NSDK_Ini
' creates and NSDK_Fin releases, so NSDK_Ini must run before any other routine here. Capture
' routines open the reader, enroll or capture a FIR handle, and close the reader again. Conversion
' turns hex-encoded ISO or ANSI minutiae strings into a handle, and the NSearch routines identify,
' add, remove and count entries in the search database and load or save it to a file. Most
' routines show SDK errors in a message box and return a small Byte code, with 0 meaning success.
Imports NITGEN.SDK.NBioBSP
Module NSDK

    Dim m_BioAPI As NBioAPI                             'Root object for all NBioBSP functions
    Dim objNSearch As NBioAPI.NSearch        'object used for Data Search (Identification)
    Dim m_indexSearch As NBioAPI.IndexSearch            'object used for Data Search (Identification)
    ''' <summary>
    ''' Converts between FDx minutiae byte arrays and NBioBSP FIR handles. NSDK_SyleTiaFP2NSearchFP
    ''' uses it in one direction and NSDK_GetHuellaHV in the other.
    ''' </summary>
    Dim m_Export As NBioAPI.Export

    ''' <summary>
    ''' Every helper is constructed from the same NBioAPI instance, so they all work through one SDK
    ''' root. InitEngine must succeed before the NSearch calls below can work. On failure the error
    ''' is only shown, and the fields stay assigned.
    ''' </summary>
    Public Sub NSDK_Ini()

        m_BioAPI = New NBioAPI
        objNSearch = New NBioAPI.NSearch(m_BioAPI)
        m_indexSearch = New NBioAPI.IndexSearch(m_BioAPI)
        m_Export = New NBioAPI.Export(m_BioAPI)


        Dim ret As UInt32
        ret = objNSearch.InitEngine()
        If ret <> NBioAPI.Error.NONE Then
            System.Windows.Forms.MessageBox.Show(NBioAPI.Error.GetErrorDescription(ret) + " [" + ret.ToString() + "]", "Error!", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Only drops the references. Any later call to another routine in this module raises a
    ''' NullReferenceException until NSDK_Ini runs again.
    ''' </summary>
    Public Sub NSDK_Fin()
        m_BioAPI = Nothing
        objNSearch = Nothing
        m_indexSearch = Nothing
        m_Export = Nothing

    End Sub

    ''' <summary>
    ''' The path goes straight to LoadDBFromFile. The function returns 0 on success, or 1 after
    ''' showing the SDK's error description.
    ''' </summary>
    Public Function NSDK_LoadDB(ByRef szFileName As String) As Byte
        Dim intReturn As Byte
        intReturn = 0

        Dim retDB As UInt32
        retDB = objNSearch.LoadDBFromFile(szFileName)
        If retDB <> NBioAPI.Error.NONE Then
            MsgBox(NBioAPI.Error.GetErrorDescription(retDB).ToString, , "Error")
            intReturn = 1
        End If
        Return intReturn
    End Function

    Public Function NSDK_SaveDB(ByRef szFileName As String) As Byte
        Dim intReturn As Byte
        Dim retDB As String
        intReturn = 0

        retDB = objNSearch.SaveDBToFile(szFileName)
        If retDB <> NBioAPI.Error.NONE Then
            MsgBox(NBioAPI.Error.GetErrorDescription(retDB).ToString, , "Error")
            intReturn = 1
        End If
        Return intReturn
    End Function

    ''' <summary>
    ''' Adds the given handle to the search database under iUserID. Convert.ToUInt32 on the decimal
    ''' text of a negative Short raises an OverflowException, so IDs must be zero or greater.
    ''' Returns 0 on success, or 1 when AddFIR reports an error.
    ''' </summary>
    Public Function NSDK_AddFIR(ByRef sUserFIR As NBioAPI.Type.HFIR, ByRef iUserID As Short) As Byte

        Dim strReturn As String

        strReturn = ""
        Dim intReturn As Byte
        intReturn = 0
        Dim FPInfo1() As NBioAPI.NSearch.FP_INFO
        Dim retAddFIR As UInt32

        Dim uiID As UInt32
        uiID = Convert.ToUInt32(iUserID.ToString(), 10)

        strReturn = NSDK_IdentifyUser(sUserFIR, 5)

        strReturn = ""
        If strReturn = "" Then
            retAddFIR = 0
            FPInfo1 = Nothing
            retAddFIR = objNSearch.AddFIR(sUserFIR, uiID, FPInfo1)
            If retAddFIR <> NBioAPI.Error.NONE Then
                MsgBox(NBioAPI.Error.GetErrorDescription(retAddFIR).ToString, , "Error")
                intReturn = 1
            End If
        Else
            intReturn = 2
            MsgBox("Error: FP not registered!!", vbCritical, "AddFIR")
        End If
        Return intReturn
    End Function

    ''' <summary>
    ''' With On Error Resume Next, runtime exceptions inside this function are swallowed and
    ''' execution continues at the next statement. Only an error code returned by RemoveUser
    ''' produces the message and a result of 1.
    ''' </summary>
    Public Function NSDK_DelUser(ByRef iUserID As Short) As Byte

        On Error Resume Next

        Dim uiID As UInt32
        Dim intReturn As Byte
        Dim retDel As UInt32

        intReturn = 0
        uiID = CInt(iUserID)
        retDel = objNSearch.RemoveUser(uiID)
        If retDel <> NBioAPI.Error.NONE Then
            MsgBox(NBioAPI.Error.GetErrorDescription(retDel).ToString, vbCritical, "DelUser")
            intReturn = 1
        End If
        Return intReturn

    End Function

    ''' <summary>
    ''' Removes every entry from the search database in a single call. Returns 0 on success, or 1
    ''' after showing the error.
    ''' </summary>
    Public Function NSDK_DelAll() As Byte

        Dim intReturn As Byte
        Dim retDB As UInt32

        intReturn = 0

        retDB = objNSearch.ClearDB()
        If retDB <> NBioAPI.Error.NONE Then
            MsgBox(NBioAPI.Error.GetErrorDescription(retDB).ToString, vbCritical, "Del All")
            intReturn = 1
        End If
        Return intReturn
    End Function

    ''' <summary>
    ''' The count arrives through the ByRef argument of GetDataCount. CShort raises an
    ''' OverflowException if the database holds more than 32767 entries.
    ''' </summary>
    Public Function NSDK_GetNumDB() As Short
        Dim intReturn As Short
        Dim uiCount As UInt32

        objNSearch.GetDataCount(uiCount)
        intReturn = CShort(uiCount)
        Return intReturn
    End Function


    ''' <summary>
    ''' Searches the database for a match to the handle at the given security level. It returns the
    ''' matched ID as decimal text, or an empty string when IdentifyData reports anything but NONE.
    ''' Callers treat an empty string as "not enrolled".
    ''' </summary>
    Public Function NSDK_IdentifyUser(ByRef sUserFIR As NBioAPI.Type.HFIR, ByRef iSecurity As Object) As String

        Dim retID As UInt32
        Dim strReturn As String
        Dim FPInfo1 As NBioAPI.NSearch.FP_INFO
        FPInfo1 = New NBioAPI.NSearch.FP_INFO

        strReturn = ""

        retID = objNSearch.IdentifyData(sUserFIR, iSecurity, FPInfo1)
        If retID = NBioAPI.Error.NONE Then
            strReturn = FPInfo1.ID.ToString
        End If
        Return strReturn
    End Function

    ''' <summary>
    ''' Turns one or two hex minutiae strings into a FIR handle returned through sUserFIR. Returns 0
    ''' on success, 1 for a length mismatch or an unsupported length, and 2 when the Export call
    ''' fails.
    ''' </summary>
    Public Function NSDK_SyleTiaFP2NSearchFP(ByRef sUserFP1 As String, ByRef sUserFP2 As String, ByRef sUserFIR As NBioAPI.Type.HFIR) As Byte
        Dim FDx1 As Byte()
        Dim FDx2 As Byte()
        Dim retEx As UInt32
        Dim i1 As Short
        Dim UnitFIR_Form As UInt32
        Dim FDxType1 As Integer
        Dim OutTextFIR As NBioAPI.Type.FIR_TEXTENCODE
        OutTextFIR = New NBioAPI.Type.FIR_TEXTENCODE
        Dim FDxType As NBioAPI.Type.MINCONV_DATA_TYPE
        FDxType = 0

        Dim iReturn As Byte
        iReturn = 0

        ' A second template must have the same length as the first. This guarantees that FDx2,
        ' which is sized from sUserFP1, fits sUserFP2.
        If sUserFP2 <> "" Then
            If Len(sUserFP1) <> Len(sUserFP2) Then
                iReturn = 1
            End If
        End If

        If iReturn = 0 Then
            ' The format is chosen by string length alone. For example, an 800-character string
            ' gives 400 bytes, which is the value passed as the per-template size 400, and is
            ' tagged as type 5 (ISO). An 808-character string gives 404 bytes and type 7 (ANSI).
            Select Case Len(sUserFP1)
                Case 800            'ISO
                    FDxType1 = 5        'ISO_FDx
                    UnitFIR_Form = 400
                    FDxType = 5         'ISO_FDx
                Case 808            'Ansi
                    FDxType1 = 7        'ANSI_FDx
                    UnitFIR_Form = 404
                    FDxType = 7         'ANSI_FDx
                Case Else
                    iReturn = 1
            End Select
        End If

        If iReturn = 0 Then
            ' Each pair of hex characters becomes one byte. For example, an 800-character string
            ' yields indices 0 to 399, and the pair "1A" is parsed by Val("&H1A") into 26. The /
            ' operator gives a Double, which ReDim and the loop bound convert to an integer; this
            ' is exact because both accepted lengths are even.
            ReDim FDx1(Len(sUserFP1) / 2 - 1)
            For i1 = 0 To Len(sUserFP1) / 2 - 1
                FDx1(i1) = Val("&H" + Mid(sUserFP1, i1 * 2 + 1, 2))
            Next

            ' When sUserFP2 is empty, this loop runs from 0 to -1 and does nothing, so FDx2 stays
            ' all zeros and is not used below.
            ReDim FDx2(Len(sUserFP1) / 2 - 1)
            For i1 = 0 To Len(sUserFP2) / 2 - 1
                FDx2(i1) = Val("&H" + Mid(sUserFP2, i1 * 2 + 1, 2))
            Next
            ' When a second template is supplied, only FDx2 is handed to the exporter. Otherwise
            ' FDx1 is converted.
            If sUserFP2 <> "" Then
                Dim OutHandle2 As NBioAPI.Type.HFIR = Nothing
                retEx = m_Export.FDxToNBioBSPEx(FDx2, UnitFIR_Form, FDxType, 2, OutHandle2)
                sUserFIR = OutHandle2
            Else
                Dim OutHandle2 As NBioAPI.Type.HFIR = Nothing
                retEx = m_Export.FDxToNBioBSPEx(FDx1, UnitFIR_Form, FDxType, 2, OutHandle2)

                m_BioAPI.GetTextFIRFromHandle(OutHandle2, OutTextFIR, True)

                sUserFIR = OutHandle2
            End If

            ' The success check covers whichever branch ran. sUserFIR has already been overwritten
            ' with the output handle even when the conversion failed.
            If retEx <> NBioAPI.Error.NONE Then
                MsgBox("Import Function Failed ! - " + NBioAPI.Error.GetErrorDescription(retEx).ToString + " [" + retEx.ToString() + "]", vbCritical, "SyleTiaFP2NSearchFP")
                iReturn = 2
            End If
        End If

        Return iReturn
    End Function

    ''' <summary>
    ''' Enrolls a finger on the reader and returns the new handle, or Nothing if Enroll fails; no
    ''' message is shown. The device is closed on both paths, so each call opens and closes it once.
    ''' </summary>
    Public Function NSDK_GetUserFIR() As NBioAPI.Type.HFIR
        Dim ret As UInt32
        Dim NewFIR As NBioAPI.Type.HFIR
        Dim oHandle As NBioAPI.Type.HFIR
        oHandle = Nothing

        'Open Device

        m_BioAPI.OpenDevice(255)
        NewFIR = New NBioAPI.Type.HFIR
        ret = m_BioAPI.Enroll(NewFIR, Nothing)
        If ret <> NBioAPI.Error.NONE Then
            m_BioAPI.CloseDevice(255)
        Else
            m_BioAPI.CloseDevice(255)
            oHandle = NewFIR
        End If
        Return oHandle
    End Function

    ''' <summary>
    ''' Uses a single Capture instead of Enroll. On failure it closes the reader, shows the error
    ''' and returns Nothing.
    ''' </summary>
    Public Function NSDK_GetHuella() As NBioAPI.Type.HFIR

        Dim oHandle As NBioAPI.Type.HFIR
        oHandle = Nothing
        Dim CapturedFIR As NBioAPI.Type.HFIR
        CapturedFIR = Nothing
        Dim ret As UInt32
        m_BioAPI.OpenDevice(255)

        Dim TextFIR As NBioAPI.Type.FIR_TEXTENCODE
        TextFIR = New NBioAPI.Type.FIR_TEXTENCODE

        ret = m_BioAPI.Capture(CapturedFIR)
        If ret <> NBioAPI.Error.NONE Then
            'capture failure
            m_BioAPI.CloseDevice(255)
            System.Windows.Forms.MessageBox.Show(NBioAPI.Error.GetErrorDescription(ret) + " [" + ret.ToString() + "]", "Error!", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Return Nothing

        Else
            oHandle = CapturedFIR
            m_BioAPI.CloseDevice(255)

        End If
        Return oHandle
    End Function

    ''' <summary>
    ''' Enrolls a finger, then asks the SDK to rate every stored sample. The numeric quality values
    ''' are returned joined by "-", or an empty string when enrollment fails or nothing was rated.
    ''' The handle and its text form are also published to frmDemoSyleTia2.
    ''' </summary>
    Public Function NSDK_GetQuality() As String

        Dim m_AddInputFIR As NBioAPI.Type.INPUT_FIR
        Dim m_VerifyInputFIR As NBioAPI.Type.INPUT_FIR
        Dim FIR1 As NBioAPI.Type.HFIR
        Dim FIR2 As NBioAPI.Type.HFIR
        Dim Result As NBioAPI.Type.HFIR
        Dim pAuditData As NBioAPI.Type.HFIR
        Dim ret As UInt32
        Dim m_QualityInfo As NBioAPI.Type.QUALITY_INFO_0
        Dim strQuality As String
        strQuality = ""
        m_QualityInfo = New NBioAPI.Type.QUALITY_INFO_0

        Dim calidad As Integer
        Dim nCaptureDevice As Short
        Dim sCalidades As String
        sCalidades = ""


        m_AddInputFIR = New NBioAPI.Type.INPUT_FIR
        m_VerifyInputFIR = New NBioAPI.Type.INPUT_FIR
        FIR1 = New NBioAPI.Type.HFIR
        FIR2 = New NBioAPI.Type.HFIR
        FIR1 = New NBioAPI.Type.HFIR
        FIR2 = New NBioAPI.Type.HFIR
        nCaptureDevice = 255

        Result = New NBioAPI.Type.HFIR

        Dim TheCapturedFIR As NBioAPI.Type.HFIR
        TheCapturedFIR = New NBioAPI.Type.HFIR
        Dim Window As NBioAPI.Type.WINDOW_OPTION
        Dim CapturedFIR As NBioAPI.Type.FIR_PAYLOAD

        Dim UserID As NBioAPI.Type.HFIR
        Dim oText As NBioAPI.Type.FIR_TEXTENCODE

        UserID = New NBioAPI.Type.HFIR
        pAuditData = New NBioAPI.Type.HFIR
        CapturedFIR = New NBioAPI.Type.FIR_PAYLOAD
        Window = New NBioAPI.Type.WINDOW_OPTION

        UserID = Nothing
        CapturedFIR = Nothing
        Window = Nothing

        m_BioAPI.OpenDevice(nCaptureDevice)
        'capture
        ret = m_BioAPI.Enroll(UserID, TheCapturedFIR, CapturedFIR, -1, pAuditData, Window)

        If ret = NBioAPI.Error.NONE Then
            m_BioAPI.CloseDevice(255)
        Else
            m_BioAPI.CloseDevice(255)
            MsgBox(NBioAPI.Error.GetErrorDescription(ret).ToString, vbCritical, "Error")
            Return ""
        End If


        oText = Nothing
        ' Text encoding of the captured handle. It is stored in the form's shared fields together
        ' with the handle itself, so the form can reuse this enrollment.
        m_BioAPI.GetTextFIRFromHandle(TheCapturedFIR, oText, True)

        frmDemoSyleTia2.string_hfir_global = oText.TextFIR.ToString
        frmDemoSyleTia2.hfir_global = TheCapturedFIR
        m_AddInputFIR.Form = NBioAPI.Type.INPUT_FIR_FORM.HANDLE
        m_AddInputFIR.InputFIR.FIRinBSP = TheCapturedFIR
        m_VerifyInputFIR.Form = NBioAPI.Type.INPUT_FIR_FORM.HANDLE
        m_VerifyInputFIR.InputFIR.FIRinBSP = pAuditData

        ' Both inputs are passed by handle. The first is the enrolled FIR and the second is the
        ' audit data filled in by Enroll.
        ret = m_BioAPI.GetQualityInfo(m_AddInputFIR, m_VerifyInputFIR, m_QualityInfo)
        If ret = NBioAPI.Error.NONE Then
            Dim i As Integer
            Dim j As Integer
            ' Walks an 11 by 2 grid of Quality entries and skips those equal to QUALITY_NONE.
            For i = 0 To 10
                For j = 0 To 1
                    If m_QualityInfo.Quality(i, j) <> NBioAPI.Type.QUALITY.QUALITY_NONE Then ' When quality type is not NONE 
                        strQuality = m_QualityInfo.Quality(i, j).ToString()
                        ' Maps the enum's name back to the same enum value, so calidad holds its
                        ' numeric value. If a name matches no case, calidad keeps the value from
                        ' the previous entry.
                        Select Case strQuality
                            Case "QUALITY_NONE"
                                calidad = NBioAPI.Type.QUALITY.QUALITY_NONE
                            Case "QUALITY_BAD"
                                calidad = NBioAPI.Type.QUALITY.QUALITY_BAD
                            Case "QUALITY_POOR"
                                calidad = NBioAPI.Type.QUALITY.QUALITY_POOR
                            Case "QUALITY_NORMAL"
                                calidad = NBioAPI.Type.QUALITY.QUALITY_NORMAL
                            Case "QUALITY_GOOD"
                                calidad = NBioAPI.Type.QUALITY.QUALITY_GOOD
                            Case "QUALITY_EXCELLENT"
                                calidad = NBioAPI.Type.QUALITY.QUALITY_EXCELLENT
                        End Select
                        sCalidades = sCalidades & calidad & "-"
                    End If

                Next
            Next
        End If

        ' Strips the trailing "-" that follows the last value. For example, two rated samples give
        ' "a-b-", which becomes "a-b". An empty result is left as it is.
        If Len(sCalidades) > 1 Then
            sCalidades = Mid(sCalidades, 1, Len(sCalidades) - 1)
        End If

        Return sCalidades
    End Function

    ''' <summary>
    ''' Converts the two hex templates and adds the result under iUserID, but only if identification
    ''' finds no existing match. A conversion failure returns 1. A duplicate fingerprint or an
    ''' AddFIR error returns 0 after a message, and a successful add returns 1.
    ''' </summary>
    Public Function NSDK_AddBio(ByRef iUserID As Short, ByRef sHuellaBio1 As String, ByRef sHuellaBio2 As String) As Byte
        Dim iReturn As Byte
        Dim strID As UInt32
        Dim sIdUsuario As String
        Dim FPInfo1() As NBioAPI.NSearch.FP_INFO
        Dim retAddFIR As UInt32
        Dim huella_user As NBioAPI.Type.HFIR = Nothing
        Dim huella_undesign As NBioAPI.Type.HFIR = Nothing

        iReturn = 1
        If (NSDK_SyleTiaFP2NSearchFP(sHuellaBio1, sHuellaBio2, huella_user) = 0) Then
            iReturn = 0
            strID = Convert.ToUInt32(iUserID.ToString(), 10)
            sIdUsuario = ""
            ' The duplicate check uses security level 5, the same level NSDK_AddFIR passes.
            sIdUsuario = NSDK_IdentifyUser(huella_user, 5)
            If (sIdUsuario = "") Then
                retAddFIR = 0
                FPInfo1 = Nothing
                retAddFIR = objNSearch.AddFIR(huella_user, strID, FPInfo1)
                If retAddFIR <> NBioAPI.Error.NONE Then
                    MsgBox(NBioAPI.Error.GetErrorDescription(retAddFIR).ToString, , "Error")
                Else
                    iReturn = 1
                End If
            Else
                MsgBox("Error: FP already registered!!", vbCritical, "AddFIR")
            End If

        End If
        Return iReturn

    End Function

    ''' <summary>
    ''' Enrolls a finger and exports it as ANSI FDx. The first two templates of the first finger are
    ''' returned as raw byte arrays in the two ByRef arguments. The function returns 1 only when
    ''' Enroll fails.
    ''' </summary>
    Public Function NSDK_GetHuellaHV(ByRef vMinutiae1 As Object, ByRef vMinutiae2 As Object) As Byte
        Dim NewFIR As NBioAPI.Type.HFIR
        Dim ret As UInt32
        Dim ID_user As String = ""
        Dim huellaHFIR As NBioAPI.Type.HFIR = Nothing
        Dim TextFIR As NBioAPI.Type.FIR_TEXTENCODE = Nothing
        Dim md5huella As String = ""
        Dim result As Byte
        Dim ExportHuella As NBioAPI.Export.EXPORT_DATA = Nothing
        Dim ExportType As Integer

        'Open Device
        result = 0
        NewFIR = Nothing
        m_BioAPI.OpenDevice(255)
        ret = m_BioAPI.Enroll(NewFIR, Nothing)
        If ret <> NBioAPI.Error.NONE Then
            m_BioAPI.CloseDevice(255)
            System.Windows.Forms.MessageBox.Show(NBioAPI.Error.GetErrorDescription(ret) + " [" + ret.ToString() + "]", "Error!", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            result = 1
        ElseIf ret = NBioAPI.Error.NONE Then
            m_BioAPI.CloseDevice(255)
            ' The reader is already closed here because the export works on the in-memory handle.
            ret = m_Export.NBioBSPToFDx(NewFIR, ExportHuella, NBioAPI.Type.MINCONV_DATA_TYPE.ANSI_FDx)
            ' If the export yields no fingers, the output arguments are left unchanged and the
            ' result stays 0.
            If ExportHuella.FingerNum > 0 Then
                ExportType = CStr(ExportHuella.FingerData(0).FingerID)
                vMinutiae1 = ExportHuella.FingerData(0).Template(0).Data
                vMinutiae2 = ExportHuella.FingerData(0).Template(1).Data
            End If

        Else
            result = 1
        End If

        Return result
    End Function

    ''' <summary>
    ''' Calls GetVersion as a way to check that the SDK responds. On success it returns the literal
    ''' text "NBioAPI.Error.NONE". On failure it returns the error description with the numeric code
    ''' appended and no separator between them.
    ''' </summary>
    Public Function NSDK_GetStatusHamster() As String
        Dim returnString As String = ""
        Dim Version As NBioAPI.Type.VERSION
        Version = New NBioAPI.Type.VERSION

        Dim ret As UInt32
        ret = m_BioAPI.GetVersion(Version)
        If ret <> NBioAPI.Error.NONE Then
            System.Windows.Forms.MessageBox.Show(NBioAPI.Error.GetErrorDescription(ret) + " [" + ret.ToString() + "]", "Error!", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            returnString = NBioAPI.Error.GetErrorDescription(ret) + ret.ToString()
        Else
            returnString = "NBioAPI.Error.NONE"
        End If

        Return returnString
    End Function

End Module
