Imports System.IO
Imports System.Reflection
Imports NITGEN.SDK.NBioBSP

''' <summary>The off-line panel shown after setting the terminal up as KBio2 off-line.</summary>
Public Class OfflineJobsTests

    Private Shared Function Abrir() As Programa
        Dim P As New Programa
        ' Preparar waits for AnsGetFirmwareVersion after the off-line KBio2 set-up button.
        P.Preparar(P.Form.OF_cmdSetUpKBio2)
        ' A request that the host leaves unanswered ends after 300 ms, well within Evento_'s 5 s
        ' wait.
        P.Terminal.ValidationTimeout = TimeSpan.FromMilliseconds(300)
        Return P
    End Function

    ''' <summary>The terminal asks the host to validate these users, and the checked option answers.</summary>
    Private Shared Sub Identificaciones(P As Programa, ParamArray Usuarios() As String)
        P.Form.OF_OptVal1.Checked = True
        For Each Usuario In Usuarios
            ' Desde is taken again for each user, so each wait only sees answers to its own
            ' request and not the previous user's.
            Dim Desde = P.Eventos.Count
            P.Terminal.RequestIdentification(Usuario)
            ' The result is not checked; if no answer comes, the loop moves on after the 5 s wait.
            P.Evento_(Desde, "AnsAutonomousIdentify")
        Next
    End Sub

    <Fact>
    Public Sub LockAndUnlock()
        Using P = Abrir()
            Assert.Equal("AnsLock(1)", P.Pulsar(P.Form.OF_cmdLock, "AnsLock"))
            Assert.True(P.Terminal.Locked)
            Assert.Equal("AnsLock(0)", P.Pulsar(P.Form.OF_cmdUnLock, "AnsLock"))
            Assert.False(P.Terminal.Locked)
        End Using
    End Sub

    <Fact>
    Public Sub OfflineMode_ForcedAndSemiOnline()
        Using P = Abrir()
            Assert.Equal("AnsOfflineMode(1)", P.Pulsar(P.Form.OF_cmdSetOfflineModeF, "AnsOfflineMode"))
            Assert.True(P.Terminal.ForcedOffline)
            ' The status box shows the offline-mode call and its return value.
            Assert.Equal("SetOfflineMode[True]: 0", P.Form.txtStatus.Text)
            Assert.Equal("AnsOfflineMode(0)", P.Pulsar(P.Form.OF_cmdSetOfflineModeN, "AnsOfflineMode"))
        End Using
    End Sub

    <Fact>
    Public Sub IdentificationRequest_IsValidatedWithTheCheckedOption()
        Using P = Abrir()
            Identificaciones(P, "0042")
            Assert.Contains("Identification Request. ID: 0042", P.Eventos)
            Assert.Contains("AnsAutonomousIdentify: &H00 FPID: 0042", P.Eventos)
            P.Form.OF_OptVal2.Checked = True
            ' Passing True makes the request a V2 one. Searching from event 0 is enough here
            ' because only this request gives an AnsAutonomousIdentifyV2 answer.
            P.Terminal.RequestIdentification("0043", True)
            Assert.Equal("AnsAutonomousIdentifyV2: Error: &HE2 - Host denied access", P.Evento_(0, "AnsAutonomousIdentifyV2"))
        End Using
    End Sub

    <Fact>
    Public Sub AccessValidation_WithoutRequestIsAnIdentificationErrorAndNoValidationTimesOut()
        Using P = Abrir()
            P.Form.OF_OptVal1.Checked = True
            ' With no pending request, access validation answers &HE0 and an empty FPID.
            Assert.Equal("AnsAutonomousIdentify: &HE0 FPID: ", P.Pulsar(P.Form.OF_cmdAccessValidation, "AnsAutonomousIdentify"))
            ' Option 4 never answers, so after ValidationTimeout the terminal itself reports &HE1
            ' for the request.
            P.Form.OF_OptVal4.Checked = True
            Dim Desde = P.Eventos.Count
            P.Terminal.RequestIdentification("0044")
            Assert.Equal("AnsAutonomousIdentify: &HE1 FPID: 0044", P.Evento_(Desde, "AnsAutonomousIdentify"))
        End Using
    End Sub

    <Fact>
    Public Sub ReaderClock_SetThenGetGivesTheHostTime()
        Using P = Abrir()
            Assert.Equal("AnsInputUART1: FIM65/len: 17 00000000 00000001", P.Pulsar(P.Form.OF_CmdSetTimeHV, "FIM65"))
            ' After the set, the clock read back must hold the host's date and hour.
            Dim Hora = P.Pulsar(P.Form.OF_CmdGetTimeHV, "FIM66")
            Assert.Contains("00000000 00000001" & Now.ToString("yyyyMMddHH"), Hora)
        End Using
    End Sub

    <Fact>
    Public Sub ReaderCommands_CaptureAndMatchTheFingerInTheOffLinePair()
        Using P = Abrir()
            P.Terminal.PresentFinger("Ana")
            Assert.Contains("FIM16/len: 825", P.Pulsar(P.Form.OF_cmdGetMinutiae, "AnsInputUART"))
            P.Form.OF_cmdInstantMatching.PerformClick()
            ' The instant-match result comes as a message box, so the test waits until the timer
            ' has closed and noted it.
            Assert.True(Programa.Esperar(Function() P.Avisos.Count = 1))
            Assert.Equal("Instant Matching: InstantMatch: OK", P.Avisos(0))
        End Using
    End Sub

    <Fact>
    Public Sub TransactionLog_CountReadOneAndDeleteAll()
        Using P = Abrir()
            Identificaciones(P, "0042")
            ' One identification leaves a log count of one.
            Assert.Equal("AnsGetTALogCount -> Res: &H00  MSByte: &H00  LSByte: &H01", P.Pulsar(P.Form.OF_cmdGetTALogCount, "AnsGetTALogCount"))
            Dim Registro = P.Pulsar(P.Form.OF_cmdGetTALog, "AnsGetTALog2")
            ' The record must start with today's date at this position and end with the requesting
            ' ID.
            Assert.StartsWith("AnsGetTALog2: 0 / 0 / 0 / 2A / 1 / 0 / 0 / " & Now.ToString("yyyyMMdd"), Registro)
            Assert.EndsWith(" / 0042", Registro)
            Assert.Equal("AnsDelAllTALog:0", P.Pulsar(P.Form.OF_CmdDelAllTALog, "AnsDelAllTALog"))
            ' Once all records are deleted, reading one gives the E1 answer.
            Assert.Equal("AnsGetTALog1: E1", P.Pulsar(P.Form.OF_cmdGetTALog, "AnsGetTALog1"))
        End Using
    End Sub

    <Fact>
    Public Sub DownloadAllLogs_EndsOnTheEndCodeAndSavesTheGrid()
        Using P = Abrir()
            Identificaciones(P, "0001", "0002", "0003")
            ' Tab 2 of SSTab2 holds the log buttons, and it must be shown for their clicks to act.
            P.Form.SSTab2.SelectedIndex = 2
            P.Form.OF_cmdMarLoad.PerformClick()
            ' The end message is the only message box, so the download met no error.
            Assert.Equal({"DemoSyletia: Lectura de mensajes terminada"}, P.Avisos)
            Assert.Equal(3, P.Form.OF_DataGrid1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            ' Row index 2 is the third record, the one for user 0003.
            Assert.Equal("03/00", P.Form.OF_DataGrid1.Item(0, 2).Value)

            Dim Fichero = Path.Combine(Path.GetTempPath, "DemoSyletiaLogs.txt")
            ' The fixed file is removed first, so the line count only reflects this save.
            File.Delete(Fichero)
            ' EnDialogo waits for any modal form, and Guardar types the name and presses Save.
            P.EnDialogo(Of Form)(P.Form.OF_cmdMarSave, Sub(d) P.Guardar(d, Fichero))
            Assert.Equal(3, File.ReadAllLines(Fichero).Length)
            ' Each saved line starts with a double quote and the first record's fields.
            Assert.StartsWith("""01/00, 00, 00/00/00/01, 01, 00, 00, ", File.ReadAllLines(Fichero)(0))
        End Using
    End Sub

    <Fact>
    Public Sub DownloadAllLogs_StopsOnTimeOutAndOnCancel()
        Using P = Abrir()
            P.Form.SSTab2.SelectedIndex = 2
            ' Off line, the download gets no answer and ends with the timeout message.
            P.Terminal.Online = False
            P.Form.OF_cmdMarLoad.PerformClick()
            Assert.Equal({"GetTALog: Tiempo de espera agotado al leer los mensajes"}, P.Avisos)

            ' The timer fires 500 ms into the second download, inside the click's event loop, and
            ' presses Cancel there.
            Dim Cancelar As New Timer With {.Interval = 500}
            AddHandler Cancelar.Tick, Sub()
                                          Cancelar.Stop()
                                          P.Form.OF_cmdMarCancel.PerformClick()
                                      End Sub
            Cancelar.Start()
            P.Form.OF_cmdMarLoad.PerformClick()
            ' Avisos(1) is the second message box, after the timeout's message at index 0.
            Assert.Equal("DemoSyletia: Lectura de mensajes cancelada", P.Avisos(1))
            Assert.True(P.Form.OF_cmdMarLoad.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalUsers_AddCheckCountGetDeleteAndDeleteAll()
        Using P = Abrir()
            P.Form.SSTab2.SelectedIndex = 1
            Assert.Equal("AnsUserAdd: &H00", P.Pulsar(P.Form.OF_cUserAdd, "AnsUserAdd"))
            ' Adding the same user again gives a different code from the first add.
            Assert.Equal("AnsUserAdd: &H02", P.Pulsar(P.Form.OF_cUserAdd, "AnsUserAdd"))
            Assert.Equal("AnsUserChk: &H00", P.Pulsar(P.Form.OF_cUserChk, "AnsUserChk"))
            Assert.Equal("AnsUserNum: &H00 UserNum=01", P.Pulsar(P.Form.OF_cUserNum, "AnsUserNum"))
            Assert.Equal("AnsUserGet: ErrCode=&H00 UserNum=&H01 UserId=0123456789", P.Pulsar(P.Form.OF_cUserGet, "AnsUserGet"))
            Assert.Equal("AnsUserDel: &H00", P.Pulsar(P.Form.OF_cUserDel, "AnsUserDel"))
            ' After the delete, the check answers &H01 instead of &H00.
            Assert.Equal("AnsUserChk: &H01", P.Pulsar(P.Form.OF_cUserChk, "AnsUserChk"))
            P.Form.OF_tUserId.Text = "12"
            ' The two-character ID "12" is refused with &H03.
            Assert.Equal("AnsUserAdd: &H03", P.Pulsar(P.Form.OF_cUserAdd, "AnsUserAdd"))
            Assert.Equal("AnsUserDelAll: &H00", P.Pulsar(P.Form.OF_cUserDelAll, "AnsUserDelAll"))
        End Using
    End Sub

    <Fact>
    Public Sub FingerprintUsers_CaptureAPairAddListDeleteAndDeleteAll()
        Using P = Abrir()
            P.Form.SSTab2.SelectedIndex = 1
            P.Terminal.PresentFinger("Ana")
            P.Pulsar(P.Form.OF_cmdGetKBio1, "FIM16")
            ' Add stays disabled until both captures of the pair are in.
            Assert.False(P.Form.OF_cFPUserAdd.Enabled)
            P.Pulsar(P.Form.OF_cmdGetKBio2, "FIM16")
            Assert.True(P.Form.OF_cFPUserAdd.Enabled)
            Assert.Equal("AnsInputUART1: FIM35/len: 17 00000000 00000001", P.Pulsar(P.Form.OF_cFPUserAdd, "FIM35"))
            ' The expected ending is 00000001, then the ID as two hex digits of each character's
            ' code ('0' becomes "30", so "0123456789" becomes "30313233343536373839"), then "00".
            Assert.EndsWith("00000001" & "0123456789".Aggregate("", Function(h, c) h & AscW(c).ToString("X2")) & "00", P.Pulsar(P.Form.OF_cFPUserGetList, "FIM30"))
            Assert.EndsWith("00000000 00000001", P.Pulsar(P.Form.OF_cFPUserDel, "FIM22"))
            ' A second delete answers with zeros, since the user is already gone.
            Assert.EndsWith("00000000 00000000", P.Pulsar(P.Form.OF_cFPUserDel, "FIM22"))
            Assert.EndsWith("00000000 0000000100000000", P.Pulsar(P.Form.OF_cFPUserDelAll, "FIM23"))
        End Using
    End Sub

    <Fact>
    Public Sub FingerprintUsers_UsbCaptureGivesThePairToAddAndList_AnotherFingerAnotherPair()
        Using P = Abrir()
            P.Form.SSTab2.SelectedIndex = 1
            ' The USB capture is read back from the private field m_sHuellaBio1 by reflection.
            Dim Huella = Function() CStr(GetType(frmDemoSyleTia2).GetField("m_sHuellaBio1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(P.Form))
            NBioAPI.PlaceFinger(Text.Encoding.UTF8.GetBytes("finger:Ana"))
            P.Form.OF_cmdGetHamster.PerformClick()
            Dim Ana As String = Huella()
            Assert.Equal(808, Ana.Length)
            Assert.Equal("AnsInputUART1: FIM35/len: 17 00000000 00000001", P.Pulsar(P.Form.OF_cFPUserAdd, "FIM35"))
            Assert.EndsWith("00000001" & "0123456789".Aggregate("", Function(h, c) h & AscW(c).ToString("X2")) & "00", P.Pulsar(P.Form.OF_cFPUserGetList, "FIM30"))
            NBioAPI.PlaceFinger(Text.Encoding.UTF8.GetBytes("finger:Bea"))
            P.Form.OF_cmdGetHamster.PerformClick()
            ' A different finger must give a different captured string.
            Assert.NotEqual(Ana, Huella())
        End Using
    End Sub

End Class
