''' <summary>The jobs of the on-line terminal's "General" tab, answered by the stand-in terminal.</summary>
Public Class OnlineJobsTests

    <Fact>
    Public Sub Relays_ActivateAndSwitchTheNumberedRelay()
        Using P As New Programa
            P.Preparar()
            P.Form.txtRelNum.Text = "&H01"
            P.Form.txtRelTime.Text = "&H03"
            ' Activating relay 1 reports it on at once; the off status (01/00) is waited for from
            ' event 0, after the time in txtRelTime.
            Assert.Equal("OnStatusRelay: 01/01", P.Pulsar(P.Form.cmdActivateRelay, "OnStatusRelay: 01/01"))
            Assert.Equal("OnStatusRelay: 01/00", P.Evento_(0, "OnStatusRelay: 01/00"))
            P.Pulsar(P.Form.cmdSwitchRelayOn, "OnStatusRelay")
            ' The status box shows the switch call and its return value.
            Assert.Equal("SwitchRelay[True]: 0", P.Form.txtStatus.Text)
            Assert.True(P.Terminal.Relay(1))
            Assert.Equal("OnStatusRelay: 01/00", P.Pulsar(P.Form.cmdSwitchRelayOff, "OnStatusRelay"))
            Assert.False(P.Terminal.Relay(1))
        End Using
    End Sub

    <Fact>
    Public Sub DigitalOutputs_ActivateAndSwitchTheNumberedOutput()
        Using P As New Programa
            P.Preparar()
            P.Form.txtOutNum.Text = "&H02"
            Assert.Equal("OnStatusDigitalOutput: 02/01", P.Pulsar(P.Form.cmdActivateDigOut, "OnStatusDigitalOutput"))
            Assert.Equal("OnStatusDigitalOutput: 02/01", P.Pulsar(P.Form.cmdSwitchDigOutOn, "OnStatusDigitalOutput"))
            Assert.Equal("OnStatusDigitalOutput: 02/00", P.Pulsar(P.Form.cmdSwitchDigOutOff, "OnStatusDigitalOutput"))
            ' After switching off, output 2 on the terminal is false.
            Assert.False(P.Terminal.Output(2))
        End Using
    End Sub

    <Fact>
    Public Sub DisplayAndBacklight_OnBioNet()
        Using P As New Programa
            P.Preparar()
            P.Form.txtDisplayLine1.Text = "Hola"
            P.Form.txtDisplayLine2.Text = "Mundo"
            Assert.Equal("AnsWriteDisplay", P.Pulsar(P.Form.cmdWrDisplay, "AnsWriteDisplay"))
            ' The display holds both lines, each padded to 20 characters, one after the other.
            Assert.Equal("Hola".PadRight(20) & "Mundo".PadRight(20), P.Terminal.Display)
            Assert.Equal("AnsClearDisplay", P.Pulsar(P.Form.cmdClrDisplay, "AnsClearDisplay"))
            Assert.Equal("", P.Terminal.Display)
            Assert.Equal("AnsWriteDisplay2", P.Pulsar(P.Form.cmdWrDisplay2, "AnsWriteDisplay2"))
            P.Pulsar(P.Form.cmdSwitchBacklightOn, "AnsSwitchBacklight")
            Assert.True(P.Terminal.BacklightOn)
            P.Pulsar(P.Form.cmdSwitchBacklightOff, "AnsSwitchBacklight")
            Assert.False(P.Terminal.BacklightOn)
            Assert.Equal("AnsActivateBacklight", P.Pulsar(P.Form.cmdActivateBacklight, "AnsActivateBacklight"))
        End Using
    End Sub

    <Fact>
    Public Sub Backlight_OnBioKSPTakesABoolean()
        Using P As New Programa
            P.PrepararKSP()
            Dim Nodo = P.Form.BioKSP.Node(14, 1)
            ' Over KSP each answer is prefixed with its AppId and NodeId.
            Assert.Equal("AppId: 14 NodeId: 1-->AnsSwitchBacklight", P.Pulsar(P.Form.cmdSwitchBacklightOn, "AnsSwitchBacklight"))
            Assert.True(Nodo.BacklightOn)
            P.Pulsar(P.Form.cmdSwitchBacklightOff, "AnsSwitchBacklight")
            Assert.False(Nodo.BacklightOn)
        End Using
    End Sub

    <Fact>
    Public Sub CardReader_ReportsTheCardReadAndItsStatus()
        Using P As New Programa
            P.Preparar()
            P.Terminal.PresentCard(0, "12345678")
            ' A card read raises OnTrack without any button press.
            Assert.Equal("OnTrack: 12345678", P.Evento_(0, "OnTrack"))
            Assert.Equal("AnsGetStatusReader: &H00: 12345678", P.Pulsar(P.Form.cmdGetStatusReader, "AnsGetStatusReader"))
            P.Terminal.RemoveCard(0)
            ' With the card removed, the status shows no card data after the colon.
            Assert.Equal("AnsGetStatusReader: &H00: ", P.Pulsar(P.Form.cmdGetStatusReader, "AnsGetStatusReader"))
        End Using
    End Sub

    <Fact>
    Public Sub OpticalBarrier_DisabledBarrierDoesNotSeeTheFinger()
        Using P As New Programa
            P.Preparar()
            Assert.Equal("AnsDisableOptBar: &H00", P.Pulsar(P.Form.cmdDisableOptBar, "AnsDisableOptBar"))
            P.Terminal.PresentFinger("A")
            ' The condition is never true, so this just pumps events for 0.3 s, long enough for a
            ' barrier event to arrive if one were sent.
            Programa.Esperar(Function() False, 0.3)
            Assert.DoesNotContain(P.Eventos, Function(e) e.StartsWith("AnsOpticBarrier"))
            Assert.Equal("AnsEnableOptBar: &H01", P.Pulsar(P.Form.cmdEnableOptBar, "AnsEnableOptBar"))
            P.Terminal.PresentFinger("A")
            ' Searching from event 0 works because no barrier event came while the barrier was
            ' disabled.
            Assert.Equal("AnsOpticBarrier: &H01", P.Evento_(0, "AnsOpticBarrier"))
        End Using
    End Sub

    <Fact>
    Public Sub FingerprintModule_FirmwareMinutiaeAndMatchingOfThePresentedFinger()
        Using P As New Programa
            P.Preparar()
            Assert.Contains("FIM04/len: ", P.Pulsar(P.Form.cmdFWVersion, "AnsInputUART"))
            P.Terminal.PresentFinger("Ana")
            Dim Captura = P.Pulsar(P.Form.cmdGetMinutiae, "AnsInputUART")
            Assert.StartsWith("AnsInputUART1: FIM16/len: 825 00000000 00000001", Captura)
            P.Form.cmdInstantMatching.PerformClick()
            ' Each matching result is a message box, so the test waits for the count to grow
            ' before presenting the next finger.
            Assert.True(Programa.Esperar(Function() P.Avisos.Count = 1))
            P.Terminal.PresentFinger("Luis")
            P.Form.cmdInstantMatching.PerformClick()
            Assert.True(Programa.Esperar(Function() P.Avisos.Count = 2))
            Assert.Equal({"Instant Matching: InstantMatch: OK", "Instant Matching: InstantMatch: Fail"}, P.Avisos)
        End Using
    End Sub

    <Fact>
    Public Sub FingerprintModule_FailedCaptureLeavesNoTemplateToMatch()
        Using P As New Programa
            P.Preparar()
            ' With no finger presented, the capture fails after 200 ms and answers with zeros.
            P.Terminal.CaptureTimeout = TimeSpan.FromMilliseconds(200)
            Assert.Equal("AnsInputUART1: FIM16/len: 17 00000000 00000000", P.Pulsar(P.Form.cmdGetMinutiae, "AnsInputUART"))
            ' The status box is cleared, so if it is still empty afterwards, instant matching sent
            ' nothing.
            P.Form.txtStatus.Text = ""
            P.Form.cmdInstantMatching.PerformClick()
            Assert.Equal("", P.Form.txtStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FingerprintModule_FreeTextIsSentAsInstructionAndData()
        Using P As New Programa
            P.Preparar()
            ' The &H30 and &H34 pair become the characters 0 and 4, giving instruction FIM04 with
            ' empty data, as the status box shows.
            P.Form.txtOutputFP.Text = "FIM&H30&H34"
            Assert.Contains("FIM04/len: ", P.Pulsar(P.Form.cmdOutputUART, "AnsInputUART"))
            Assert.Equal("OutputUART[1,FIM04,]: 0", P.Form.txtStatus.Text)
            P.Form.txtOutputFP.Text = "FIM99"
            ' An instruction that the module does not know still gets a short answer.
            Assert.Equal("AnsInputUART1: FIM99/len: 8 00000001", P.Pulsar(P.Form.cmdOutputUART, "AnsInputUART"))
        End Using
    End Sub

    <Fact>
    Public Sub FingerprintQuality_OnBioKSPIsAskedOfTheKSPNode()
        Using P As New Programa
            P.PrepararKSP()
            P.Form.SSTab1.SelectedIndex = 1
            P.Form.BioKSP.Node(14, 1).PresentFinger("Ana", 77)
            P.Pulsar(P.Form.cmdGetTemplate, "FIM68")
            ' Waiting for FIM68 and then for the quality box shows that the node's quality of 77
            ' reached the form.
            Assert.True(Programa.Esperar(Function() P.Form.txtQuality1.Text = "77"))
        End Using
    End Sub

    <Fact>
    Public Sub NoUserOnKBio2_OverBioKSPEndsTheWaitForTheOutputAnswer()
        Using P As New Programa
            P.Form.comtab.SelectedTab = P.Form.ksptab
            P.Form.cEditKSP.Text = "127.0.0.1"
            P.Form.cmdOpenKSP.PerformClick()
            P.Pulsar(P.Form.cmdSetUpKBio2On, "NodeConnected")
            P.Form.SSTab1.SelectedIndex = 2
            Dim Nodo = P.Form.BioKSP.Node(14, 1)
            Nodo.PresentFinger("Desconocido")
            P.Form.cmdUserIdentifySyleTia2.PerformClick()
            ' The test waits until the node turns output 3 on, which ends the identify, and only
            ' then reads the result.
            Assert.True(Programa.Esperar(Function() Nodo.Output(3)))
            Assert.Equal("----", P.Form.txtResult.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CrashInfo_GetShowsTheRecordedFaultAndClearEmptiesIt()
        Using P As New Programa
            P.Preparar()
            P.Terminal.Crash("000000000000DEAD")
            ' A crash raises OnCrashInfo on its own, ending with the fault code.
            Assert.EndsWith("Err: 000000000000DEAD", P.Evento_(0, "OnCrashInfo"))
            Assert.Equal("AnsGetCrashInfo. MAC: 0000000000000001 Ver. FW: 61100300 Err: 000000000000DEAD", P.Pulsar(P.Form.cGetCrashInfo, "AnsGetCrashInfo"))
            Assert.Equal("AnsClearCrashInfo.", P.Pulsar(P.Form.cClearCrashInfo, "AnsClearCrashInfo"))
            ' After the clear, the fault code reads back as all zeros.
            Assert.EndsWith("Err: 0000000000000000", P.Pulsar(P.Form.cGetCrashInfo, "AnsGetCrashInfo"))
        End Using
    End Sub

End Class
