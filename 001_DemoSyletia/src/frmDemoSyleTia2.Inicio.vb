' Sets up a WinForms demo window that talks to fingerprint terminals through the KNet objects
' BioNET and BioKSP. On load it centres the form, starts the timer, creates both objects, shows
' their versions and sets default field values. It then calls LoadMis, IniMis and EnableButtons
' and checks for the NITGEN SDK; if the SDK is missing or its objects fail to build, two tabs are
' hidden. The open and close handlers for the KSP UDP port and TCP server keep m_bOpenPort,
' m_bOpenServer, m_bSetUp and m_bUseBioNet in step, and rebuild comtab so only the active
' connection's page stays. BioKSP answer events format their results and log them through
' SetTextEvent_KSP.
Option Strict Off
Option Explicit On

Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.FileIO

Imports KNet
Imports System.Drawing.Printing
Imports NITGEN.SDK.NBioBSP
Imports System.Reflection

Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form

    Public WithEvents BioNET As KNet.BioNet

    Private Sub frmDemoSyleTia2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Centres the form on the primary screen's working area, e.g. width 1920 and form 800 give
        ' (1920-800)/2 = 560; with Option Strict Off the Double result is converted to Integer
        ' implicitly.
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2

        Timer1.Interval = 100 ' Procedimiento de inicializacion del control Timer
        Timer1.Enabled = True
        ' Both objects must exist before the version labels below call GetVersion on them.
        BioKSP = New KNet.BioKSP()
        BioNET = New KNet.BioNet()

        ' With this off, touching a control from a thread other than the one that created it no
        ' longer raises InvalidOperationException. Device answers may come on another thread: the
        ' handlers log through SetTextEvent_KSP/SetTextEvent_COM, which pass to the UI thread, and
        ' those that work on other controls pass themselves to it with BeginInvoke.
        Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        ' Strips "VER" from the version text, so a value such as "VER1.2" shows as "BioNet -
        ' ver.1.2".
        clabel_33.Text = "BioNet - ver." & Replace(BioNET.GetVersion().ToString, "VER", "")
        cLabel_34.Text = "BioNet - ver." & Replace(BioNET.GetVersion().ToString, "VER", "")
        cLabel_35.Text = "BioNet - ver." & Replace(BioNET.GetVersion().ToString, "VER", "")
        cLabel_36.Text = "BioKSP - ver." & Replace(BioKSP.GetVersion().ToString, "VER", "")
        cLabel_37.Text = "BioKSP - ver." & Replace(BioKSP.GetVersion().ToString, "VER", "")

        ' The version of the KNet.dll that the program has loaded, wherever it was started from.
        dllversion.Text = "KNet.dll - ver. " & GetType(KNet.BioNet).Assembly.GetName().Version.ToString()

        ' The tooltip stays up to 32 s and appears after 10 ms.
        m_oToolTip = New System.Windows.Forms.ToolTip
        m_oToolTip.AutoPopDelay = 32000
        m_oToolTip.InitialDelay = 10
        m_oToolTip.ShowAlways = True
        m_oToolTip.ReshowDelay = 0

        cEditVelCOM.Text = "19200"

        'Inicializar variables
        m_bEnableButtons = True
        ' Connection state starts closed; only the open handlers set these flags to True.
        m_bOpenPort = False
        m_bOpenServer = False
        m_bSetUp = False
        ' Keeps the starting tab index so tab changes can be compared against it.
        m_iSelTab1 = SSTab1.SelectedIndex

        'Solo lectora de huella. (ESP)
        Me.m_iTipHard = TIP_SYLETIA2
        'default user id. user=0
        txtUserId.Text = "0001"
        txtUserNum.Text = "0"
        chOpLatent.CheckState = System.Windows.Forms.CheckState.Checked
        chOpAdaptive.CheckState = System.Windows.Forms.CheckState.Unchecked
        ' Written as a VB hex literal, so Val on this text gives 255.
        txtNumAdaptive.Text = "&HFF"
        ' inicializando ...
        m_bUserIdentifyBM2 = False

        LoadMis()
        IniMis()
        Call EnableButtons()
        txtDisplayLine1.Text = Mid$(GetMis(250), 1, 20)
        txtDisplayLine2.Text = Mid$(GetMis(250), 21)

        ' Any return other than 1 is treated as the SDK being absent.
        If findSDK() <> 1 Then
            MsgBox("NITGEN SDK NOT INSTALLED!!", MsgBoxStyle.Critical, "NITGEN SDK")
        Else
            Try
                m_BioAPI = New NBioAPI
                m_NSearch = New NBioAPI.NSearch(m_BioAPI)
                m_Export = New NBioAPI.Export(m_BioAPI)

                NSDK.NSDK_Ini()
                Me.txtStatusHamster.Text = NSDK.NSDK_GetStatusHamster()

                ' On success this jumps past the tab removal. Any exception while building the
                ' NITGEN objects instead falls through to it.
                GoTo end_load
            Catch ex As Exception
                MsgBox("Create Nitgen Objects - SDK NOT INSTALLED" & ex.ToString, MsgBoxStyle.Critical, "Error creating Nitgen Objects")
            End Try
        End If

        ' Reached only when the SDK check fails or the NITGEN objects could not be created, so the
        ' fingerprint pages and OF_cFrame_8 become unusable.
        SSTab1.Controls.Remove(SSTab1_TabPage1)
        SSTab1.Controls.Remove(SSTab1_TabPage2)
        Me.hidetabs = True
        OF_cFrame_8.Enabled = False
