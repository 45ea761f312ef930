' Sets which controls on the demo form are enabled and visible, turns typed commands into
' instruction and parameter strings, and handles fingerprint replies from a reader. EnableButtons
' works out the state of the controls from a few shared flags: m_bEnableButtons, m_bOpenPort or
' m_bOpenServer, m_bSetUp and m_iTipHard. It passes the offline panel to OF_EnableButtons, which
' uses the same rules. TrataFP_KSP stores captured templates in m_sHuellaBio0/1/2, sends follow-up
' FIM68 and FIMFF requests, and steps through the m_iResFIM45 sequence. It calls EnableButtons
' whenever a template changes. SetTextStatus also calls EnableButtons, so every status message
' refreshes the controls too.
Partial Public Class frmDemoSyleTia2 : Inherits System.Windows.Forms.Form

#Region " Funciones Utilizadas "
    ''' <summary>
    ''' Nothing here depends on the controls' earlier state. Each control it touches is set only
    ''' from the current flags, so it is safe to call after any change to connection, setup,
    ''' hardware type or stored templates.
    ''' </summary>
    Public Sub EnableButtons()


        ' Los botones se habilitan segun los siguientes estados:
        ' A)Nada Abierto    NO        Set UP
        ' C)COM abierto     SI        Modo SyleTia2
        ' T)TCP abierto     SI        Modo SyleTia2
        ' U)UDP abierto     SI        Modo SyleTia2
        ' D)SVR abierto     SI        Modo SyleTia2
        ' K)KSP avierto     NO        Set UP Syletia2
        ' 
        ' Pto Abierto y Set up       Habilitar comandos de la libreria
        ' 
        ' Control ON/OFF de los botones del equipo en funcion del
        ' tipo de equipo seleccionado.

        cmdUserDel.Enabled = m_bEnableButtons
        ' Together with the line above, these database buttons follow m_bEnableButtons alone. They
        ' stay enabled with no port open and before any setup.
        cmdUserDelAll.Enabled = m_bEnableButtons
        cmdLoadDB.Enabled = m_bEnableButtons
        cmdSaveDB.Enabled = m_bEnableButtons

        ' The Hamster buttons also ignore bActivate and m_iTipHard, so they are available for
        ' every hardware type.
        cmdUserIdentifyHamster.Enabled = m_bEnableButtons
        cmdGetHamsterTemplate.Enabled = m_bEnableButtons
        cmdAddHamster.Enabled = m_bEnableButtons

        ' bActivate is the single gate for device commands: it is true only when buttons are
        ' globally enabled, a port or the server is open, and m_bSetUp is true. bSyleTia2 then
        ' narrows it by hardware type.
        Dim bSyleTia2 As Boolean, bActivate As Boolean

        ' With m_bEnableButtons false, every open and close button, connection field and both
        ' setup buttons are disabled, and bActivate ends false. As a result, every device command
        ' below is disabled as well.
        If Not m_bEnableButtons Then
            cmdOpenCOM.Enabled = False
            cmdOpenTCP.Enabled = False
            cmdOpenUDP.Enabled = False
            cmdOpenKSP.Enabled = False
            cmdOpenServer.Enabled = False

            cmdCloseCOM.Enabled = False
            cmdCloseTCP.Enabled = False
            cmdCloseUDP.Enabled = False
            cmdCloseKSP.Enabled = False
            cmdCloseServer.Enabled = False

            cEditCfgCOM.Enabled = False
            cEditVelCOM.Enabled = False
            cEditCfgTCP.Enabled = False
            cEditCfgUDP.Enabled = False
            sLocalPort.Enabled = False
            txtLocPortSvr.Enabled = False

            cmdSetUpSyleTia2.Enabled = False
            cmdSetUpKBio2On.Enabled = False

            cmdClean.Enabled = False
            cmdConfig.Enabled = False

            ' Ajuste de los botones de los diferentes paneles
            bActivate = False
        Else
            cmdClean.Enabled = True
            cmdConfig.Enabled = True
            ' Estado Puerto Abierto
            If Not m_bOpenPort And Not m_bOpenServer Then
                cmdOpenCOM.Enabled = True
                cmdOpenTCP.Enabled = True
                cmdOpenUDP.Enabled = True
                cmdOpenKSP.Enabled = True
                cmdOpenServer.Enabled = True

                cmdCloseCOM.Enabled = False
                cmdCloseTCP.Enabled = False
                cmdCloseUDP.Enabled = False
                cmdCloseKSP.Enabled = False
                cmdCloseServer.Enabled = False

                cEditCfgCOM.Enabled = True
                cEditVelCOM.Enabled = True
                cEditCfgTCP.Enabled = True
                cEditCfgUDP.Enabled = True
                sLocalPort.Enabled = True
                txtLocPortSvr.Enabled = True

            Else
                cmdOpenCOM.Enabled = False
                cmdOpenTCP.Enabled = False
                cmdOpenUDP.Enabled = False
                cmdOpenKSP.Enabled = False
                cmdOpenServer.Enabled = False

                ' All five close buttons are enabled together, whichever transport was actually
                ' opened.
                cmdCloseCOM.Enabled = True
                cmdCloseKSP.Enabled = True
                cmdCloseTCP.Enabled = True
                cmdCloseUDP.Enabled = True
                cmdCloseServer.Enabled = True


                ' Connection settings stay read-only while any port or the server is open.
                cEditCfgCOM.Enabled = False
                cEditVelCOM.Enabled = False
                cEditCfgTCP.Enabled = False
                cEditCfgUDP.Enabled = False
                sLocalPort.Enabled = False
                txtLocPortSvr.Enabled = False

            End If

            ' This retests the same connection condition. Setup buttons need only a connection,
            ' while bActivate also needs m_bSetUp. For example, with a port open and no setup yet,
            ' the setup buttons are on and the device commands are off.
            If Not m_bOpenPort And Not m_bOpenServer Then
                cmdSetUpSyleTia2.Enabled = False
                cmdSetUpKBio2On.Enabled = False

                bActivate = False
            Else
                cmdSetUpSyleTia2.Enabled = True
                cmdSetUpKBio2On.Enabled = True

                If m_bSetUp = False Then
                    bActivate = False
                Else
                    bActivate = True
                End If
            End If
        End If

        Dim bOffline As Boolean, bHamster As Boolean
        Dim calidad As Integer

        ' Ajuste del panel activo, ofline o hamster
        Select Case m_iTipHard
            Case Is = TIP_SYLETIA2 ' Si es un Kaptor Bio2
                frmEquipOn.Visible = True
                frmEquipOff.Visible = False
                bSyleTia2 = bActivate
                bHamster = False
                bOffline = False

            Case Is = TIP_KBIO2_ON ' Si es un Hamster 
                frmEquipOn.Visible = True
                frmEquipOff.Visible = False
                bSyleTia2 = False
                bHamster = bActivate
                bOffline = False

            Case Is = TIP_KBIO2_OF ' Si es un equipo offline
                ' Only the offline type shows frmEquipOff; every other branch shows frmEquipOn.
                frmEquipOn.Visible = False
                frmEquipOff.Visible = True
                bSyleTia2 = False
                bHamster = False
                bOffline = bActivate

            Case Else
                frmEquipOn.Visible = True
                frmEquipOff.Visible = False
                bSyleTia2 = bActivate
                bHamster = False
                bOffline = False
        End Select

        ' These commands use bActivate directly, so after setup they are enabled for every
        ' hardware type, including when the offline panel is the one shown.
        cmdTestNodeLink.Enabled = bActivate
        cmdHotReset.Enabled = bActivate
        cmdGetFrwVersion.Enabled = bActivate
        cmdActivate0.Enabled = bActivate
        cmdActivate1.Enabled = bActivate
        cmdActivate2.Enabled = bActivate
        cmdActivate3.Enabled = bActivate
        cmdActivateRele.Enabled = bActivate

        ' Panel de Status
        cmdTxDigitalInput.Enabled = bActivate
        cmdActivateRelay.Enabled = bActivate
        cmdSwitchRelayOn.Enabled = bActivate
        cmdSwitchRelayOff.Enabled = bActivate
        cmdActivateDigOut.Enabled = bActivate
        cmdSwitchDigOutOn.Enabled = bActivate
        cmdSwitchDigOutOff.Enabled = bActivate
        cmdGetStatusReader.Enabled = bActivate

        ' Panel de Comandos Generales
        cmdEnableOptBar.Enabled = bActivate
        cmdDisableOptBar.Enabled = bActivate
        cmdFWVersion.Enabled = bActivate
        cmdGetMinutiae.Enabled = bActivate
        cmdInstantMatching.Enabled = bActivate

        cmdOutputUART.Enabled = bActivate
        cmdUserIdentifySyleTia2.Enabled = bActivate
        cGetCrashInfo.Enabled = bActivate
        cClearCrashInfo.Enabled = bActivate

        ' Panel de Comandos de Mantenimiento
        cmdEnterMasterMode.Enabled = bActivate
        cmdReadOp.Enabled = bActivate
        cmdWriteOp.Enabled = bActivate

        ' Base de datos Syletia
        cmdGetTemplate.Enabled = bActivate
        cmdAddBio.Enabled = bActivate

        ' Display and backlight commands follow bSyleTia2, which is only set for type 1 and unknown
        ' types.
        cmdClrDisplay.Enabled = bSyleTia2
        cmdWrDisplay.Enabled = bSyleTia2
        cmdWrDisplay2.Enabled = bSyleTia2
        cmdActivateBacklight.Enabled = bSyleTia2
        cmdSwitchBacklightOn.Enabled = bSyleTia2
        cmdSwitchBacklightOff.Enabled = bSyleTia2

        'habilita los buttons del ofline
        OF_EnableButtons()

        ' Ajuste de la calidad de la huella del SyleTia2
        If m_sHuellaBio1 = "" Then
            txtQuality1.Text = "---"
        End If
        ' Val reads the leading digits of the box, so "---" gives 0 and an empty template always
        ' shows red. Above 55 is green, 1 to 55 is orange, and 0 or less is red. For example, 54
        ' shows orange and 56 shows green.
        calidad = Val(txtQuality1.Text)
        If calidad > 55 Then
            txtQuality1.BackColor = Color.GreenYellow
        ElseIf calidad > 0 Then
            txtQuality1.BackColor = Color.DarkOrange
        Else
            txtQuality1.BackColor = Color.Red
        End If

        ' The second template slot uses the same thresholds, applied to its own box.
        If m_sHuellaBio2 = "" Then
            txtQuality2.Text = "---"
        End If
        calidad = Val(txtQuality2.Text)
        If calidad > 55 Then
            txtQuality2.BackColor = Color.GreenYellow
        ElseIf calidad > 0 Then
            txtQuality2.BackColor = Color.DarkOrange
        Else
            txtQuality2.BackColor = Color.Red
        End If


        'Quality Hamster
        If string_hfir_global = "" Then
            ' The Hamster box colour depends only on whether string_hfir_global is empty, never on
            ' the number shown.
            txtHamsterQuality.BackColor = Color.Red
            txtHamsterQuality.Text = "---"
        Else
            txtHamsterQuality.BackColor = Color.GreenYellow
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Changes sText in place, since it is ByRef, by replacing each four-character "&amp;Hxx"
    ''' sequence with the character Chr gives for that hex value. For example, "&amp;H41" has Val 65
    ''' and becomes "A". The result is then mapped to an instruction in sParam1 and its parameters
    ''' in sParam2.
    ''' </summary>
    Private Sub Text2Send(ByRef sText As String, ByRef sParam1 As String, ByRef sParam2 As String)
        ' Interpreta el texto con caracteres hexadecimales
        Dim i As Short
        Dim sTexto As String = sText
        ' Each replacement turns four characters into one, so the string gets three characters
        ' shorter for every "&H" found.
        For i = 1 To Len(sTexto)
            If Mid(sTexto, i, 2) = "&H" Then
                sTexto = Mid(sTexto, 1, i - 1) & Chr(Val(Mid(sTexto, i, 4))) & Mid(sTexto, i + 4)
            End If
        Next
        sText = sTexto
        ' Exact matches get preset parameters, and any other text is split by prefix in Case Else.
        ' Because both outputs are ByRef, text that starts with neither ">>" nor "FIM" leaves
        ' sParam1 and sParam2 as the caller passed them.
        Select Case sText
            Case Is = ">>"
                sParam1 = ">>"
                ' The parameter is 35 copies of the 50-digit run framed by two dashes, for a total
                ' of 35 × 50 + 2 = 1752 characters.
                sParam2 = "-" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789" & _
                "01234567890123456789012345678901234567890123456789-"
            Case Is = "05"
                sParam1 = "05"
                sParam2 = ""
            Case Is = "10"
                sParam1 = "10"
                sParam2 = "00" ' echo/no echo
            Case Is = "16"
                sParam1 = "16"
                sParam2 = ""
            Case Is = "22"
                sParam1 = "22" 'other Security SyleTia Level
                sParam2 = "012E0000" '1,2,3,4,5,10 seconds 
            Case Is = "23"
                sParam1 = "23"
                sParam2 = "04" 'brightnes[0=off,3=minimum,7=maximu
            Case Is = "24"
                sParam1 = "24" 'set date/time
                sParam2 = "06112003181400" '06/11/2003 18:14:0
            Case Is = "25"
                sParam1 = "25"
                sParam2 = "0508"
            Case Is = "40"
                sParam1 = "40" 'set normal DB
                sParam2 = "1E" '0x1E = 30
            Case Is = "41"
                sParam1 = "41" 'set db nul
                sParam2 = "" ' empty
            Case Is = "42"
                sParam1 = "42" 'set db nul
                sParam2 = "" ' empty
            Case Is = "44"
                sParam1 = "44" 'set db nul
                sParam2 = "" ' empty
            Case Is = "45"
                sParam1 = "45" 'set db nul
                sParam2 = "" ' empty
            Case Is = "55"
                sParam1 = "55" 'set db nul
                sParam2 = "0002" ' db 2 hamster
            Case Is = "70"
                sParam1 = "70" 'set db nul
                sParam2 = "" ' empty
            Case Is = "71"
                sParam1 = "71" 'set db nul
                ' The parameter joins a fixed prefix, both stored templates and a fixed timestamp.
                ' Its length therefore depends on m_sHuellaBio1 and m_sHuellaBio2, and with both
                ' empty only the prefix and timestamp remain.
                sParam2 = "010002" & m_sHuellaBio1 & m_sHuellaBio2 & "10112003134100" '10/11/2003 13:41:00
            Case Is = "72"
                sParam1 = "72" 'set db nul
                sParam2 = "0001" ' pos = 1
            Case Is = "73"
                sParam1 = "73" 'set db nul
                sParam2 = "0001" ' pos = 1
            Case Is = "74"
                sParam1 = "74" 'set db nul
                sParam2 = "" ' empty
            Case Is = "75"
                sParam1 = "75" 'set db nul
                sParam2 = "" ' empty
            Case Is = "76"
                sParam1 = "76" 'set db nul
                sParam2 = "" ' empty
            Case Is = "77"
                sParam1 = "77" 'set db nul
                sParam2 = "" ' empty
            Case Is = "D0"
                sParam1 = "D0" 'Set Normal DB
                ' "D0", "FIM15" and "FIM15HD" all send m_sHuellaBio0, which TrataFP_KSP fills when
                ' a capture arrives while tab 0 is selected.
                sParam2 = m_sHuellaBio0
            Case Is = "FF"
                sParam1 = "FF"
                sParam2 = "004400000000"
            Case Is = "FIM01"
                sParam1 = "FIM01"
                sParam2 = ""
            Case Is = "FIM04"
                sParam1 = "FIM04"
                sParam2 = ""
            Case Is = "FIM11"
                sParam1 = "FIM11"
                ' Texto: 1234
                sParam2 = "0000000031323334000000000000"
            Case Is = "FIM12"
                sParam1 = "FIM12"
                sParam2 = ""
            Case Is = "FIM15"
                sParam1 = "FIM15"
                sParam2 = m_sHuellaBio0
            Case Is = "FIM15HD"
                sParam1 = "FIM15HD"
                sParam2 = m_sHuellaBio0
            Case Is = "FIM16"
                sParam1 = "FIM16"
                sParam2 = "" ' para el kBio 1 y 2
            Case Is = "FIM16HD"
                sParam1 = "FIM16HD"
                sParam2 = ""

            Case Is = "FIM22"
                sParam1 = "FIM22"
                ' Texto: 1234
                sParam2 = "3132333400CDCDCDCDCD"
            Case Is = "FIM23"
                sParam1 = "FIM23"
                sParam2 = "00000001"
            Case Is = "FIM24"
                sParam1 = "FIM24"
                sParam2 = "0000000130303030303030303000"
            Case Is = "FIM26"
                sParam1 = "FIM26"
                sParam2 = ""
            Case Is = "FIM27"
                sParam1 = "FIM27"
                sParam2 = "00000000000000000000000000000000"
            Case Is = "FIM2E"
                sParam1 = "FIM2E"
                sParam2 = ""
            Case Is = "FIM2F"
                sParam1 = "FIM2F"
                ' Texto: 1234 / 5678
                sParam2 = "000000013132333400CDCDCDCDCD3536373800CDCDCDCDCDCDCDCDCDCDCD"
            Case Is = "FIM30"
                sParam1 = "FIM30"
                sParam2 = ""
            Case Is = "FIM31"
                sParam1 = "FIM31"
                sParam2 = ""
            Case Is = "FIM33"
                sParam1 = "FIM33"
                sParam2 = "0000000000000001" '0h,0m,1s,1seg
            Case Is = "FIM40"
                sParam1 = "FIM40"
                sParam2 = "00022030"
            Case Is = "FIM41"
                sParam1 = "FIM41"
                sParam2 = ""
            Case Is = "FIM42" 'Get MIFARE Security Levels
                sParam1 = "FIM42"
                sParam2 = "00050008"
            Case Is = "FIM43" 'Get One-Touch functionality
                sParam1 = "FIM43"
                sParam2 = ""
            Case Is = "FIM44" 'Set One-Touch functionality
                sParam1 = "FIM44"
                sParam2 = "00000001"
            Case Is = "FIM45"
                sParam1 = "FIM45" 'Get Matching Thresholds
                sParam2 = ""
            Case Is = "FIM4A" 'Set Matching Thresholds
                sParam1 = "FIM4A"
                sParam2 = "000000FF"
            Case Is = "FIM4B"
                sParam1 = "FIM4B"
                sParam2 = ""
            Case Is = "FIMFF"
                ' Unlike every other FIM case, "FIMFF" is sent with the instruction "FF", not with
                ' the text that was typed.
                sParam1 = "FF"
                sParam2 = "000000300000000100000000"
            Case Else
                ' For free text, ">>abc" gives ">>" and "abc". FIM text is split after five
                ' characters, so "FIM2A0001" gives "FIM2A" and "0001". Exact matches such as
                ' "FIM15" never reach this point.
                If Microsoft.VisualBasic.Left(sText, 2) = ">>" Then
                    sParam1 = ">>"
                    sParam2 = Mid(sText, 3)
                ElseIf Microsoft.VisualBasic.Left(sText, 3) = "FIM" Then
                    sParam1 = Mid(sText, 1, 5)
                    sParam2 = Mid(sText, 6)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The address comes from the second set of boxes while the server is open, and from the first
    ''' set otherwise. Mod 256 brings the value into Byte range; for example, 300 becomes 44.
    ''' </summary>
    Public Sub GetAddress(ByRef uiAppId As Byte, ByRef uiNodeId As Byte)
        If m_bOpenServer Then
            uiAppId = Val(txtAppId2.Text) Mod 256
            uiNodeId = Val(txtNodeId2.Text) Mod 256
        Else
            uiAppId = Val(txtAppId.Text) Mod 256
            uiNodeId = Val(txtNodeId.Text) Mod 256
        End If
    End Sub
    ''' <summary>
    ''' Since it calls EnableButtons, each status update also recomputes every control's enabled
    ''' state.
    ''' </summary>
    Public Sub SetTextStatus(ByRef sTextStatus As String)
        ' Actualizamos el status de la libreria
        txtStatus.Text = sTextStatus
        ' Actualizamos el status DE LOS botones
        EnableButtons()
    End Sub


    ''' <summary>
    ''' Over KSP, the address comes from GetAddress, and BioKSP receives an empty string instead of
    ''' cEditKSP.Text when that text equals sIPAddress. The BioNET path passes neither the address
    ''' nor the text.
    ''' </summary>
    Private Sub cmdSetUpSyleTia2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSetUpSyleTia2.Click

        ' cmdSetUpSyleTia2 el equipo SYLETIA2
        Dim iResFun As Byte, uiAppId1 As Byte, uiNodeId As Byte
        ' Se utiliza el protocolo KSP
        If Not m_bUseBioNet Then
            GetAddress(uiAppId1, uiNodeId)
            If (sIPAddress = cEditKSP.Text) Then
                iResFun = BioKSP.SetUpSyletia2(uiAppId1, uiNodeId, 0, "")
            Else
                iResFun = BioKSP.SetUpSyletia2(uiAppId1, uiNodeId, 0, cEditKSP.Text)
            End If
        Else
            iResFun = BioNET.SetUpSyletia2(0)
        End If
        ' The type is set before IniMisSyleTia2 and EnableButtons so the Kaptor Bio2 panel is
        ' shown, whatever iResFun returned.
        m_iTipHard = TIP_SYLETIA2
        ' Inicializacion de la Base de Datos Syletia
        IniMisSyleTia2()
        ' EnableButtons runs here and again inside SetTextStatus, and both calls already see the
        ' new m_iTipHard.
        EnableButtons()
        SetTextStatus("SetUpSYLETIA2: " & iResFun)

    End Sub
    ''' <summary>
    ''' Handles one reply. Ins is the instruction, and Data is a hex string whose first eight
    ''' characters are "00000000" on success; each block below acts only in that case. Characters 10
    ''' to 17 hold a second field, and template data starts at position 18, where 808 characters are
    ''' taken.
    ''' </summary>
    Private Sub TrataFP_KSP(ByRef uiAppId As Byte, ByRef uiNodeId As Byte, ByRef Ins As String, ByRef Data As String)
        Dim iQuality As Short
        Dim sTemp As String

        ' For hardware other than offline, m_iSelTab1 decides where a capture goes: tab 0 stores
        ' it for instant matching, tab 1 adds it to the enrolment pair, and tab 2 identifies with
        ' it. Any other tab value drops the capture.
        If Ins = "FIM16" And Mid(Data, 1, 8) = "00000000" Then
            If Not m_iTipHard = TIP_KBIO2_OF Then
                ' Se recibio la imagen de una huella Kaptor Bio, tomarla   
                ' Data -> N_FIR (8) + FIR      
                Select Case m_iSelTab1
                    Case 0
                        m_sHuellaBio0 = Mid(Data, 18, 808)
                    Case 1
                        ' Two-slot rotation: the first capture fills slot 1, the second fills slot
                        ' 2, and a third overwrites slot 1 and clears slot 2. Starting from empty,
                        ' the sequence is A/"" then A/B then C/"".
                        If (m_sHuellaBio1 <> "") And (m_sHuellaBio2 <> "") Then
                            m_sHuellaBio1 = Mid(Data, 18, 808)
                            m_sHuellaBio2 = ""
                        ElseIf m_sHuellaBio1 <> "" Then
                            m_sHuellaBio2 = Mid(Data, 18, 808)
                        Else
                            m_sHuellaBio1 = Mid(Data, 18, 808)
                        End If
                        ' The flag is cleared before the request, so one FIM68 follows each
                        ' capture that asked for it. Its reply is handled in the FIM68 block
                        ' below.
                        If m_bGetQuality Then
                            m_bGetQuality = False

                            BioKSP.OutputUART(uiAppId, uiNodeId, 1, "FIM68", "")
                        End If
                    Case 2
                        ' Tab 2 identifies on every capture when chkModoAuto is checked; otherwise
                        ' it identifies once when m_bUserIdentifyBM2 was set, and that flag is
                        ' reset here.
                        If chkModoAuto.CheckState = CheckState.Checked Or m_bUserIdentifyBM2 Then
                            m_bUserIdentifyBM2 = False
                            UserIdentifySyleTia2_KSP(uiAppId, uiNodeId, Mid(Data, 18, 808))
                        End If

                End Select
                EnableButtons()

            Else

                ' Offline hardware ignores the selected tab and always uses the same two-slot
                ' rotation as tab 1.
                If (m_sHuellaBio1 <> "") And (m_sHuellaBio2 <> "") Then
                    m_sHuellaBio1 = Mid(Data, 18, 808)
                    m_sHuellaBio2 = ""
                ElseIf m_sHuellaBio1 <> "" Then
                    m_sHuellaBio2 = Mid(Data, 18, 808)
                Else
                    m_sHuellaBio1 = Mid(Data, 18, 808)
                End If
                EnableButtons()

            End If
        End If

        If Ins = "FIM15" And Mid(Data, 1, 8) = "00000000" Then
            ' The match result is in characters 10 to 17, and only "00000001" counts as a match.
            If Mid(Data, 10, 8) = "00000001" Then
                MsgBox("InstantMatch: OK", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information Or MsgBoxStyle.SystemModal, "Instant Matching")
            Else
                MsgBox("InstantMatch: Fail", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal, "Instant Matching")
            End If
        End If

        'Get Quality
        If Ins = "FIM68" And Mid(Data, 1, 8) = "00000000" AndAlso Mid(Data, 10, 8) = "00000001" Then
            'Debe recibir 54 para una buena calidad de la huella
            iQuality = Val("&H" & Mid(Data, 19, 8))
            ' The quality is read as hex from the eight characters at position 19, so "00000036"
            ' gives 54. It goes to box 2 when slot 2 holds a template, otherwise to box 1, and
            ' nothing is shown when both slots are empty.
            If m_sHuellaBio2 <> "" Then
                txtQuality2.Text = iQuality
                EnableButtons()
            Else
                If m_sHuellaBio1 <> "" Then
                    txtQuality1.Text = iQuality
                    EnableButtons()
                End If
            End If
        End If

        If Ins = "FIM44" And Mid(Data, 1, 8) = "00000000" AndAlso Mid(Data, 10, 8) = "00000001" Then
            ' A successful FIM44 only sets m_bResFIM44; nothing in this method clears it.
            m_bResFIM44 = True
        End If

        'Get Matching Thresholds
        If Ins = "FIM45" And Mid(Data, 1, 8) = "00000000" AndAlso Mid(Data, 10, 8) = "00000001" Then
            ' FIM45 replies follow a chain driven by m_iResFIM45. Step 1 fills chOpLatent and
            ' requests step 2 through FIMFF, step 2 fills chOpAdaptive and requests step 8, and
            ' step 8 fills txtNumAdaptive and resets the value to 0. With any other value, 0
            ' included, the reply is ignored, so m_iResFIM45 must be 1 when the first reply
            ' arrives.
            Select Case m_iResFIM45
                Case 1
                    sTemp = "&H" & Mid(Data, 18, 8)
                    ' Val of the hex text becomes a CheckState: 0 is Unchecked, 1 is Checked and 2
                    ' is Indeterminate.
                    chOpLatent.CheckState = Val(sTemp)
                    m_iResFIM45 = 2
                    BioKSP.OutputUART(uiAppId, uiNodeId, 1, "FIMFF", "000000450000000200000000")
                Case 2
                    sTemp = "&H" & Mid(Data, 18, 8)
                    chOpAdaptive.CheckState = Val(sTemp)
                    m_iResFIM45 = 8
                    BioKSP.OutputUART(uiAppId, uiNodeId, 1, "FIMFF", "000000450000000800000000")
                Case 8
                    ' Only two characters at position 24 are read, and the box shows the text with
                    ' the "&H" prefix rather than a converted number.
                    sTemp = "&H" & Mid(Data, 24, 2)
                    txtNumAdaptive.Text = sTemp
                    m_iResFIM45 = 0
            End Select
        End If
    End Sub

