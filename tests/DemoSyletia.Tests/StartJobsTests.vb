''' <summary>The start, the connection and set-up jobs, through the program's own main form.</summary>
Public Class StartJobsTests

    <Fact>
    Public Sub Start_ShowsTheSpanishCaptionsTheVersionsAndTheFingerprintTabs()
        ' Started from another folder: what it reads beside the exe is still found.
        Using P As New Programa(IO.Path.GetTempPath())
            Assert.Equal("SyleTia2 - Programa de demostración", P.Form.Text)
            Assert.Equal("Abrir COM", P.Form.cmdOpenCOM.Text)
            Assert.Equal("KNet.dll - ver. 2.0.0.0", P.Form.dllversion.Text)
            Assert.Equal("BioNet - ver.2.0.0.0", P.Form.clabel_33.Text)
            ' Three pages on SSTab1 at start, so adding or removing a tab page on the main form
            ' changes this count.
            Assert.Equal(3, P.Form.SSTab1.TabPages.Count)
            ' Avisos must stay empty, so any warning raised while the program starts fails this
            ' test, not just a wrong caption.
            Assert.Empty(P.Avisos)
        End Using
    End Sub

    <Fact>
    Public Sub SerialLink_OpensWithOnlyItsTabAndCloses()
        Using P As New Programa
            ' Opening the COM link takes comtab from five pages down to only its own, and the
            ' set-up button is enabled only while the link is open.
            P.Form.cmdOpenCOM.PerformClick()
            Assert.Equal("OpenPortCom: 0", P.Form.txtStatus.Text)
            Assert.Equal(1, P.Form.comtab.TabPages.Count)
            Assert.True(P.Form.cmdSetUpSyleTia2.Enabled)
            P.Form.cmdCloseCOM.PerformClick()
            Assert.Equal("ClosePort: Ok", P.Form.txtStatus.Text)
            ' This is the same count of five that a failed open leaves in place, so closing puts
            ' back every page the open had hidden.
            Assert.Equal(5, P.Form.comtab.TabPages.Count)
            Assert.False(P.Form.cmdSetUpSyleTia2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FailingOpen_ShowsTheErrorCodeAndKeepsTheButtonsDisabled()
        Using P As New Programa
            ' A COM port setting of 0 makes the open fail. The status then shows code 2 instead of
            ' 0, all five tabs stay, and the buttons keep their closed-link state.
            P.Form.cEditCfgCOM.Text = "0"
            P.Form.cmdOpenCOM.PerformClick()
            Assert.Equal("OpenPortCom: 2", P.Form.txtStatus.Text)
            Assert.Equal(5, P.Form.comtab.TabPages.Count)
            Assert.False(P.Form.cmdSetUpSyleTia2.Enabled)
            Assert.True(P.Form.cmdOpenCOM.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RefusedServerOpen_LeavesOpenEnabledAndSetUpDisabled()
        Using P As New Programa
            P.Form.comtab.SelectedTab = P.Form.kspserver
            ' 70000 is above 65535, the highest TCP port number, so the server cannot listen on
            ' it. Only "not the success text" is checked, because no particular error code is
            ' fixed here.
            P.Form.txtLocPortSvr.Text = "70000"
            P.Form.cmdOpenServer.PerformClick()
            Assert.NotEqual("OpenPortKSP: 0", P.Form.txtStatus.Text)
            ' The buttons follow the link's state at each status shown: here Limpiar's.
            P.Form.cmdClean.PerformClick()
            Assert.True(P.Form.cmdOpenServer.Enabled)
            Assert.False(P.Form.cmdCloseServer.Enabled)
            Assert.False(P.Form.cmdSetUpSyleTia2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TcpLink_OpensAndItsCloseIsAnswered()
        Using P As New Programa
            P.AbrirTCP()
            ' AbrirTCP leaves the TCP link open with status 0. Closing it must produce a TCPClose
            ' event and then the ClosePort: Ok status.
            Assert.Equal("OpenPortTCP: 0", P.Form.txtStatus.Text)
            Assert.Equal("TCPClose", P.Pulsar(P.Form.cmdCloseTCP, "TCPClose"))
            Assert.Equal("ClosePort: Ok", P.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UdpLink_OpensAndCloses()
        Using P As New Programa
            P.Form.comtab.SelectedTab = P.Form.udptab
            ' With the loopback address in cEditCfgUDP the open reports 0 and enables the KBio2
            ' on-line set-up. Closing re-enables the open button.
            P.Form.cEditCfgUDP.Text = "127.0.0.1"
            P.Form.cmdOpenUDP.PerformClick()
            Assert.Equal("OpenPortUDP: 0", P.Form.txtStatus.Text)
            Assert.True(P.Form.cmdSetUpKBio2On.Enabled)
            P.Form.cmdCloseUDP.PerformClick()
            Assert.Equal("ClosePort: Ok", P.Form.txtStatus.Text)
            Assert.True(P.Form.cmdOpenUDP.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub KspUdpLink_SetUpIsAnsweredByNodeConnectedFromTheAddressedNode()
        Using P As New Programa
            P.PrepararKSP()
            ' After PrepararKSP only the KSP tab remains, as with the COM link. The events,
            ' searched from index 0, must hold NodeConnected for node 1.
            Assert.Equal(1, P.Form.comtab.TabPages.Count)
            Assert.Equal("AppId: 14 NodeId: 1-->NodeConnected: 0x2.0", P.Evento_(0, "NodeConnected"))
            Assert.Equal("SetUpSYLETIA2: 0", P.Form.txtStatus.Text)
            Assert.True(P.Form.cmdTestNodeLink.Enabled)
            ' Closing the KSP link must report NodeDisconnected and clear m_bSetUp, the flag a
            ' successful set-up sets.
            Assert.Contains("NodeDisconnected", P.Pulsar(P.Form.cmdCloseKSP, "NodeDisconnected"))
            Assert.False(P.Form.m_bSetUp)
        End Using
    End Sub

    <Fact>
    Public Sub KspTcpServer_OpensSetsUpTheServerAddressAndCloses()
        Using P As New Programa
            P.Form.comtab.SelectedTab = P.Form.kspserver
            ' Node 7 typed in txtNodeId2 must come back in the NodeConnected text. That shows the
            ' server set-up sends this field, not the node 1 seen on the UDP link.
            P.Form.txtNodeId2.Text = "7"
            P.Form.cmdOpenServer.PerformClick()
            Assert.Equal("OpenPortKSP: 0", P.Form.txtStatus.Text)
            Assert.Equal("AppId: 14 NodeId: 7-->NodeConnected: 0x2.0", P.Pulsar(P.Form.cmdSetUpSyleTia2, "NodeConnected"))
            P.Form.cmdCloseServer.PerformClick()
            Assert.Equal("ClosePort: Ok", P.Form.txtStatus.Text)
            ' After closing, the node test is disabled again, as it was before any set-up.
            Assert.False(P.Form.cmdTestNodeLink.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SetUpSyleTia2_OnBioNetIsAnsweredByHotResetAndTheFirmwareVersion()
        Using P As New Programa
            P.AbrirTCP()
            ' Opening TCP alone does not enable the node test. Only a completed set-up, which sets
            ' m_bSetUp, enables it together with the display write.
            Assert.False(P.Form.cmdTestNodeLink.Enabled)
            Assert.Equal("AnsGetFirmwareVersion3: 61/10/03", P.Pulsar(P.Form.cmdSetUpSyleTia2, "AnsGetFirmwareVersion3"))
            Assert.True(P.Form.m_bSetUp)
            Assert.True(P.Form.cmdTestNodeLink.Enabled)
            Assert.True(P.Form.cmdWrDisplay.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SetUpKBio2OnLine_ShowsTheKBio2TextsAndItsFirmware()
        Using P As New Programa
            P.Preparar(P.Form.cmdSetUpKBio2On)
            ' The KBio2 on-line set-up answers with its own firmware text, relabels the identify
            ' button for KBio2, shows frmEquipOn and keeps the display write disabled.
            Assert.Equal("AnsGetFirmwareVersion3: 62/10/03", P.Evento_(0, "AnsGetFirmwareVersion3"))
            Assert.Equal("Identificar usuario con KBio2", P.Form.cmdUserIdentifySyleTia2.Text)
            Assert.False(P.Form.cmdWrDisplay.Enabled)
            Assert.True(P.Form.frmEquipOn.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SetUpKBio2OffLine_ShowsTheOffLinePanel()
        Using P As New Programa
            P.Preparar(P.Form.OF_cmdSetUpKBio2)
            ' The off-line set-up shows frmEquipOff instead of frmEquipOn and enables the lock
            ' button.
            Assert.Equal("AnsGetFirmwareVersion3: 63/10/03", P.Evento_(0, "AnsGetFirmwareVersion3"))
            Assert.True(P.Form.frmEquipOff.Visible)
            Assert.False(P.Form.frmEquipOn.Visible)
            Assert.True(P.Form.OF_cmdLock.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TestNodeLink_IsAnswered()
        Using P As New Programa
            P.Preparar()
            Assert.Equal("AnsTestNodeLink", P.Pulsar(P.Form.cmdTestNodeLink, "AnsTestNodeLink"))
            Assert.Equal("TestNodeLink: 0", P.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HotReset_IsAnsweredAndTheFirmwareIsAskedAgain()
        Using P As New Programa
            P.Preparar()
            ' fwversion is blanked first, so its value afterwards can only come from the firmware
            ' read that follows the hot reset.
            P.Form.fwversion = ""
            ' Desde is the event count before the click. Searching from it means a firmware answer
            ' logged during Preparar cannot satisfy the check.
            Dim Desde = P.Eventos.Count
            Assert.Equal("AnsHotReset", P.Pulsar(P.Form.cmdHotReset, "AnsHotReset"))
            Assert.Equal("AnsGetFirmwareVersion3: 61/10/03", P.Evento_(Desde, "AnsGetFirmwareVersion3"))
            Assert.Equal("61/10/03", P.Form.fwversion)
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareVersion_ShortWhenCompleteIsUnchecked()
        Using P As New Programa
            P.Preparar()
            ' With chkCompletVersion unchecked, the plain request answers with the shorter
            ' AnsGetFirmwareVersion text instead of the "3" variant.
            P.Form.chkCompletVersion.Checked = False
            Assert.Equal("AnsGetFirmwareVersion: 61/10", P.Pulsar(P.Form.cmdGetFrwVersion, "AnsGetFirmwareVersion"))
            Assert.Equal("GetFirmwareVersion: 0", P.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub QuickOutputs_TurnTheOutputOnThenOffAndReportTheInputs()
        Using P As New Programa
            P.Preparar()
            Assert.Equal("OnStatusDigitalOutput: 00/01", P.Pulsar(P.Form.cmdActivate0, "OnStatusDigitalOutput: 00/01"))
            ' Output 0 is checked straight after its "on" event; the matching "off" event is then
            ' looked for among all events from the start.
            Assert.True(P.Terminal.Output(0))
            Assert.Equal("OnStatusDigitalOutput: 00/00", P.Evento_(0, "OnStatusDigitalOutput: 00/00"))
            Assert.Equal("OnStatusRelay: 00/01", P.Pulsar(P.Form.cmdActivateRele, "OnStatusRelay"))
            ' The digital inputs set on the terminal as 5 must come back as 05 in the
            ' OnDigitalInput event that cmdTxDigitalInput asks for.
            P.Terminal.SetDigitalInputs(5)
            Assert.Equal("OnDigitalInput: 05", P.Pulsar(P.Form.cmdTxDigitalInput, "OnDigitalInput"))
        End Using
    End Sub

    <Fact>
    Public Sub ClearLog_EmptiesTheEventAndStatusBoxes()
        Using P As New Programa
            P.Preparar()
            ' Limpiar must empty both boxes even after a set-up has written to them.
            P.Form.cmdClean.PerformClick()
            Assert.Equal("", P.Form.txtEvent.Text)
            Assert.Equal("", P.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LanguageFlag_SetsTheTextsOfThatLanguage()
        Using P As New Programa
            ' The caption is set to "?" first, so each of the equal checks proves that a flag
            ' click rewrote it. Both flags give the same Spanish text.
            P.Form.cmdOpenCOM.Text = "?"
            Programa.Clic(P.Form.cIdioma01)
            Assert.Equal("Abrir COM", P.Form.cmdOpenCOM.Text)
            Programa.Clic(P.Form.cIdioma02)
            Assert.Equal("Abrir COM", P.Form.cmdOpenCOM.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigButton_OpensTheConfigurationDialog()
        Using P As New Programa
            Dim Titulo As String = Nothing
            ' The title can only be caught while cmdConfig's click is still running, so this
            ' relies on the dialog being modal. A Windows Forms timer ticks inside that modal loop
            ' and closes the dialog, letting PerformClick return.
            Dim Reloj As New Timer With {.Interval = 50}
            AddHandler Reloj.Tick, Sub()
                                       Dim Dialogo = Application.OpenForms.OfType(Of frmDemoConfig).FirstOrDefault()
                                       If Dialogo IsNot Nothing Then Titulo = Dialogo.Text : Dialogo.Close()
                                   End Sub
            Reloj.Start()
            P.Form.cmdConfig.PerformClick()
            Reloj.Dispose()
            Assert.Equal("SyleTia2 - Pantalla de configuración", Titulo)
        End Using
    End Sub

End Class