end_load:
    End Sub
    ''' <summary>
    ''' Closing runs before FormClosed clears the references, so ports and the server are shut while
    ''' the objects still exist.
    ''' </summary>
    Private Sub frmDemoSyleTia2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BioNET.ClosePort()
        BioKSP.ClosePort()
        BioKSP.CloseServerTCP()
    End Sub

    Private Sub frmDemoSyleTia2_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        BioKSP = Nothing
        BioNET = Nothing
        m_oToolTip = Nothing
    End Sub
    ''' <summary>
    ''' A return of 0 is taken as success. Only then are the other connection pages removed, leaving
    ''' ksptab as the single way in. The status line shows the code either way, and m_bUseBioNet is
    ''' cleared even on failure.
    ''' </summary>
    Private Sub cmdOpenKSP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenKSP.Click
        Dim iRet As Byte

        sIPAddress = cEditKSP.Text
        ' Val returns 0 for non-numeric port text.
        iRet = BioKSP.OpenPortUDP(sIPAddress, Val(sLocalPort.Text))
        If iRet = 0 Then
            m_bOpenPort = True
            comtab.Controls.Remove(tcptab)
            comtab.Controls.Remove(udptab)
            comtab.Controls.Remove(serialcom)
            comtab.Controls.Remove(kspserver)
        End If
        SetTextStatus("OpenPortKSP: " & iRet)
        m_bUseBioNet = False
    End Sub

    Private Sub cmdCloseKSP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCloseKSP.Click
        BioKSP.ClosePort()
        m_bOpenPort = False
        ' m_bSetUp is cleared only when the server is closed too.
        If m_bOpenServer = False And m_bOpenPort = False Then
            m_bSetUp = False
        End If
        SetTextStatus("ClosePort: Ok")
        m_bUseBioNet = True
        ' Pages are removed and re-added in a fixed order so their tab order is rebuilt the same
        ' way each time.
        comtab.Controls.Remove(ksptab)
        comtab.Controls.Add(serialcom)
        comtab.Controls.Add(tcptab)
        comtab.Controls.Add(udptab)
        comtab.Controls.Add(ksptab)
        comtab.Controls.Add(kspserver)

        ' With only these five pages in comtab, index 3 is ksptab in the order just added.
        comtab.SelectedIndex = 3
        comtab.Select()
    End Sub

    Private Sub cmdOpenServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenServer.Click
        Dim iRet As Byte
        sIPAddress = cEditKSP.Text
        ' The return code here is overwritten at once, so only OpenServerTCP's result decides
        ' success.
        iRet = BioKSP.SetConfigOCX("PAR_RETRY_NUM", 1)
        iRet = BioKSP.OpenServerTCP(Val(txtLocPortSvr.Text))
        If iRet = 0 Then
            m_bOpenServer = True
            m_bUseBioNet = False
            ' An open server also counts as an open port, so the checks on m_bOpenPort treat both
            ' alike.
            m_bOpenPort = True
            comtab.Controls.Remove(tcptab)
            comtab.Controls.Remove(udptab)
            comtab.Controls.Remove(ksptab)
            comtab.Controls.Remove(serialcom)
        End If
        SetTextStatus("OpenPortKSP: " & iRet)
    End Sub

    ''' <summary>
    ''' Closing the server resets all connection state without condition, unlike cmdCloseKSP_Click.
    ''' </summary>
    Private Sub cmdCloseServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseServer.Click
        BioKSP.CloseServerTCP()
        m_bOpenServer = False
        m_bUseBioNet = True
        m_bOpenPort = False
        m_bSetUp = False
        SetTextStatus("ClosePort: Ok")
        comtab.Controls.Remove(kspserver)
        comtab.Controls.Add(serialcom)
        comtab.Controls.Add(tcptab)
        comtab.Controls.Add(udptab)
        comtab.Controls.Add(ksptab)
        comtab.Controls.Add(kspserver)

        ' Index 4 is kspserver, the last page added above.
        comtab.SelectedIndex = 4
        comtab.Select()
    End Sub

    Private Sub BioKSP_AnsActivateBacklight(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte) Handles BioKSP.AnsActivateBacklight
        SetTextEvent_KSP(uiAppId, uiNodeId, "ActivateBacklight")
    End Sub

    Private Sub BioKSP_AnsActivateDigitalOutput(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte) Handles BioKSP.AnsActivateDigitalOutput
        ' The arrival of this answer clears bEspAnsActDigOut.
        bEspAnsActDigOut = False
        SetTextEvent_KSP(uiAppId, uiNodeId, "ActivateDigitalOutput")
    End Sub

    Private Sub BioKSP_AnsActivateRelay(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte) Handles BioKSP.AnsActivateRelay
        SetTextEvent_KSP(uiAppId, uiNodeId, "ActivateRelay")
    End Sub

    Private Sub BioKSP_AnsAutonomousIdentify(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte, ByVal Result As System.Byte, ByVal FPID As String) Handles BioKSP.AnsAutonomousIdentify
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsAutonomousIdentify: &H" & braveroLib.Byte2Hex(Result) & " FPID: " & FPID)
    End Sub

    Private Sub BioKSP_AnsAutonomousIdentifyV2(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte, ByVal Result As System.Byte, ByVal FunctKey As System.Byte, ByVal FPID As String) Handles BioKSP.AnsAutonomousIdentifyV2
        Dim strerror As String
        ' Codes &HE0–&HE3 get a named reason, and 0 is success. On success FunctKey is shown as a
        ' character (e.g. 65 → "A") and FPID is converted with StrHex2StrByte. Any other code
        ' shows only its hex value.
        Select Case Result
            Case &HE0
                strerror = "Error: &H" & braveroLib.Byte2Hex(Result) & " - Identification Error"
            Case &HE1
                strerror = "Error: &H" & braveroLib.Byte2Hex(Result) & " - Time-Out"
            Case &HE2
                strerror = "Error: &H" & braveroLib.Byte2Hex(Result) & " - Host denies"
            Case &HE3
                strerror = "Error: &H" & braveroLib.Byte2Hex(Result) & " - Normally OFF"
            Case &H0
                strerror = "Tecla: " & Chr(FunctKey) & " / FPID: " & braveroLib.StrHex2StrByte(FPID)
            Case Else
                strerror = "Error: &H" & braveroLib.Byte2Hex(Result)
        End Select
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsAutonomousIdentifyV2: " & strerror)
    End Sub

    Private Sub BioKSP_AnsClearCrashInfo(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte) Handles BioKSP.AnsClearCrashInfo
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsClearCrashInfo")
    End Sub

    Private Sub BioKSP_AnsClearDisplay(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte) Handles BioKSP.AnsClearDisplay
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsClearDisplay")
    End Sub
    Private Sub BioKSP_AnsDelAllTALog(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte, ByVal Result As System.Byte) Handles BioKSP.AnsDelAllTALog
        ' Hex gives no leading zero, so 5 shows as "5", unlike the Byte2Hex form used elsewhere.
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsDelAllTALog:" & Hex(Result))

    End Sub

    Private Sub BioKSP_AnsDisableOptBar(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte, ByVal status As System.Byte) Handles BioKSP.AnsDisableOptBar
        ' The arrival of this answer clears bEspAnsDisOBar.
        bEspAnsDisOBar = False
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsDisableOptBar: &H" & braveroLib.Byte2Hex(status))
    End Sub
    Private Sub BioKSP_AnsEnableOptBar(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte, ByVal status As System.Byte) Handles BioKSP.AnsEnableOptBar
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsEnableOptBar: &H" & braveroLib.Byte2Hex(status))
    End Sub

    Private Sub BioKSP_AnsFactoryConfig(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte) Handles BioKSP.AnsFactoryConfig
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsFactoryConfig")
    End Sub

    Private Sub BioKSP_AnsGetConfig(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte, ByVal Param As System.Byte, ByVal ValPar As System.Byte) Handles BioKSP.AnsGetConfig
        ' The last parameter and value received are kept in fields so other code can read them
        ' after the event.
        ucGetConfigVal = ValPar
        ucGetConfigParam = Param
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetConfig: P" & braveroLib.Byte2Hex(Param) & "=" & braveroLib.Byte2Hex(ValPar))
    End Sub
    Private Sub BioKSP_AnsGetConfigNet(ByVal uiAppId As System.Byte, ByVal uiNodeId As System.Byte, ByVal Param As System.Byte, ByVal ValPar As System.String) Handles BioKSP.AnsGetConfigNet
        ' As with AnsGetConfig, the network parameter and its string value are kept for later
        ' reads, and each new answer replaces the previous one.
        sGetConfigNetVal = ValPar
        ucGetConfigNetParam = Param
        SetTextEvent_KSP(uiAppId, uiNodeId, "AnsGetConfigNet: P" & braveroLib.Byte2Hex(Param) & "=" & ValPar)
    End Sub
End Class
