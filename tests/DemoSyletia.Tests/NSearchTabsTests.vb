Imports System.IO
Imports NITGEN.SDK.NBioBSP

''' <summary>The two NSearch fingerprint tabs, with prints from the terminal's reader (the KNet
''' stand-in) and from the local USB reader (the NITGEN stand-in), through the program's own main form.</summary>
Public Class NSearchTabsTests

    ''' <summary>Template bytes of a made-up finger on the USB reader.</summary>
    Private Shared Function Dedo(ByVal Numero As Integer) As Byte()
        ' Makes 404 fixed bytes per finger, where byte i is (7·i + 31·Numero) mod 256. Dedo(1)
        ' begins 31, 38, 45 and Dedo(2) begins 62, 69, 76. The same number always gives the same
        ' template and two numbers give different ones, which the identify tests use to tell an
        ' enrolled finger from an unknown one.
        Return Enumerable.Range(0, 404).Select(Function(i) CByte((i * 7 + Numero * 31) Mod 256)).ToArray()
    End Function

    ''' <summary>Lays the finger on the USB reader and enrols it with the two Hamster buttons.</summary>
    Private Shared Sub AltaUSB(ByVal P As Programa, ByVal Numero As Integer)
        ' Index 1 of SSTab1 is the enrol tab. It must be selected first, because PerformClick does
        ' nothing on a button that cannot be selected, and buttons on a hidden tab page cannot be.
        P.Form.SSTab1.SelectedIndex = 1
        ' The finger goes on the reader before the capture click; with no finger the capture
        ' fails, as the last test shows.
        NBioAPI.PlaceFinger(Dedo(Numero))
        ' Capture, then add: the tests expect the user count to rise by one for each call in this
        ' order.
        P.Form.cmdGetHamsterTemplate.PerformClick()
        P.Form.cmdAddHamster.PerformClick()
    End Sub

    ''' <summary>Two captures on the terminal's reader (each followed by its quality), then the add.</summary>
    Private Shared Sub AltaTerminal(ByVal P As Programa)
        P.Form.SSTab1.SelectedIndex = 1
        P.Form.cmdGetTemplate.PerformClick()
        ' Each capture answers later, so the wait for the quality box to leave "---" keeps the
        ' second capture from starting too early. It also makes sure the add only runs once both
        ' captures are in; the Assert fails after the default 5 s.
        Assert.True(Programa.Esperar(Function() P.Form.txtQuality1.Text <> "---"))
        P.Form.cmdGetTemplate.PerformClick()
        Assert.True(Programa.Esperar(Function() P.Form.txtQuality2.Text <> "---"))
        P.Form.cmdAddBio.PerformClick()
    End Sub

    ''' <summary>Clicks the button and answers the file dialog that it opens with the file name.</summary>
    Private Shared Sub ConFichero(ByVal Boton As Button, ByVal Ruta As String)
        ' A WinForms timer ticks on the UI thread, so it also runs inside the modal loop of the
        ' dialog that PerformClick opens. It is started before the click because the click only
        ' returns once the dialog has closed.
        Dim Espera As New Timer With {.Interval = 50}
        AddHandler Espera.Tick, Sub()
                                    ' Ticks before the dialog shows simply return and try again 50
                                    ' ms later.
                                    Dim Dialogo = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType.Name = "DialogForm")
                                    If Dialogo Is Nothing Then Return
                                    ' Stopped before answering, so a later tick cannot act on the
                                    ' dialog while the accept click is closing it.
                                    Espera.Stop()
                                    ' The exact-type check skips controls derived from ComboBox;
                                    ' the editable box that is left takes the file name. First
                                    ' throws if there is none.
                                    Dialogo.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = Ruta
                                    CType(Dialogo.AcceptButton, Button).PerformClick()
                                End Sub
        Espera.Start()
        Boton.PerformClick()
        ' If no dialog ever opened, the timer keeps ticking until this Dispose.
        Espera.Dispose()
    End Sub

    <Fact>
    Public Sub LocalDatabase_DeleteOneDeleteAllSaveAndLoad_ShowTheCount()
        ' A new GUID in the name keeps runs from reusing or overwriting each other's file.
        Dim Ruta = Path.Combine(Path.GetTempPath(), "nsearch-" & Guid.NewGuid.ToString("N") & ".fdb")
        Using P As New Programa
            AltaUSB(P, 1)
            AltaUSB(P, 2)
            ' The count box is trimmed, so padding around the number does not matter.
            Assert.Equal("2", P.Form.txtUserNum.Text.Trim)
            ConFichero(P.Form.cmdSaveDB, Ruta)
            Assert.Contains("Success: Save SearchDB to file success !", P.Avisos)
            ' "0001" is the first enrolled finger's ID, as the identify at the end confirms.
            ' Deleting it drops the count from 2 to 1.
            P.Form.txtUserId.Text = "0001"
            P.Form.cmdUserDel.PerformClick()
            Assert.Equal("1", P.Form.txtUserNum.Text.Trim)
            P.Form.cmdUserDelAll.PerformClick()
            Assert.Equal("0", P.Form.txtUserNum.Text.Trim)
            ConFichero(P.Form.cmdLoadDB, Ruta)
            Assert.Contains("Success: Load SearchDB to file success !", P.Avisos)
            ' The count is back to the 2 that were saved, so loading replaced the emptied database
            ' with the file's users.
            Assert.Equal("2", P.Form.txtUserNum.Text.Trim)
            Assert.True(P.Form.cmdLoadDB.Enabled)
            ' The loaded users are the saved ones.
            P.Form.SSTab1.SelectedIndex = 2
            ' Dedo(1) is the first finger enrolled, so the loaded database must name it 0001.
            NBioAPI.PlaceFinger(Dedo(1))
            P.Form.cmdUserIdentifyHamster.PerformClick()
            Assert.Equal("0001", P.Form.txtResult.Text)
        End Using
        ' Deleted after the Using, once the form is closed.
        File.Delete(Ruta)
    End Sub

    <Fact>
    Public Sub TerminalEnrol_TwoCapturesWithTheirQualityThenAdd_RefusesTheSamePrintAgain()
        Using P As New Programa
            P.PrepararKSP()
            ' Node (14, 1) is the node that PrepararKSP connects. The finger carries quality 70,
            ' which both captures then report.
            P.Form.BioKSP.Node(14, 1).PresentFinger("ana", 70)
            AltaTerminal(P)
            Assert.Equal("70", P.Form.txtQuality1.Text)
            Assert.Equal("70", P.Form.txtQuality2.Text)
            Assert.Contains("AddBio: User added to nSearch DB with sucess!!", P.Avisos)
            Assert.Equal("1", P.Form.txtUserNum.Text.Trim)
            ' After the first user is added the ID box moves on to "0002".
            Assert.Equal("0002", P.Form.txtUserId.Text)
            AltaTerminal(P)
            Assert.Contains("AddFIR: Error: FP already registered!!", P.Avisos)
            Assert.Equal("1", P.Form.txtUserNum.Text.Trim)
            Assert.Equal("0002", P.Form.txtUserId.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UsbEnrol_CaptureShowsTheQualityAndAddStoresTheUser()
        Using P As New Programa
            P.Form.SSTab1.SelectedIndex = 1
            ' At this quality level the quality box must read "5-5".
            NBioAPI.PlaceFinger(Dedo(1), NBioAPI.Type.QUALITY.QUALITY_EXCELLENT)
            P.Form.cmdGetHamsterTemplate.PerformClick()
            Assert.Equal("5-5", P.Form.txtHamsterQuality.Text)
            P.Form.cmdAddHamster.PerformClick()
            Assert.Contains("Add User: User added to nSearch Data Base!", P.Avisos)
            Assert.Equal("1", P.Form.txtUserNum.Text.Trim)
            Assert.Equal("0002", P.Form.txtUserId.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReaderOptions_WrittenValuesAreReadBack_AndAnUnansweredWriteIsAnError()
        Using P As New Programa
            P.Preparar()
            P.Form.SSTab1.SelectedIndex = 1
            ' The options are handled in master mode, and the AnsInputUART answer to entering it
            ' must hold FIM2F.
            Assert.Contains("FIM2F", P.Pulsar(P.Form.cmdEnterMasterMode, "AnsInputUART"))
            P.Form.chOpLatent.Checked = False
            P.Form.chOpAdaptive.Checked = True
            P.Form.txtNumAdaptive.Text = "&H20"
            P.Form.cmdWriteOp.PerformClick()
            ' No message box means the write was answered without error.
            Assert.Empty(P.Avisos)
            ' The controls are set against the written values, so the read has to restore them for
            ' the asserts to pass.
            P.Form.chOpLatent.Checked = True
            P.Form.chOpAdaptive.Checked = False
            P.Form.txtNumAdaptive.Text = ""
            P.Form.cmdReadOp.PerformClick()
            ' The read's answer arrives later, so the test waits on the text box instead of
            ' checking at once.
            Assert.True(Programa.Esperar(Function() P.Form.txtNumAdaptive.Text = "&H20"))
            Assert.False(P.Form.chOpLatent.Checked)
            Assert.True(P.Form.chOpAdaptive.Checked)
            ' With the terminal off line the write gets no answer, and the program reports it in a
            ' message box.
            P.Terminal.Online = False
            P.Form.txtNumAdaptive.Text = "&H20"
            P.Form.cmdWriteOp.PerformClick()
            Assert.Contains("Saving Options: Error on saving options", P.Avisos)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalIdentify_WelcomesTheEnrolledUserOnTheDisplay_RefusesAnUnknownFinger_ThenIdles()
        Using P As New Programa
            P.Preparar()
            P.Terminal.PresentFinger("ana")
            AltaTerminal(P)
            P.Form.SSTab1.SelectedIndex = 2
            P.Form.cmdUserIdentifySyleTia2.PerformClick()
            Assert.True(Programa.Esperar(Function() P.Form.txtResult.Text <> ""))
            Assert.Equal("0001", P.Form.txtResult.Text)
            ' The welcome on the display holds the ID between a space and a comma and ends with
            ' program message 251.
            Assert.Contains(" 0001,", P.Terminal.Display)
            Assert.EndsWith(P.Form.GetMis(251), P.Terminal.Display)
            Assert.NotEqual("", P.Form.txtTimeTotal.Text)
            P.Terminal.PresentFinger("luis")
            P.Form.cmdUserIdentifySyleTia2.PerformClick()
            Assert.True(Programa.Esperar(Function() P.Form.txtResult.Text <> ""))
            Assert.Equal("----", P.Form.txtResult.Text)
            Assert.Equal(P.Form.GetMis(255), P.Terminal.Display)
            ' After an unknown finger the display goes back to message 250. The test allows 8 s
            ' for this instead of Esperar's default 5.
            Assert.True(Programa.Esperar(Function() P.Terminal.Display = P.Form.GetMis(250), 8))
        End Using
    End Sub

    <Fact>
    Public Sub TerminalIdentify_OnKeyAInAutoMode_KBio2WelcomesWithItsOutputs()
        Using P As New Programa
            P.Form.comtab.SelectedTab = P.Form.ksptab
            P.Form.cEditKSP.Text = "127.0.0.1"
            P.Form.cmdOpenKSP.PerformClick()
            ' Sets the node up as KBio2 over KSP and waits until it connects.
            P.Pulsar(P.Form.cmdSetUpKBio2On, "NodeConnected")
            Dim Nodo = P.Form.BioKSP.Node(14, 1)
            Nodo.PresentFinger("ana")
            AltaTerminal(P)
            P.Form.SSTab1.SelectedIndex = 2
            P.Form.chkModoAuto.Checked = True
            ' Desde marks where the events stand before the key press, so only events caused by
            ' the press are searched.
            Dim Desde = P.Eventos.Count
            Nodo.PressKey("A")
            ' Evento_ gives "" when nothing matched in time, so NotEqual "" asserts the status
            ' event came.
            Assert.NotEqual("", P.Evento_(Desde, "OnStatusDigitalOutput: 03/01"))
            Assert.Equal("0001", P.Form.txtResult.Text)
            Assert.NotEqual("", P.Evento_(Desde, "OnStatusDigitalOutput: 00/01"))
        End Using
    End Sub

    <Fact>
    Public Sub UsbIdentify_FindsTheEnrolledUserWithTheTimes_AndNotAnUnknownFinger()
        Using P As New Programa
            AltaUSB(P, 1)
            P.Form.SSTab1.SelectedIndex = 2
            NBioAPI.PlaceFinger(Dedo(1))
            P.Form.cmdUserIdentifyHamster.PerformClick()
            Assert.Equal("0001", P.Form.txtResult.Text)
            Assert.NotEqual("", P.Form.txtTimeTotal.Text)
            ' Dedo(2) was never enrolled, so no user is found.
            NBioAPI.PlaceFinger(Dedo(2))
            P.Form.cmdUserIdentifyHamster.PerformClick()
            Assert.Equal("----", P.Form.txtResult.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UsbCapture_WithNoFinger_ShowsTheReaderErrorAndNoUser()
        Using P As New Programa
            P.Form.SSTab1.SelectedIndex = 1
            P.Form.cmdGetHamsterTemplate.PerformClick()
            ' With no finger, capture and identify fail with different messages, and identify adds
            ' the code [513].
            Assert.Contains("Error: Capture timeout", P.Avisos)
            Assert.Equal("---", P.Form.txtHamsterQuality.Text)
            P.Form.SSTab1.SelectedIndex = 2
            P.Form.cmdUserIdentifyHamster.PerformClick()
            Assert.Contains("Error!: Capture timeout [513]", P.Avisos)
            Assert.Equal("----", P.Form.txtResult.Text)
        End Using
    End Sub

End Class
