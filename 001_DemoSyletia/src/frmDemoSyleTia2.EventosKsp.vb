' Handles events from the BioKSP component and drives fingerprint identification on SyleTia2 or
' KBio2 hardware reached either through BioKSP (by application and node id) or through BioNET
' (serial, TCP or UDP port). Every event is logged through SetTextEvent_KSP, and a few handlers
' also update shared form state: fwversion, cInfoLog1, m_bSetUp, the timeout counters and the
' config parameter markers. Handlers that touch controls or start further work re-enter themselves
' on the UI thread with BeginInvoke first. For identification, the button marks a start time and
' requests minutiae. A received fingerprint then goes through UserIdentifySyleTia2_KSP or _COM,
' which calls UserIdentify and then the welcome or no-user output routine. m_bUseBioNet, set by
' the port buttons, picks which of the two paths is used.
Imports System.Windows.Forms
Imports System.Threading
Imports System.Security.Cryptography
Imports NITGEN.SDK.NBioBSP
Imports KNet


Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form

#Region "Procesando eventos KSP"

    ' AnsGetCrashInfo 
    ' Recibe el volcado de memoria del Crash de SyleTia2
    ' uiAppId = Aplicacion
    ' uiNodeId = Nodo de la maquina que envia los datos
    ' sInfo = Datos del crash
    Private Sub BioKSP_AnsGetCrashInfo(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal sInfo As String) Handles BioKSP.AnsGetCrashInfo
        ' A 40-character sInfo is split into fixed fields: characters 1–16 are shown as MAC, 17–24
        ' as firmware version and 25–40 as error (Mid is 1-based). Any other length is logged
        ' whole.
        If Len(sInfo) = 40 Then
            SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetCrashInfo. MAC: " & Mid(sInfo, 1, 16) & " Ver. FW: " & Mid(sInfo, 17, 8) & " Err: " & Mid(sInfo, 25, 16))
        Else
            SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetCrashInfo. Info: " & sInfo)
        End If
    End Sub

    ' AnsGetFirmwareVersion
    ' Recibe la version de Firmware
    ' uiAppId = Aplicacion
    ' uiNodeId = Nodo de la maquina que envia los datos
    ' Code1 = XX parte alta de la version
    ' Code2 = XX parte baja de la version 
    Private Sub BioKSP_AnsGetFirmwareVersion(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Code1 As Byte, ByVal Code2 As Byte) Handles BioKSP.AnsGetFirmwareVersion
        ' Stores the version in the shared fwversion field as each byte through Byte2Hex, joined
        ' by "/". A later AnsGetFirmwareVersion3 reply overwrites it with three parts.
        fwversion = Byte2Hex(Code1) & "/" & Byte2Hex(Code2)
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetFirmwareVersion3: " & fwversion)
    End Sub

    Private Sub BioKSP_AnsGetFirmwareVersion3(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Code1 As Byte, ByVal Code2 As Byte, ByVal Code3 As Byte) Handles BioKSP.AnsGetFirmwareVersion3
        ' Same as the two-byte reply but with three parts, so fwversion holds whichever version
        ' reply arrived last.
        fwversion = Byte2Hex(Code1) & "/" & Byte2Hex(Code2) & "/" & Byte2Hex(Code3)
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetFirmwareVersion3: " & fwversion)
    End Sub

    Private Sub BioKSP_AnsGetStatusReader(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal NumReader As Byte, ByVal CardId As String) Handles BioKSP.AnsGetStatusReader
        ' NumReader goes through Byte2Hex after the literal "&H"; CardId is logged as received.
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetStatusReader: &H" & Byte2Hex(NumReader) & ": " & CardId)
    End Sub

    Private Sub BioKSP_AnsGetTALog1(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Result As Byte, ByVal NumLog1 As Byte, ByVal NumLog2 As Byte, ByVal FuncKey As Byte, ByVal LogID1 As Byte, ByVal LogID2 As Byte, ByVal LogID3 As Byte, ByVal LogID4 As Byte) Handles BioKSP.AnsGetTALog1
        Dim vResul As String = ""

        ' Only three Result values are decoded. E1 and E2 log just the code, and 0 logs the seven
        ' fields as unpadded Hex joined by " / ", so a byte of 5 shows as "5". Any other Result
        ' leaves vResul empty, so only the label is logged.
        Select Case Result
            Case &HE1
                vResul = "E1"
            Case &HE2
                vResul = "E2"
            Case &H0
                vResul = Hex(NumLog1) + " / " + Hex(NumLog2) + " / " + Hex(FuncKey) + " / " + Hex(LogID1) + " / " + Hex(LogID2) + " / " + Hex(LogID3) + " / " + Hex(LogID4)

        End Select

        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetTALog1: " & vResul)


        ' The reply is copied only while bEspLog1 is raised, and the flag is cleared right after.
        ' The clear is the signal that the data is ready, and later replies are only logged.
        ' Result is stored even when it is E1 or E2, so whoever reads cInfoLog1 must check
        ' ucResult.
        If cInfoLog1.bEspLog1 Then
            cInfoLog1.ucResult = Result
            cInfoLog1.ucNumLog1 = NumLog1
            cInfoLog1.ucNumLog2 = NumLog2
            cInfoLog1.ucFuncKey = FuncKey
            cInfoLog1.ucLogID1 = LogID1
            cInfoLog1.ucLogID2 = LogID2
            cInfoLog1.ucLogID3 = LogID3
            cInfoLog1.ucLogID4 = LogID4
            cInfoLog1.bEspLog1 = False
        End If

    End Sub

    Private Sub BioKSP_AnsGetTALog2(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal LogID1 As Byte, ByVal LogID2 As Byte, ByVal LogID3 As Byte, ByVal LogID4 As Byte, ByVal LogOp As Byte, ByVal LogOpResult1 As Byte, ByVal LogOpResult2 As Byte, ByVal TimeInfo As String, ByVal FPID As String) Handles BioKSP.AnsGetTALog2
        Dim vResul As String

        ' TimeInfo and FPID are appended as text, unlike the byte fields, which go through Hex.
        vResul = Hex(LogID1) + " / " + Hex(LogID2) + " / " + Hex(LogID3) + " / " + Hex(LogID4) + " / " + Hex(LogOp) + " / " + Hex(LogOpResult1) + " / " + Hex(LogOpResult2) + " / " + TimeInfo + " / " + FPID
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetTALog2: " & vResul)

        ' Only the operation, its two results, the time and FPID are copied here. LogID1–4 in
        ' cInfoLog1 come from the AnsGetTALog1 reply and are not refreshed by this one.
        If cInfoLog1.bEspLog2 Then
            cInfoLog1.ucLogOp = LogOp
            cInfoLog1.ucLogOpResult1 = LogOpResult1
            cInfoLog1.ucLogOpResult2 = LogOpResult2
            cInfoLog1.sTimeInfo = TimeInfo
            cInfoLog1.sFPID = FPID
            cInfoLog1.bEspLog2 = False
        End If

    End Sub

    Private Sub BioKSP_AnsGetTALogCount(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Result As Byte, ByVal MSByte As Byte, ByVal LSByte As Byte) Handles BioKSP.AnsGetTALogCount
        ' The count arrives as two separate bytes, and they are logged individually rather than
        ' combined into one number.
        Dim vResul As String = "Res: &H" & Byte2Hex(Result) & "  MSByte: &H" & Byte2Hex(MSByte) & "  LSByte: &H" & Byte2Hex(LSByte)
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetTALogCount -> " & vResul)
    End Sub

    Private Sub BioKSP_AnsHotReset(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsHotReset
        ' Events can arrive off the UI thread. The handler queues itself on the form's thread and
        ' returns at once, so the remaining steps run later and asynchronously.
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioKSP_AnsHotReset(uiAppId, uiNodeId)))
            Exit Sub
        End If
        ' After a hot reset the node counts as set up again. tTOutFinMis is set to 10, and a
        ' firmware version request is sent, whose answer comes back through the
        ' AnsGetFirmwareVersion handlers.
        m_bSetUp = True
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsHotReset ")
        tTOutFinMis = 10
        GetFWversion()

    End Sub

    Private Sub BioKSP_AnsInputUART(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles BioKSP.AnsInputUART
        If InvokeRequired Then
            ' Marshalled to the UI thread before anything else, because TrataFP_KSP below receives
            ' the UART payload for further processing.
            BeginInvoke(New MethodInvoker(Sub() BioKSP_AnsInputUART(uiAppId, uiNodeId, NumUART, Ins, Data)))
            Exit Sub
        End If
        ' Str puts a leading space before non-negative numbers, so LTrim turns UART 1 into "1".
        ' The log shows the instruction, the data length and the data itself.
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsInputUART" & LTrim(Str(NumUART)) & ": " & Ins & "/len: " & Len(Data) & " " & Data)
        TrataFP_KSP(uiAppId, uiNodeId, Ins, Data)
    End Sub

    Private Sub BioKSP_AnsLock(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal status As Byte) Handles BioKSP.AnsLock
        ' The status byte is concatenated as a decimal number, not hex, unlike most other handlers
        ' here.
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsLock(" & status & ")")
    End Sub

    Private Sub BioKSP_AnsOfflineMode(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal status As Byte) Handles BioKSP.AnsOfflineMode
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsOfflineMode(" & status & ")")
    End Sub

    Private Sub BioKSP_AnsOpticBarrier(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal status As Byte) Handles BioKSP.AnsOpticBarrier
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsOpticBarrier: &H" & Byte2Hex(status))
    End Sub

    Private Sub BioKSP_AnsOutputUART(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsOutputUART
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsOutputUART")
    End Sub

    Private Sub BioKSP_AnsSendGCR(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal sGCR As String, ByVal sETB As String) Handles BioKSP.AnsSendGCR
        ' With no ETB payload only the GCR text is logged. Otherwise its length and its sb2sh
        ' conversion are appended.
        If sETB = "" Then
            SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSendGCR[" & sGCR & "]")
        Else
            SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSendGCR[" & sGCR & "] - ETB Lon:" & Len(sETB) & " Data:" & sb2sh(sETB))
        End If
    End Sub

    Private Sub BioKSP_AnsSendTrama(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal OP As Byte, ByVal NA As Integer, ByVal Arg() As Byte, ByVal iNumETB As Integer) Handles BioKSP.AnsSendTrama

    End Sub

    Private Sub BioKSP_AnsSetConfig(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte) Handles BioKSP.AnsSetConfig
        ' The Param byte is prefixed with "P" in the log.
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSetConfig: P" & Byte2Hex(Param))
    End Sub

    Private Sub BioKSP_AnsSetConfigNet(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Param As Byte) Handles BioKSP.AnsSetConfigNet
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSetConfigNet: P" & Byte2Hex(Param))
    End Sub

    Private Sub BioKSP_AnsSwitchBacklight(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsSwitchBacklight
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSwitchBacklight")
    End Sub

    Private Sub BioKSP_AnsSwitchDigitalOutput(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsSwitchDigitalOutput
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSwitchDigitalOutput")
    End Sub

    Private Sub BioKSP_AnsSwitchRelay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsSwitchRelay
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsSwitchRelay")
    End Sub

    Private Sub BioKSP_AnsTestNodeLink(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsTestNodeLink
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsTestNodeLink")
    End Sub

    Private Sub BioKSP_AnsUserAdd(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal ErrCod As Byte) Handles BioKSP.AnsUserAdd
        ' The user-table replies below all log their error code through Byte2Hex. AnsUserGet and
        ' AnsUserNum also add the user number and id.
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsUserAdd: &H" & Byte2Hex(ErrCod))
    End Sub

    Private Sub BioKSP_AnsUserChk(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal ErrCod As Byte) Handles BioKSP.AnsUserChk
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsUserChk: &H" & Byte2Hex(ErrCod))
    End Sub

    Private Sub BioKSP_AnsUserDel(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal ErrCod As Byte) Handles BioKSP.AnsUserDel
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsUserDel: &H" & Byte2Hex(ErrCod))
    End Sub

    Private Sub BioKSP_AnsUserDelAll(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal ErrCod As Byte) Handles BioKSP.AnsUserDelAll
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsUserDelAll: &H" & Byte2Hex(ErrCod))
    End Sub

    Private Sub BioKSP_AnsUserGet(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal ErrCod As Byte, ByVal UserNum As Byte, ByVal UserId As String) Handles BioKSP.AnsUserGet
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsUserGet: ErrCode=&H" & Byte2Hex(ErrCod) & " UserNum=&H" & Byte2Hex(UserNum) & " UserId=" & UserId)
    End Sub

    Private Sub BioKSP_AnsUserNum(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal ErrCod As Byte, ByVal UserNum As Byte) Handles BioKSP.AnsUserNum
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsUserNum: &H" & Byte2Hex(ErrCod) & " UserNum=" & Byte2Hex(UserNum))
    End Sub

    Private Sub BioKSP_AnsWriteDisplay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsWriteDisplay
        SetTextEvent_KSP(uiAppId, uiNodeId, "WriteDisplay")
    End Sub

    Private Sub BioKSP_AnsWriteDisplay2(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.AnsWriteDisplay2
        SetTextEvent_KSP(uiAppId, uiNodeId, "WriteDisplay2")
    End Sub

    Private Sub BioKSP_IdentificationRequest(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal FPID As String) Handles BioKSP.IdentificationRequest
        ' Only logs the request; the V2 event below also starts access validation.
        SetTextEvent_KSP(uiAppId, uiNodeId, "Identification Request. ID: " & FPID)
    End Sub

    Private Sub BioKSP_IdentificationRequestV2(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal FPID As String) Handles BioKSP.IdentificationRequestV2
        ' Marshalled first because it triggers a button click handler. Validation is started
        ' before the request is logged.
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioKSP_IdentificationRequestV2(uiAppId, uiNodeId, FPID)))
            Exit Sub
        End If
        OF_cmdAccessValidation_Click(OF_cmdAccessValidation, New System.EventArgs())
        SetTextEvent_KSP(uiAppId, uiNodeId, "Identification Request. ID: " & FPID)
    End Sub

    ' NodeConnected
    ' Modulo SyleTia 2 conectado
    ' uiAppId = Aplicacion
    ' uiNodeId = Nodo SyleTia conectado
    ' uiCode1 = Parte alta de la version del KSP
    ' uiCode2 = Parte baja de la version del KSP
    Private Sub BioKSP_NodeConnected(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal uiCode1 As Byte, ByVal uiCode2 As Byte) Handles BioKSP.NodeConnected
        ' A connecting node marks the form as set up, just as a hot reset does. The KSP version is
        ' shown with unpadded Hex, so bytes 1 and 5 give "0x1.5".
        m_bSetUp = True
        SetTextEvent_KSP(uiAppId, uiNodeId, "NodeConnected: 0x" & Hex(uiCode1) & "." & Hex(uiCode2))
    End Sub

    ' NodeDisConnected
    ' Modulo SyleTia 2 desconectado
    ' uiAppId = Aplicacion
    ' uiNodeId = Nodo que envia los datos
    Private Sub BioKSP_NodeDisconnected(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.NodeDisconnected
        SetTextEvent_KSP(uiAppId, uiNodeId, "NodeDisconnected")
    End Sub

    Private Sub BioKSP_NodeTimeOut(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.NodeTimeOut
        ' A timeout stores &HFF in both config parameter holders, so code reading them sees a
        ' marker rather than a stale value.
        ucGetConfigParam = &HFF
        ucGetConfigNetParam = &HFF
        SetTextEvent_KSP(uiAppId, uiNodeId, "NodeTimeOut")
    End Sub

    Private Sub BioKSP_OnCrashInfo(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal sInfo As String) Handles BioKSP.OnCrashInfo
        ' Uses the same 40-character layout as AnsGetCrashInfo for crash data the node sends
        ' unasked.
        If Len(sInfo) = 40 Then
            SetTextEvent_KSP(uiAppId, uiNodeId, "OnCrashInfo. MAC: " & Mid(sInfo, 1, 16) & " Ver. FW: " & Mid(sInfo, 17, 8) & " Err: " & Mid(sInfo, 25, 16))
        Else
            SetTextEvent_KSP(uiAppId, uiNodeId, "OnCrashInfo. Info: " & sInfo)
        End If
    End Sub

    Private Sub BioKSP_OnDigitalInput(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal DigInput As Byte) Handles BioKSP.OnDigitalInput
        SetTextEvent_KSP(uiAppId, uiNodeId, "OnDigitalInput: " & Byte2Hex(DigInput))
    End Sub

    Private Sub BioKSP_FrameDelay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.FrameDelay
        SetTextEvent_KSP(uiAppId, uiNodeId, "FrameDelay")
    End Sub

    Private Sub BioKSP_FrameError(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.FrameError
        ' A frame error stores &HFE only in the network config holder. ucGetConfigParam keeps its
        ' previous value.
        ucGetConfigNetParam = &HFE
        SetTextEvent_KSP(uiAppId, uiNodeId, "FrameError")
    End Sub


    Private Sub BioKSP_ErrOpCode(ByVal uiAppId As Byte, ByVal uiNodeId As Byte) Handles BioKSP.ErrOpCode
        SetTextEvent_KSP(uiAppId, uiNodeId, "ErrOpCode")
    End Sub

    ' ONKEY.
    ' Evento para control del interface en modo "Keyboard".
    ' Key = Tecla pulsada
    Private Sub BioKSP_OnKey(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Key As String) Handles BioKSP.OnKey
        ' Marshalled because the key can start identification, which writes to form controls.
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioKSP_OnKey(uiAppId, uiNodeId, Key)))
            Exit Sub
        End If
        SetTextEvent_KSP(uiAppId, uiNodeId, "OnKey: " & Key)
        ' In automatic mode with tab 2 selected, the "A" key starts identification as if the
        ' button had been pressed. All other keys are only logged.
        If chkModoAuto.CheckState = CheckState.Checked And m_iSelTab1 = 2 Then
            If Key = "A" Then
                Call cmdUserIdentifySyleTia2_Click(cmdUserIdentifySyleTia2, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub BioKSP_OnStatusDigitalOutput(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal NumOut As Byte, ByVal status As Byte) Handles BioKSP.OnStatusDigitalOutput
        ' Output and relay notifications log the output number and its state, each through
        ' Byte2Hex and separated by "/".
        SetTextEvent_KSP(uiAppId, uiNodeId, "OnStatusDigitalOutput: " & Byte2Hex(NumOut) & "/" & Byte2Hex(status))
    End Sub

    Private Sub BioKSP_OnStatusRelay(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal NumRelay As Byte, ByVal status As Byte) Handles BioKSP.OnStatusRelay
        SetTextEvent_KSP(uiAppId, uiNodeId, "OnStatusRelay: " & Byte2Hex(NumRelay) & "/" & Byte2Hex(status))
    End Sub

    Private Sub BioKSP_OnTrack(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal Track As String) Handles BioKSP.OnTrack
        ' Track data is logged exactly as received.
        SetTextEvent_KSP(uiAppId, uiNodeId, "Ontrack--> DATA:" & Track)
    End Sub

#End Region
#Region "Identificacion Usuarios"


    ' GETBIOMAX - PULSACION DEL BOTON PARA IDENTIFICAR USUARIO
    Private Sub cmdUserIdentifySyleTia2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserIdentifySyleTia2.Click
        ' Both branches do the same sequence; only the channel differs. BioKSP needs an
        ' application and node id, while BioNET talks over the port opened by the connection
        ' buttons.
        Dim iResul As Byte
        Dim iAppID, iNodeID As Byte

        If Not m_bUseBioNet Then
            ' iAppID and iNodeID are passed to GetAddress before they are used to address the
            ' node.
            GetAddress(iAppID, iNodeID)

            ' FromOle takes a BGR value. &HFFFFFF is white and clears the previous green or red
            ' result.
            txtResult.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
            txtResult.Text = ""

            ' The optic-barrier flag is raised before the disable request, and tTOutFinMis is set
            ' to 60. vTimeIni marks the start used by the three timing boxes.
            bEspAnsDisOBar = True
            tTOutFinMis = 60
            iResul = BioKSP.DisableOptBar(iAppID, iNodeID)
            vTimeIni = DateAndTime.Timer
            ' m_bUserIdentifyBM2 is set before minutiae capture is started by calling the button
            ' handler directly.
            m_bUserIdentifyBM2 = True
            cmdGetMinutiae_Click(cmdGetMinutiae, New System.EventArgs())
        Else
            txtResult.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
            txtResult.Text = ""

            bEspAnsDisOBar = True
            tTOutFinMis = 60
            Dim resp As Byte
            resp = BioNET.DisableOptBar()
            vTimeIni = DateAndTime.Timer
            m_bUserIdentifyBM2 = True
            cmdGetMinutiae_Click(cmdGetMinutiae, New System.EventArgs())
        End If
    End Sub

    Private Sub UserIdentifySyleTia2_KSP(ByRef uiAppId As Byte, ByRef uiNodeId As Byte, ByRef sUserFP As String)
        Dim vResul As String = ""
        Dim sUserFIR As NITGEN.SDK.NBioBSP.NBioAPI.Type.HFIR = Nothing

        ' vTimeMid separates capture time from search time. If the conversion to a FIR does not
        ' return 0, nothing is searched or shown and the timing boxes keep their old values.
        vTimeMid = DateAndTime.Timer()
        If NSDK.NSDK_SyleTiaFP2NSearchFP(sUserFP, "", sUserFIR) = 0 Then
            vResul = UserIdentify(sUserFIR)
            ' "----" is the exact text UserIdentify returns when no user matched.
            If vResul <> "----" Then
                ShowWelcome_KSP(uiAppId, uiNodeId, vResul)
            Else
                ShowNoUser_KSP(uiAppId, uiNodeId)
            End If
        End If
    End Sub

    Private Sub UserIdentifySyleTia2_COM(ByRef sUserFP As String)
        Dim vResul As String = ""
        Dim sUserFIR As NITGEN.SDK.NBioBSP.NBioAPI.Type.HFIR = Nothing

        vTimeMid = DateAndTime.Timer()
        ' Same flow as the KSP version, but the outcome goes to the BioNET output routines, which
        ' need no node address.
        If NSDK.NSDK_SyleTiaFP2NSearchFP(sUserFP, "", sUserFIR) = 0 Then
            vResul = UserIdentify(sUserFIR)
            If vResul <> "----" Then
                ShowWelcome_COM(vResul)
            Else
                ShowNoUser_COM()
            End If
        End If
    End Sub

    Private Function UserIdentify(ByRef sUserFIR As NITGEN.SDK.NBioBSP.NBioAPI.Type.HFIR) As String
        Dim vResul As String = ""

        ' An empty string back from the search is treated as no match below.
        vResul = NSDK.NSDK_IdentifyUser(sUserFIR, CShort(5))

        vTimeFin = DateAndTime.Timer()
        ' DateAndTime.Timer counts seconds since midnight. Scan time is mid minus start, search
        ' time is end minus mid, and total is end minus start.
        txtTimeScan.Text = Str(vTimeMid - vTimeIni)
        txtTimeSearch.Text = Str(vTimeFin - vTimeMid)
        txtTimeTotal.Text = Str(vTimeFin - vTimeIni)

        ' A match is shown on green (&HFF00 in BGR) and padded to four characters. "7" becomes
        ' "00007", then Right keeps "0007". Only the last four characters are kept, so "12345"
        ' shows as "2345". No match shows "----" on red (&HFF).
        If vResul <> "" Then
            txtResult.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00)
            vResul = "0000" & vResul
            vResul = Microsoft.VisualBasic.Right(vResul, 4)
            txtResult.Text = vResul
        Else
            txtResult.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
            txtResult.Text = "----"
        End If

        ' Returns the displayed text, so callers compare against the same "----" marker.
        UserIdentify = txtResult.Text
    End Function

#End Region
#Region "Acciones tras identificar un usuario positivamente"
    ' DAMOS BIENVENIDA AL USUARIO IDENTIFICADO
    Private Sub ShowWelcome_KSP(ByRef uiAppId As Byte, ByRef uiNodeId As Byte, ByRef sUserName As String)
        Dim resp As Byte
        Dim vMsg As String
        Dim iHora As Short

        ' Hours 6–13 pick message 252, 14–21 pick 253, and 22 through 5 fall to 254.
        iHora = Hour(Now)
        If iHora >= 6 And iHora < 14 Then
            vMsg = GetMis(252)
        ElseIf iHora >= 14 And iHora < 22 Then
            vMsg = GetMis(253)
        Else
            vMsg = GetMis(254)
        End If
        vMsg = vMsg & " " & sUserName & ","
        ' Padding with 20 spaces and then taking the left 20 characters makes the greeting exactly
        ' 20 characters. A 12-character greeting gets 8 spaces, and a longer one is cut. Message
        ' 251 always starts at position 21.
        vMsg = Microsoft.VisualBasic.Left(vMsg & "                    ", 20)
        vMsg = vMsg & GetMis(251)

        tTOutFinMis = 40

        ' SyleTia2 gets the text, KBio2 gets two timed digital outputs, and any other hardware
        ' type gets nothing.
        If m_iTipHard = TIP_SYLETIA2 Then
            resp = BioKSP.WriteDisplay2(uiAppId, uiNodeId, vMsg, 35, 2)
        ElseIf m_iTipHard = TIP_KBIO2_ON Then
            ' The flag is raised before the first output is sent and is cleared elsewhere when the
            ' answer arrives. The second output is switched only after that, or once Timer1 has
            ' brought tTimeOut to zero. DoEvents keeps the form and its other event handlers
            ' running while waiting.
            bEspAnsActDigOut = True
            tTimeOut = 10
            resp = BioKSP.ActivateDigitalOutput(uiAppId, uiNodeId, 0, 2)
            Do While bEspAnsActDigOut And tTimeOut <> 0
                Application.DoEvents()
            Loop
            ' The second output is sent whether the loop ended on the answer flag or on the
            ' timeout.
            resp = BioKSP.ActivateDigitalOutput(uiAppId, uiNodeId, 3, 2)
        End If
    End Sub

    Private Sub ShowWelcome_COM(ByRef sUserName As String)
        Dim resp As Byte
        Dim vMsg As String
        Dim iHora As Short

        iHora = Hour(Now)
        If iHora >= 6 And iHora < 14 Then
            vMsg = GetMis(252)
        ElseIf iHora >= 14 And iHora < 22 Then
            vMsg = GetMis(253)
        Else
            vMsg = GetMis(254)
        End If
        vMsg = vMsg & " " & sUserName & ","
        vMsg = Microsoft.VisualBasic.Left(vMsg & "                    ", 20)
        vMsg = vMsg & GetMis(251)

        tTOutFinMis = 40

        If m_iTipHard = TIP_SYLETIA2 Then
            ' Same message and branches as ShowWelcome_KSP, sent through BioNET.
            resp = BioNET.WriteDisplay2(vMsg, 35, 2)
        ElseIf m_iTipHard = TIP_KBIO2_ON Then
            bEspAnsActDigOut = True
            tTimeOut = 10
            resp = BioNET.ActivateDigitalOutput(0, 2)
            ' Same flag and timeout wait as the KSP path, so it relies on the same answer handling
            ' and on Timer1 to end.
            Do While bEspAnsActDigOut And tTimeOut <> 0
                Application.DoEvents()
            Loop
            resp = BioNET.ActivateDigitalOutput(3, 2)
        End If
    End Sub

    ' USUARIO NO IDENTIFICADO - KSP
    Private Sub ShowNoUser_KSP(ByRef uiAppId As Byte, ByRef uiNodeId As Byte)
        Dim resp As Byte
        Dim vMsg As String

        tTOutFinMis = 40
        If m_iTipHard = TIP_SYLETIA2 Then
            ' The no-user text is message 255, written with 7 instead of the welcome's 2.
            vMsg = GetMis(255)
            tTOutFinMis = 40
            resp = BioKSP.WriteDisplay2(uiAppId, uiNodeId, vMsg, 35, 7)
        ElseIf m_iTipHard = TIP_KBIO2_ON Then
            bEspAnsActDigOut = True
            tTimeOut = 10
            ' KBio2 signals a failure on output 1 and then output 3, with different arguments from
            ' the welcome sequence, after the same flag and timeout wait.
            resp = BioKSP.ActivateDigitalOutput(uiAppId, uiNodeId, 1, 6)
            Do While bEspAnsActDigOut And tTimeOut <> 0
                Application.DoEvents()
            Loop
            resp = BioKSP.ActivateDigitalOutput(uiAppId, uiNodeId, 3, 5)
        End If

    End Sub


    ' USUARIO NO IDENTIFICADO - COM
    Private Sub ShowNoUser_COM()
        Dim resp As Byte
        Dim vMsg As String

        tTOutFinMis = 40
        If m_iTipHard = TIP_SYLETIA2 Then
            vMsg = GetMis(255)
            tTOutFinMis = 40
            ' Mirrors ShowNoUser_KSP through BioNET.
            resp = BioNET.WriteDisplay2(vMsg, 35, 7)
        ElseIf m_iTipHard = TIP_KBIO2_ON Then
            bEspAnsActDigOut = True
            tTimeOut = 10
            resp = BioNET.ActivateDigitalOutput(1, 6)
            Do While bEspAnsActDigOut And tTimeOut <> 0
                Application.DoEvents()
            Loop
            resp = BioNET.ActivateDigitalOutput(3, 5)
        End If

    End Sub

#End Region
#Region "Opciones de conexion"

    Private Sub cmdOpenCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenCOM.Click

        Dim resp As Byte = 0
        ' CType to Byte throws if the port text is not a number from 0 to 255. A speed of "9600"
        ' becomes the settings string "9600,n,8,1".
        resp = BioNET.OpenPortCom(CType(cEditCfgCOM.Text, Byte), cEditVelCOM.Text + ",n,8,1")

        ' A return of 0 means the port opened. m_bSetUp is cleared until the node reports, and the
        ' other connection tabs are removed so only the serial tab stays. m_bUseBioNet then sends
        ' identification through BioNET.
        If resp = 0 Then
            m_bOpenPort = True
            m_bSetUp = False
            comtab.Controls.Remove(tcptab)
            comtab.Controls.Remove(udptab)
            comtab.Controls.Remove(ksptab)
            comtab.Controls.Remove(kspserver)
            m_bUseBioNet = True
        End If
        ' The status is logged on both success and failure, with the numeric return code.
        SetTextStatus("OpenPortCom: " & CStr(resp))

    End Sub

    Private Sub cmdCloseCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseCOM.Click
        ' ClosePort is called and the state is reset whatever the port's condition, and the result
        ' is always reported as Ok.
        BioNET.ClosePort()
        m_bOpenPort = False
        m_bSetUp = False
        SetTextStatus("ClosePort: Ok")
        m_bUseBioNet = False

        ' The tabs are rebuilt in the order serial, TCP, UDP, KSP, KSP server, so index 0 selects
        ' the serial tab.
        comtab.Controls.Remove(serialcom)
        comtab.Controls.Add(serialcom)
        comtab.Controls.Add(tcptab)
        comtab.Controls.Add(udptab)
        comtab.Controls.Add(ksptab)
        comtab.Controls.Add(kspserver)
        comtab.SelectedIndex = 0
        comtab.Select()

    End Sub

    Private Sub cmdOpenTCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenTCP.Click
        Dim resp As Byte = 0
        ' Passes the text of cEditCfgTCP together with the fixed values 1001 and 0.
        resp = BioNET.OpenPortTCP(cEditCfgTCP.Text, 1001, 0)

        ' On success every tab except TCP is removed, and the form switches to the BioNET path as
        ' with the serial port.
        If resp = 0 Then
            m_bOpenPort = True
            m_bSetUp = False
            m_bUseBioNet = True
            comtab.Controls.Remove(serialcom)
            comtab.Controls.Remove(udptab)
            comtab.Controls.Remove(ksptab)
            comtab.Controls.Remove(kspserver)
        End If

        SetTextStatus("OpenPortTCP: " & CStr(resp))
    End Sub

    Private Sub cmdCloseTCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseTCP.Click
        BioNET.ClosePort()
        m_bOpenPort = False
        m_bSetUp = False
        SetTextStatus("ClosePort: Ok")
        m_bUseBioNet = False
        ' The TCP tab is removed and added again in second place, so SelectedIndex 1 points back
        ' to it.
        comtab.Controls.Remove(tcptab)
        comtab.Controls.Add(serialcom)
        comtab.Controls.Add(tcptab)
        comtab.Controls.Add(udptab)
        comtab.Controls.Add(ksptab)
        comtab.Controls.Add(kspserver)
        comtab.SelectedIndex = 1
        comtab.Select()
    End Sub

    Private Sub cmdOpenUDP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenUDP.Click
        Dim resp As Byte = 0
        ' Passes the text of cEditCfgUDP with the fixed values 5500 and 5501. On success only the
        ' UDP tab remains among the connection tabs.
        resp = BioNET.OpenPortUDP(cEditCfgUDP.Text, 5500, 5501)

        If resp = 0 Then
            m_bOpenPort = True
            m_bSetUp = False
            comtab.Controls.Remove(serialcom)
            comtab.Controls.Remove(tcptab)
            comtab.Controls.Remove(ksptab)
            comtab.Controls.Remove(kspserver)
            m_bUseBioNet = True
        End If

        SetTextStatus("OpenPortUDP: " & CStr(resp))
    End Sub

#End Region

End Class
