''' <summary>The configuration dialog, reading and writing the stand-in terminal's parameters.</summary>
Public Class ConfigJobsTests

    ''' <summary>
    ''' The Listo predicate turns true once lInfoEquip no longer shows "----", so the field checks
    ''' below run against the values read on opening rather than against the dialog's initial texts.
    ''' </summary>
    <Fact>
    Public Sub Open_ReadsTheGeneralAndNetworkParametersAndTheModel()
        Using P As New Programa
            P.Preparar()
            P.EnDialogo(Of frmDemoConfig)(P.Form.cmdConfig, Listo:=Function(d) d.lInfoEquip.Text <> "----", Pasos:=
                Sub(d)
                    Assert.Equal("SyleTia2 - Pantalla de configuración", d.Text)
                    Assert.Equal("&H00", d.eParCfg_34.Text)
                    Assert.Equal("192.168.0.10", d.eParCfgNet_1.Text)
                    Assert.Equal("0", d.eParCfgNet_17.Text)
                    Assert.Equal("Syletia2-OnLine - ver. 61/10/03", d.lInfoEquip.Text)
                End Sub)
            ' Avisos must stay empty here; the last test shows that a failed read puts its message
            ' in this list, so this asserts that both reads on opening succeeded.
            Assert.Empty(P.Avisos)
        End Using
    End Sub

    <Fact>
    Public Sub WriteOneValue_IsWhatALaterReadReturns()
        Using P As New Programa
            P.Preparar()
            P.EnDialogo(Of frmDemoConfig)(P.Form.cmdConfig, Listo:=Function(d) d.lInfoEquip.Text <> "----", Pasos:=
                Sub(d)
                    d.eParCfg_4.Text = "&H2A"
                    Assert.Equal("AnsSetConfig: P05", P.Pulsar(d.cmdEnviaCfg_4, "AnsSetConfig"))
                    d.eParCfgNet_16.Text = "PUERTA"
                    Assert.Equal("AnsSetConfigNet: P10", P.Pulsar(d.cmdEnviaCfgNet_16, "AnsSetConfigNet"))
                    ' The field is cleared and sent without checking any answer, then both groups
                    ' are read again, and the reads must still give &H2A and PUERTA. So a send
                    ' with an empty field must leave the stored value unchanged.
                    d.eParCfg_4.Text = ""
                    d.cmdEnviaCfg_4.PerformClick()
                    d.cmdGetConfig.PerformClick()
                    d.cmdGetConfigNet.PerformClick()
                    Assert.Equal("&H2A", d.eParCfg_4.Text)
                    Assert.Equal("PUERTA", d.eParCfgNet_16.Text)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub FactoryDefaults_ResetTheGeneralAndTheNetworkParameters()
        Using P As New Programa
            P.Preparar()
            P.EnDialogo(Of frmDemoConfig)(P.Form.cmdConfig, Listo:=Function(d) d.lInfoEquip.Text <> "----", Pasos:=
                Sub(d)
                    d.eParCfg_0.Text = "7"
                    P.Pulsar(d.cmdEnviaCfg_0, "AnsSetConfig")
                    d.eParCfgNet_1.Text = "10.1.1.1"
                    P.Pulsar(d.cmdEnviaCfgNet_1, "AnsSetConfigNet")
                    ' Both factory buttons are pressed before the reread, so this test does not
                    ' show which button resets which group. The expected values are the same ones
                    ' the first test reads on opening.
                    Assert.Equal("AnsFactoryConfig", P.Pulsar(d.cmdFactoryConfig0, "AnsFactoryConfig"))
                    Assert.Equal("AnsFactoryConfig", P.Pulsar(d.cmdFactoryConfig1, "AnsFactoryConfig"))
                    d.cmdGetConfig.PerformClick()
                    d.cmdGetConfigNet.PerformClick()
                    Assert.Equal("&H00", d.eParCfg_0.Text)
                    Assert.Equal("192.168.0.10", d.eParCfgNet_1.Text)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Apply_RestartsTheTerminal()
        Using P As New Programa
            P.Preparar()
            P.EnDialogo(Of frmDemoConfig)(P.Form.cmdConfig, Listo:=Function(d) d.lInfoEquip.Text <> "----", Pasos:=
                Sub(d) Assert.Equal("AnsHotReset", P.Pulsar(d.cmdApplyConfig, "AnsHotReset")))
            Assert.True(P.Form.m_bSetUp)
        End Using
    End Sub

    <Fact>
    Public Sub ParameterRead_ThatTimesOutShowsTheReadingErrorsAndClosesTheDialog()
        Using P As New Programa
            P.Preparar()
            ' With the terminal offline and a 100 ms response limit, both reads on opening are
            ' expected to fail, giving one warning per group with the general one first. The
            ' dialog must not remain open afterwards.
            P.Terminal.Online = False
            P.Terminal.ResponseTimeout = TimeSpan.FromMilliseconds(100)
            ' The button is clicked directly rather than through EnDialogo, because no dialog is
            ' expected to stay open for steps to run in.
            P.Form.cmdConfig.PerformClick()
            Assert.Equal({"General Config Values: Reading Error!", "Network Config Values: Reading Error!"}, P.Avisos)
            Assert.Empty(Application.OpenForms.OfType(Of frmDemoConfig))
        End Using
    End Sub

End Class
