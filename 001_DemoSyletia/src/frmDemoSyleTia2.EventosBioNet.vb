' Event handlers for the BioNET device object, which is declared elsewhere in the form. Most
' handlers only write a line to the event log through SetTextEvent_COM. Some also store reply
' values, or clear pending flags, in form fields that other code reads. Replies that carry reader
' data (AnsInputFP and AnsInputUART) are first marshalled onto the UI thread and then passed to
' TrataFP_COM, which parses the instruction code and the hex text of the reply. The FIM45 chain
' there needs m_iResFIM45 to be set to 1 before the first request, and each step sends the next
' request itself. The language menu handlers switch m_iNumIdioma and reload the texts through
' IniMis.
Imports KNet
Imports System.Runtime.InteropServices
Imports NITGEN.SDK.NBioBSP

Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the BioNET port and clears the open, set-up and use flags. It then rebuilds the tab
    ''' strip so that the non-BioNET transport tabs come back.
    ''' </summary>
    Private Sub cmdCloseUDP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseUDP.Click
        BioNET.ClosePort()
        m_bOpenPort = False
        m_bSetUp = False
        SetTextStatus("ClosePort: Ok")
        m_bUseBioNet = False
        ' udptab is removed and then added again after serialcom and tcptab. Selecting index 2
        ' below relies on the tab order that these Add calls leave.
        Me.comtab.Controls.Remove(Me.udptab)
        Me.comtab.Controls.Add(Me.serialcom)
        Me.comtab.Controls.Add(Me.tcptab)
        Me.comtab.Controls.Add(Me.udptab)
        Me.comtab.Controls.Add(Me.ksptab)
        Me.comtab.Controls.Add(Me.kspserver)
        Me.comtab.SelectedIndex = 2
        Me.comtab.Select()
    End Sub

    Private Sub BioNET_AnsActivateBacklight() Handles BioNET.AnsActivateBacklight
        SetTextEvent_COM("AnsActivateBacklight")
    End Sub

    Private Sub BioNET_AnsActivateDigitalOutput() Handles BioNET.AnsActivateDigitalOutput
        ' Clears the pending-answer flag, so a wait on this reply sees that it arrived.
        bEspAnsActDigOut = False
        SetTextEvent_COM("AnsActivateDigitalOutput")
    End Sub

    Private Sub BioNET_AnsActivateRelay() Handles BioNET.AnsActivateRelay
        SetTextEvent_COM("AnsActivateRelay")
    End Sub

    Private Sub BioNET_AnsAutonomousIdentify(ByVal Result As Byte, ByVal FPID As String) Handles BioNET.AnsAutonomousIdentify
        SetTextEvent_COM("AnsAutonomousIdentify: &H" & Byte2Hex(Result) & " FPID: " & FPID)
    End Sub

    ''' <summary>
    ''' Maps the result byte to text. The codes &amp;HE0 to &amp;HE3 get a description, 0 is
    ''' success, and any other value shows only its hex code.
    ''' </summary>
    Private Sub BioNET_AnsAutonomousIdentifyV2(ByVal Result As Byte, ByVal FunctKey As Byte, ByVal FPID As String) Handles BioNET.AnsAutonomousIdentifyV2
        Dim Res As String
        Select Case Result
            Case &HE0
                Res = "Error: &H" & Byte2Hex(Result) & " - Identification Error"
            Case &HE1
                Res = "Error: &H" & Byte2Hex(Result) & " - Time-Out"
            Case &HE2
                Res = "Error: &H" & Byte2Hex(Result) & " - Host denied access"
            Case &HE3
                Res = "Error: &H" & Byte2Hex(Result) & " - Normally OFF"
            Case 0
                ' On success, Chr turns the function key byte into its character. For example,
                ' FunctKey 65 shows as "Key: A".
                Res = "Key: " & Chr(FunctKey) & " / FPID: " & FPID
            Case Else
                Res = "Error: &H" & Byte2Hex(Result)
        End Select
        SetTextEvent_COM("AnsAutonomousIdentifyV2: " & Res)
    End Sub

    Private Sub BioNET_AnsClearCrashInfo() Handles BioNET.AnsClearCrashInfo
        SetTextEvent_COM("AnsClearCrashInfo.")
    End Sub

    Private Sub BioNET_AnsClearDisplay() Handles BioNET.AnsClearDisplay
        SetTextEvent_COM("AnsClearDisplay")
    End Sub

    Private Sub BioNET_AnsDelAllTALog(ByVal Result As Byte) Handles BioNET.AnsDelAllTALog
        ' Uses Hex rather than Byte2Hex, so the width is not fixed. For example, a result of 5
        ' shows as "5".
        SetTextEvent_COM("AnsDelAllTALog:" & Hex(Result))
    End Sub

    Private Sub BioNET_AnsDisableOptBar(ByVal status As Byte) Handles BioNET.AnsDisableOptBar
        bEspAnsDisOBar = False
        SetTextEvent_COM("AnsDisableOptBar: &H" & Byte2Hex(status))
    End Sub

    Private Sub BioNET_AnsEnableOptBar(ByVal status As Byte) Handles BioNET.AnsEnableOptBar
        ' Clears the same flag as the disable answer, so either reply marks that flag as answered.
        bEspAnsDisOBar = False
        SetTextEvent_COM("AnsEnableOptBar: &H" & Byte2Hex(status))
    End Sub

    Private Sub BioNET_AnsFactoryCFG() Handles BioNET.AnsFactoryCFG
        SetTextEvent_COM("AnsFactoryCFG")
    End Sub

    Private Sub BioNET_AnsFactoryConfig() Handles BioNET.AnsFactoryConfig
        SetTextEvent_COM("AnsFactoryConfig")
    End Sub

    Private Sub BioNET_AnsGetCFG(ByVal Cfg0 As Byte, ByVal Cfg1 As Byte, ByVal Cfg2 As Byte, ByVal Cfg3 As Byte, ByVal Cfg4 As Byte, ByVal Cfg5 As Byte) Handles BioNET.AnsGetCFG
        SetTextEvent_COM("AnsGetCFG: " & Byte2Hex(Cfg0) & "/" & Byte2Hex(Cfg1) & "/" & Byte2Hex(Cfg2) & "/" & Byte2Hex(Cfg3) & "/" & Byte2Hex(Cfg4) & "/" & Byte2Hex(Cfg5))
    End Sub

    Private Sub BioNET_AnsGetCFG2(ByVal Cfg0 As Byte, ByVal Cfg1 As Byte, ByVal Cfg2 As Byte, ByVal Cfg3 As Byte, ByVal Cfg4 As Byte, ByVal Cfg5 As Byte) Handles BioNET.AnsGetCFG2
        SetTextEvent_COM("AnsGetCFG2: " & Byte2Hex(Cfg0) & "/" & Byte2Hex(Cfg1) & "/" & Byte2Hex(Cfg2) & "/" & Byte2Hex(Cfg3) & "/" & Byte2Hex(Cfg4) & "/" & Byte2Hex(Cfg5))
    End Sub

    Private Sub BioNET_AnsGetConfig(ByVal Param As Byte, ByVal ValPar As Byte) Handles BioNET.AnsGetConfig
        ' Stores the parameter and value for code that waits on this reply. NodeTimeOut overwrites
        ' ucGetConfigParam with &HFF, which lets that code tell a timeout from a real answer.
        ucGetConfigVal = ValPar
        ucGetConfigParam = Param
        SetTextEvent_COM("AnsGetConfig: P" & Byte2Hex(Param) & "=" & Byte2Hex(ValPar))
    End Sub

    Private Sub BioNET_AnsGetConfigNet(ByVal Param As Byte, ByVal ValPar As String) Handles BioNET.AnsGetConfigNet
        ' Net variant of the same pattern. NodeTimeOut sets ucGetConfigNetParam to &HFF and
        ' FrameError sets it to &HFE.
        sGetConfigNetVal = ValPar
        ucGetConfigNetParam = Param
        SetTextEvent_COM("AnsGetConfigNet: P" & Byte2Hex(Param) & "=" & ValPar)
    End Sub

    Private Sub BioNET_AnsGetCrashInfo(ByVal sInfo As String) Handles BioNET.AnsGetCrashInfo
        ' A 40-character info string is split into fields at characters 1-16, 17-24 and 25-40. Any
        ' other length is logged unsplit.
        If Len(sInfo) = 40 Then
            SetTextEvent_COM("AnsGetCrashInfo. MAC: " & Mid(sInfo, 1, 16) & " Ver. FW: " & Mid(sInfo, 17, 8) & " Err: " & Mid(sInfo, 25, 16))
        Else
            SetTextEvent_COM("AnsGetCrashInfo. Info: " & sInfo)
        End If
    End Sub

    Private Sub BioNET_AnsGetFirmwareVersion(ByVal Code1 As Byte, ByVal Code2 As Byte) Handles BioNET.AnsGetFirmwareVersion
        ' fwversion is a form field that keeps the last reported version, with the two codes
        ' joined by "/". The three-code answer below overwrites it.
        fwversion = Byte2Hex(Code1) & "/" & Byte2Hex(Code2)
        SetTextEvent_COM("AnsGetFirmwareVersion: " & fwversion)
    End Sub

    Private Sub BioNET_AnsGetFirmwareVersion3(ByVal Code1 As Byte, ByVal Code2 As Byte, ByVal Code3 As Byte) Handles BioNET.AnsGetFirmwareVersion3
        fwversion = Byte2Hex(Code1) & "/" & Byte2Hex(Code2) & "/" & Byte2Hex(Code3)
        SetTextEvent_COM("AnsGetFirmwareVersion3: " & fwversion)
    End Sub

    Private Sub BioNET_AnsGetStatusReader(ByVal NumReader As Byte, ByVal CardId As String) Handles BioNET.AnsGetStatusReader
        SetTextEvent_COM("AnsGetStatusReader: &H" & Byte2Hex(NumReader) & ": " & CardId)
    End Sub

    Private Sub BioNET_AnsGetTALogCount(ByVal Result As Byte, ByVal MSByte As Byte, ByVal LSByte As Byte) Handles BioNET.AnsGetTALogCount
        ' The two count bytes are logged separately; nothing here combines them into one number.
        Dim sRes As String = "Res: &H" & Byte2Hex(Result) & "  MSByte: &H" & Byte2Hex(MSByte) & "  LSByte: &H" & Byte2Hex(LSByte)
        SetTextEvent_COM("AnsGetTALogCount -> " & sRes)
    End Sub

    Private Sub BioNET_AnsGetTALog1(ByVal Result As Byte, ByVal NumLog1 As Byte, ByVal NumLog2 As Byte, ByVal FuncKey As Byte, ByVal LogID1 As Byte, ByVal LogID2 As Byte, ByVal LogID3 As Byte, ByVal LogID4 As Byte) Handles BioNET.AnsGetTALog1
        Dim sRes As String = ""

        ' Only &HE1, &HE2 and 0 fill sRes. Any other result leaves it empty, so the log line shows
        ' just the prefix.
        Select Case Result
            Case &HE1
                sRes = "E1"
            Case &HE2
                sRes = "E2"
            Case &H0
                sRes = Hex(NumLog1) & " / " & Hex(NumLog2) & " / " & Hex(FuncKey) & " / " & Hex(LogID1) & " / " & Hex(LogID2) & " / " & Hex(LogID3) & " / " & Hex(LogID4)
        End Select
        SetTextEvent_COM("AnsGetTALog1: " & sRes)
        ' The fields are copied only while bEspLog1 is set, and the flag is cleared right after.
        ' Each request therefore captures exactly one answer, and later unrequested answers are
        ' only logged.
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

    Private Sub BioNET_AnsGetTALog2(ByVal LogID1 As Byte, ByVal LogID2 As Byte, ByVal LogID3 As Byte, ByVal LogID4 As Byte, ByVal LogOp As Byte, ByVal LogOpResult1 As Byte, ByVal LogOpResult2 As Byte, ByVal TimeInfo As String, ByVal FPID As String) Handles BioNET.AnsGetTALog2
        Dim sRes As String = Hex(LogID1) & " / " & Hex(LogID2) & " / " & Hex(LogID3) & " / " & Hex(LogID4) & " / " & Hex(LogOp) & " / " & Hex(LogOpResult1) & " / " & Hex(LogOpResult2) & " / " & TimeInfo & " / " & FPID
        SetTextEvent_COM("AnsGetTALog2: " & sRes)
        ' Second half of the same record. It has its own flag, so the two answers can arrive in
        ' either order.
        If cInfoLog1.bEspLog2 Then
            cInfoLog1.ucLogOp = LogOp
            cInfoLog1.ucLogOpResult1 = LogOpResult1
            cInfoLog1.ucLogOpResult2 = LogOpResult2
            cInfoLog1.sTimeInfo = TimeInfo
            cInfoLog1.sFPID = FPID
            cInfoLog1.bEspLog2 = False
        End If
    End Sub

    Private Sub BioNet_AnsHotReset() Handles BioNET.AnsHotReset
        ' Events can be raised off the UI thread. The handler re-queues itself with BeginInvoke
        ' and returns, so the body below always runs on the form's thread.
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioNet_AnsHotReset()))
            Exit Sub
        End If
        ' After a hot reset, the handler marks the device as set up, reloads tTOutFinMis and asks
        ' for the firmware version again.
        m_bSetUp = True
        SetTextEvent_COM("AnsHotReset")
        tTOutFinMis = 10
        GetFWversion()
    End Sub

    Private Sub BioNET_AnsInputFP(ByVal Ins As String, ByVal Data As String) Handles BioNET.AnsInputFP
        ' Same UI-thread marshalling as AnsHotReset. TrataFP_COM touches controls and must not run
        ' on the event thread.
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioNET_AnsInputFP(Ins, Data)))
            Exit Sub
        End If
        SetTextEvent_COM("AnsInputFP: " & Ins & "/len: " & Len(Data) & " " & Data)
        TrataFP_COM(Ins, Data)
    End Sub

    ''' <summary>
    ''' Parses a reply given as instruction code plus hex text. Characters 1-8 of Data are the
    ''' status; each block acts only when they are "00000000". Characters 10-17 are a result flag,
    ''' and the payload follows. The blocks are checked one after another; only one can match a
    ''' given Ins. The ByRef arguments are not modified.
    ''' </summary>
    Private Sub TrataFP_COM(ByRef Ins As String, ByRef Data As String)
        Dim iQuality As Short
        Dim sTemp As String

        ' Captured data is the 808 characters starting at position 18 of Data.
        If Ins = "FIM16" And Mid$(Data, 1, 8) = "00000000" Then
            ' For hardware other than TIP_KBIO2_OF, the active tab (m_iSelTab1) decides where the
            ' capture goes. For TIP_KBIO2_OF, the Else branch always uses the two-slot rotation.
            If m_iTipHard <> TIP_KBIO2_OF Then
                Select Case m_iSelTab1
                    Case 0 'Adquisición
                        m_sHuellaBio0 = Mid(Data, 18, 808)
                    Case 1 'Verificación
                        ' Two-slot rotation. The first capture goes to slot 1 and the second to
                        ' slot 2. A third capture (both slots full) replaces slot 1 and empties
                        ' slot 2, starting a new pair. Captures A, B, C give (A, ""), (A, B), (C,
                        ' "").
                        If m_sHuellaBio1 <> "" And m_sHuellaBio2 <> "" Then
                            m_sHuellaBio1 = Mid(Data, 18, 808)
                            m_sHuellaBio2 = ""
                        Else
                            If m_sHuellaBio1 <> "" Then
                                m_sHuellaBio2 = Mid(Data, 18, 808)
                            Else
                                m_sHuellaBio1 = Mid(Data, 18, 808)
                            End If
                        End If

                        ' When m_bGetQuality is set, the handler asks for the quality of this
                        ' capture once by sending FIM68 on UART 1. The reply is handled in the
                        ' FIM68 block below.
                        If m_bGetQuality Then
                            m_bGetQuality = False
                            BioNET.OutputUART(1, "FIM68", "")
                        End If
                    Case 2 'Identificación
                        ' CheckState 1 is Checked. Identification runs in auto mode, or once for a
                        ' manual request; clearing m_bUserIdentifyBM2 makes a later capture not
                        ' identify again.
                        If chkModoAuto.CheckState = 1 Or m_bUserIdentifyBM2 = True Then
                            m_bUserIdentifyBM2 = False
                            UserIdentifySyleTia2_COM(Mid(Data, 18, 808))
                        End If

                End Select
                EnableButtons()
            Else
                If m_sHuellaBio1 <> "" And m_sHuellaBio2 <> "" Then
                    m_sHuellaBio1 = Mid(Data, 18, 808)
                    m_sHuellaBio2 = ""
                Else
                    If m_sHuellaBio1 <> "" Then
                        m_sHuellaBio2 = Mid(Data, 18, 808)
                    Else
                        m_sHuellaBio1 = Mid(Data, 18, 808)
                    End If
                End If
                EnableButtons()
            End If
        End If

        ' InstantMatch result: a flag of "00000001" at characters 10-17 is a match, and anything
        ' else is reported as a failure.
        If Ins = "FIM15" And Mid$(Data, 1, 8) = "00000000" Then   'InstantMatch
            If Mid$(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK", MsgBoxStyle.Information Or MsgBoxStyle.SystemModal, "Instant Matching")
            Else
                MsgBox("InstantMatch: Fail", MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, "Instant Matching")
            End If
        End If

        If Ins = "FIM68" And Mid$(Data, 1, 8) = "00000000" Then   'GetQuality
            If Mid$(Data, 10, 8) = "00000001" Then
                ' Val with the "&H" prefix reads the 8 hex characters starting at position 19. For
                ' example, "00000050" gives 80.
                iQuality = Val("&H" & Mid$(Data, 19, 8))
                ' The quality is written to the box of the slot filled last: slot 2 if it holds
                ' data, otherwise slot 1. With both slots empty, nothing is shown.
                If m_sHuellaBio2 <> "" Then
                    txtQuality2.Text = CStr(iQuality)
                    EnableButtons()
                Else
                    If m_sHuellaBio1 <> "" Then
                        txtQuality1.Text = CStr(iQuality)
                        EnableButtons()
                    End If
                End If
            End If
        End If

        ' Only sets m_bResFIM44 on success. Nothing here clears it, so the reader of the flag has
        ' to reset it.
        If Ins = "FIM44" And Mid$(Data, 1, 8) = "00000000" Then
            If Mid$(Data, 10, 8) = "00000001" Then
                m_bResFIM44 = True
            End If
        End If

        ' Three-step state machine that reads three settings in sequence: state 1 fills the latent
        ' option, state 2 the adaptive option, and state 8 the adaptive count. Each step sends the
        ' FIMFF request for the next step on UART 1 and advances m_iResFIM45. Any other state
        ' ignores the reply, and a non-success flag leaves the state unchanged, so the chain
        ' stops.
        If Ins = "FIM45" And Mid$(Data, 1, 8) = "00000000" Then   'GetConfig
            If Mid$(Data, 10, 8) = "00000001" Then
                Select Case m_iResFIM45
                    Case 1
                        sTemp = "&H" & Mid$(Data, 18, 8)
                        ' The parsed value is assigned straight to CheckState, so the reply value
                        ' selects the enum member (0 Unchecked, 1 Checked, 2 Indeterminate).
                        chOpLatent.CheckState = Val(sTemp)
                        m_iResFIM45 = 2
                        BioNET.OutputUART(1, "FIMFF", "000000450000000200000000")
                        Exit Sub
                    Case 2
                        sTemp = "&H" & Mid$(Data, 18, 8)
                        chOpAdaptive.CheckState = Val(sTemp)
                        m_iResFIM45 = 8
                        BioNET.OutputUART(1, "FIMFF", "000000450000000800000000")
                        Exit Sub
                    Case 8
                        ' Takes only characters 24-25, the last byte of the 8-character field, and
                        ' keeps the "&H" prefix in the text. For example, "00000005" shows as
                        ' "&H05".
                        sTemp = "&H" & Mid$(Data, 24, 2)
                        txtNumAdaptive.Text = sTemp
                        ' Resetting to 0 ends the chain, so later FIM45 replies are ignored until
                        ' the state is set again.
                        m_iResFIM45 = 0
                    Case Else
                        Exit Sub
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same handling as AnsInputFP, with the UART number added to the log line.
    ''' </summary>
    Private Sub BioNET_AnsInputUART(ByVal NumUART As Byte, ByVal Ins As String, ByVal Data As String) Handles BioNET.AnsInputUART
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioNET_AnsInputUART(NumUART, Ins, Data)))
            Exit Sub
        End If
        ' Str puts a leading space before non-negative numbers; LTrim removes it, so UART 1 logs
        ' as "AnsInputUART1".
        SetTextEvent_COM("AnsInputUART" & LTrim(Str(NumUART)) & ": " & Ins & "/len: " & Len(Data) & " " & Data)
        TrataFP_COM(Ins, Data)
    End Sub

    Private Sub BioNET_AnsLock(ByVal status As Byte) Handles BioNET.AnsLock
        SetTextEvent_COM("AnsLock(" & status & ")")
    End Sub

    Private Sub BioNET_AnsOfflineMode(ByVal status As Byte) Handles BioNET.AnsOfflineMode
        SetTextEvent_COM("AnsOfflineMode(" & status & ")")
    End Sub

    Private Sub BioNET_AnsOpticBarrier(ByVal status As Byte) Handles BioNET.AnsOpticBarrier
        SetTextEvent_COM("AnsOpticBarrier: &H" & Byte2Hex(status))
    End Sub

    Private Sub BioNET_AnsOutputFP() Handles BioNET.AnsOutputFP
        SetTextEvent_COM("AnsOutputFP")
    End Sub

    Private Sub BioNET_AnsOutputUART() Handles BioNET.AnsOutputUART
        SetTextEvent_COM("AnsOutputUART")
    End Sub

    Private Sub BioNET_AnsSendGCR(ByVal sGCR As String, ByVal sETB As String) Handles BioNET.AnsSendGCR
        If sETB = "" Then
            SetTextEvent_COM("AnsSendGCR. GCR: " & sGCR)
        Else
            SetTextEvent_COM("AnsSendGCR. GCR: " & sGCR & " ETB:" & sETB)
        End If
    End Sub

    ''' <summary>
    ''' Only OP and NA are logged; the Arg bytes and iNumETB are not used.
    ''' </summary>
    Private Sub BioNET_AnsSendTrama(ByVal OP As Byte, ByVal NA As Integer, ByVal Arg() As Byte, ByVal iNumETB As Integer) Handles BioNET.AnsSendTrama
        SetTextEvent_COM("AnsSendTrama. OP:" & OP & " NA:" & NA)
    End Sub

    Private Sub BioNET_AnsSetCFG() Handles BioNET.AnsSetCFG
        SetTextEvent_COM("AnsSetCFG")
    End Sub

    Private Sub BioNET_AnsSetCFG2() Handles BioNET.AnsSetCFG2
        SetTextEvent_COM("AnsSetCFG2")
    End Sub

    Private Sub BioNET_AnsSetConfig(ByVal Param As Byte) Handles BioNET.AnsSetConfig
        SetTextEvent_COM("AnsSetConfig: P" & Byte2Hex(Param))
    End Sub

    Private Sub BioNET_AnsSetConfigNet(ByVal Param As Byte) Handles BioNET.AnsSetConfigNet
        SetTextEvent_COM("AnsSetConfigNet: P" & Byte2Hex(Param))
    End Sub

    Private Sub BioNET_AnsSwitchBacklight() Handles BioNET.AnsSwitchBacklight
        SetTextEvent_COM("AnsSwitchBacklight")
    End Sub

    Private Sub BioNET_AnsSwitchDigitalOutput() Handles BioNET.AnsSwitchDigitalOutput
        SetTextEvent_COM("AnsSwitchDigitalOutput")
    End Sub

    Private Sub BioNET_AnsSwitchRelay() Handles BioNET.AnsSwitchRelay
        SetTextEvent_COM("AnsSwitchRelay")
    End Sub

    Private Sub BioNET_AnsTestNodeLink() Handles BioNET.AnsTestNodeLink
        SetTextEvent_COM("AnsTestNodeLink")
    End Sub

    Private Sub BioNET_AnsUserAdd(ByVal ErrCode As Byte) Handles BioNET.AnsUserAdd
        SetTextEvent_COM("AnsUserAdd: &H" & Byte2Hex(ErrCode))
    End Sub

    Private Sub BioNET_AnsUserChk(ByVal ErrCode As Byte) Handles BioNET.AnsUserChk
        SetTextEvent_COM("AnsUserChk: &H" & Byte2Hex(ErrCode))
    End Sub

    Private Sub BioNET_AnsUserDel(ByVal ErrCode As Byte) Handles BioNET.AnsUserDel
        SetTextEvent_COM("AnsUserDel: &H" & Byte2Hex(ErrCode))
    End Sub

    Private Sub BioNET_AnsUserDelAll(ByVal ErrCode As Byte) Handles BioNET.AnsUserDelAll
        SetTextEvent_COM("AnsUserDelAll: &H" & Byte2Hex(ErrCode))
    End Sub

    Private Sub BioNET_AnsUserGet(ByVal ErrCode As Byte, ByVal UserNum As Byte, ByVal UserId As String) Handles BioNET.AnsUserGet
        SetTextEvent_COM("AnsUserGet: ErrCode=&H" & Byte2Hex(ErrCode) & " UserNum=&H" & Byte2Hex(UserNum) & " UserId=" & UserId)
    End Sub

    Private Sub BioNET_AnsUserNum(ByVal ErrCode As Byte, ByVal UserNum As Byte) Handles BioNET.AnsUserNum
        SetTextEvent_COM("AnsUserNum: &H" & Byte2Hex(ErrCode) & " UserNum=" & Byte2Hex(UserNum))
    End Sub

    Private Sub BioNET_AnsWriteDisplay() Handles BioNET.AnsWriteDisplay
        SetTextEvent_COM("AnsWriteDisplay")
    End Sub

    Private Sub BioNET_AnsWriteDisplay2() Handles BioNET.AnsWriteDisplay2
        SetTextEvent_COM("AnsWriteDisplay2")
    End Sub

    Private Sub BioNET_ErrOpCode() Handles BioNET.ErrOpCode
        SetTextEvent_COM("ErrOpCode")
    End Sub

    Private Sub BioNET_FrameDelay() Handles BioNET.FrameDelay
        SetTextEvent_COM("FrameDelay")
    End Sub

    Private Sub BioNET_FrameError() Handles BioNET.FrameError
        ' Not logged. It marks the pending net-config reply with &HFE so that code waiting on it
        ' can detect the error.
        ucGetConfigNetParam = &HFE
    End Sub

    Private Sub BioNET_IdentificationRequest(ByVal FPID As String) Handles BioNET.IdentificationRequest
        ' A device identification request runs the access-validation button handler on the UI
        ' thread, as if the button had been clicked.
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioNET_IdentificationRequest(FPID)))
            Exit Sub
        End If
        SetTextEvent_COM("Identification Request. ID: " & FPID)
        OF_cmdAccessValidation_Click(OF_cmdAccessValidation, New System.EventArgs)
    End Sub

    Private Sub BioNET_IdentificationRequestV2(ByVal FPID As String) Handles BioNET.IdentificationRequestV2
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioNET_IdentificationRequestV2(FPID)))
            Exit Sub
        End If
        ' The V2 event is handled exactly like the first version.
        SetTextEvent_COM("Identification Request. ID: " & FPID)
        OF_cmdAccessValidation_Click(OF_cmdAccessValidation, New System.EventArgs)
    End Sub

    Private Sub BioNET_NodeTimeOut() Handles BioNET.NodeTimeOut
        ' Marks both pending config replies with &HFF so that code waiting on them can detect the
        ' timeout.
        ucGetConfigParam = &HFF
        ucGetConfigNetParam = &HFF
        SetTextEvent_COM("NodeTimeOut")
    End Sub

    Private Sub BioNET_OnCrashInfo(ByVal sInfo As String) Handles BioNET.OnCrashInfo
        If Len(sInfo) = 40 Then
            SetTextEvent_COM("OnCrashInfo. MAC: " & Mid(sInfo, 1, 16) & " Ver. FW: " & Mid(sInfo, 17, 8) & " Err: " & Mid(sInfo, 25, 16))
        Else
            SetTextEvent_COM("OnCrashInfo. Info: " & sInfo)
        End If
    End Sub

    Private Sub BioNET_OnDigitalInput(ByVal DigInput As Byte) Handles BioNET.OnDigitalInput
        SetTextEvent_COM("OnDigitalInput: " & Byte2Hex(DigInput))
    End Sub

    Private Sub BioNET_OnKey(ByVal Key As String) Handles BioNET.OnKey
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() BioNET_OnKey(Key)))
            Exit Sub
        End If
        SetTextEvent_COM("OnKey: " & Key)
        ' Only in auto mode with tab 2 selected does key "A" start an identification, through the
        ' identify button's click handler.
        If chkModoAuto.CheckState = 1 And m_iSelTab1 = 2 Then
            If Key = "A" Then
                cmdUserIdentifySyleTia2_Click(Me.cmdUserIdentifySyleTia2, New System.EventArgs)
            End If
        End If
    End Sub

    Private Sub BioNET_OnStatusDigitalOutput(ByVal NumOut As Byte, ByVal status As Byte) Handles BioNET.OnStatusDigitalOutput
        SetTextEvent_COM("OnStatusDigitalOutput: " & Byte2Hex(NumOut) & "/" & Byte2Hex(status))
    End Sub

    Private Sub BioNET_OnStatusRelay(ByVal NumRelay As Byte, ByVal status As Byte) Handles BioNET.OnStatusRelay
        SetTextEvent_COM("OnStatusRelay: " & Byte2Hex(NumRelay) & "/" & Byte2Hex(status))
    End Sub

    Private Sub BioNET_OnTrack(ByVal Track As String) Handles BioNET.OnTrack
        SetTextEvent_COM("OnTrack: " & Track)
    End Sub

    Private Sub BioNET_TCPClose() Handles BioNET.TCPClose
        SetTextEvent_COM("TCPClose")
    End Sub

    Private Sub BioNET_TCPError(ByVal Number As Integer, ByVal Description As String) Handles BioNET.TCPError
        SetTextEvent_COM("TCPError: " & Number & "-" & Description)
    End Sub

    ''' <summary>
    ''' Tries the new language number first. If GetMis(1) returns an empty string for it, the
    ''' previous number is restored, so IniMis reloads the texts of whichever language is then
    ''' active.
    ''' </summary>
    Private Sub cIdioma01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma01.Click
        Dim iNum As Integer
        iNum = m_iNumIdioma
        m_iNumIdioma = 1
        If GetMis(1) = "" Then m_iNumIdioma = iNum
        Call IniMis()
    End Sub

    ''' <summary>
    ''' Same pattern as cIdioma01_Click with language 2.
    ''' </summary>
    Private Sub cIdioma02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma02.Click
        Dim iNum As Integer
        iNum = m_iNumIdioma
        m_iNumIdioma = 2
        If GetMis(1) = "" Then m_iNumIdioma = iNum
        Call IniMis()
    End Sub

    Private Sub cIdioma03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma03.Click
        Dim iNum As Integer
        iNum = m_iNumIdioma
        m_iNumIdioma = 3
        If GetMis(1) = "" Then m_iNumIdioma = iNum
        Call IniMis()
    End Sub

    Private Sub cIdioma04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma04.Click
        Dim iNum As Integer
        iNum = m_iNumIdioma
        m_iNumIdioma = 4
        If GetMis(1) = "" Then m_iNumIdioma = iNum
        Call IniMis()
    End Sub

    Private Sub cIdioma05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma05.Click
        Dim iNum As Integer
        iNum = m_iNumIdioma
        m_iNumIdioma = 5
        If GetMis(1) = "" Then m_iNumIdioma = iNum
        Call IniMis()
    End Sub

    Private Sub cIdioma06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma06.Click
        Dim iNum As Integer
        iNum = m_iNumIdioma
        m_iNumIdioma = 6
        If GetMis(1) = "" Then m_iNumIdioma = iNum
        Call IniMis()
    End Sub

    ''' <summary>
    ''' Last of the seven language handlers; they differ only in the number assigned.
    ''' </summary>
    Private Sub cIdioma07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cIdioma07.Click
        Dim iNum As Integer
        iNum = m_iNumIdioma
        m_iNumIdioma = 7
        If GetMis(1) = "" Then m_iNumIdioma = iNum
        Call IniMis()
    End Sub
End Class