#Region "SyletiaOf"

    ''' <summary>
    ''' Uses the same rules as bActivate in EnableButtons, computed again locally: controls are
    ''' active only with buttons globally enabled, a port or server open, and m_bSetUp true.
    ''' OF_cmdSetUpKBio2 follows the connection alone, like the other setup buttons.
    ''' </summary>
    Private Sub OF_EnableButtons()
        Dim activate As Boolean

        If Not m_bEnableButtons Then
            activate = False
            OF_cmdSetUpKBio2.Enabled = False
        Else
            If Not m_bOpenPort And Not m_bOpenServer Then
                OF_cmdSetUpKBio2.Enabled = False
                activate = False
            Else
                OF_cmdSetUpKBio2.Enabled = True
                If m_bSetUp = False Then
                    activate = False
                Else
                    activate = True
                End If
            End If
        End If
        OF_cmdLock.Enabled = activate
        OF_cmdUnLock.Enabled = activate

        OF_cmdSetOfflineModeN.Enabled = activate
        OF_cmdSetOfflineModeF.Enabled = activate
        OF_cmdAccessValidation.Enabled = activate

        OF_cmdGetTALogCount.Enabled = activate
        OF_CmdDelAllTALog.Enabled = activate
        OF_cmdGetTALog.Enabled = activate
        OF_CmdSetTimeHV.Enabled = activate
        OF_CmdGetTimeHV.Enabled = activate


        OF_cmd_FWVersion.Enabled = activate
        OF_cmdGetMinutiae.Enabled = activate
        OF_cmdInstantMatching.Enabled = activate
        OF_cmdOutputUART.Enabled = activate
        OF_cUserChk.Enabled = activate
        OF_cUserAdd.Enabled = activate
        OF_cUserDel.Enabled = activate
        OF_cUserNum.Enabled = activate
        OF_cUserGet.Enabled = activate
        OF_cUserDelAll.Enabled = activate
        OF_cmdGetHamster.Enabled = activate


        OF_cmdGetKBio1.Enabled = activate
        OF_cmdGetKBio2.Enabled = activate


        ' Adding a fingerprint user also needs both template slots filled, so after a third
        ' capture clears slot 2 the button turns off until another capture arrives.
        If m_sHuellaBio1 <> "" And m_sHuellaBio2 <> "" Then
            OF_cFPUserAdd.Enabled = activate
        Else
            OF_cFPUserAdd.Enabled = False
        End If
        ' Listing and deleting fingerprint users need no stored template, only activate.
        OF_cFPUserGetList.Enabled = activate
        OF_cFPUserDel.Enabled = activate
        OF_cFPUserDelAll.Enabled = activate

        OF_cmdMarLoad.Enabled = activate
        OF_cmdMarSave.Enabled = activate
        OF_cmdMarClear.Enabled = activate


    End Sub

#End Region

End Class
