' Reads and writes a terminal's general and network configuration parameters through the BioKSP or
' BioNET object of frmDemoSyleTia2, picking one by that form's m_bUseBioNet flag. Each read sends
' one request at a time. It clears a reply field on the main form, then spins on DoEvents until
' the main form fills that field or tTimeOut, counted down by Timer1, reaches zero. EnableButtons
' controls every send button from this form's m_bEnableButtons and three flags on the main form.
' The read routines clear m_bEnableButtons while they run, so no write can start in the middle of
' a read. Write buttons check their text with EsByte and send one byte, with text field n going to
' parameter n+1.
Option Explicit On 

Imports KNet
Imports NITGEN.SDK.NBioBSP


Partial Public Class frmDemoConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the first two characters of a firmware version string to a display name. For example
    ''' "63..." gives "Kbio2-OffLine". Any other prefix, including a string shorter than two
    ''' characters, falls to Case Else and gives question marks. The ByRef argument is only read.
    ''' </summary>
    Private Function VerFW(ByRef FWversion As String) As String
        Dim FwName = ""
        Select Case Mid(FWversion, 1, 2)
            Case "61"   'Syletia2-OnLine
                FwName = "Syletia2-OnLine"
            Case "62"   'Kbio2-OnLine
                FwName = "Kbio2-OnLine"
            Case "63"   'Kbio2-OffLine
                FwName = "Kbio2-OffLine"
            Case "65"   'FingerVein-OnLine
                FwName = "FingerVein-OnLine"
            Case Else
                FwName = "???????"
        End Select

        VerFW = FwName
    End Function

    ''' <summary>
    ''' Counts tTimeOut down one step per tick and stops at zero, so the wait loops that watch
    ''' tTimeOut get a timeout measured in timer ticks.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If (tTimeOut <> 0) Then tTimeOut = tTimeOut - 1
    End Sub

    ''' <summary>
    ''' Works out one flag and applies it to every send and read button, then forces the fixed
    ''' read-only fields off. It is called with m_bEnableButtons False at the start of each read and
    ''' True when the read ends.
    ''' </summary>
    Private Sub EnableButtons()
        Dim bHabilitar As Boolean

        bHabilitar = False
        ' All four flags must be True. This form's own flag covers a read in progress. The main
        ' form's flags cover its own enable state, an open port and a completed setup.
        If (m_bEnableButtons _
            And frmDemoSyleTia2.m_bEnableButtons _
            And frmDemoSyleTia2.m_bOpenPort _
            And frmDemoSyleTia2.m_bSetUp) Then

            bHabilitar = True

        End If

        cmdGetConfig.Enabled = bHabilitar
        cmdFactoryConfig0.Enabled = bHabilitar
        cmdGetConfigNet.Enabled = bHabilitar
        cmdFactoryConfig1.Enabled = bHabilitar
        cmdApplyConfig.Enabled = bHabilitar
        cmdEnviaCfg_0.Enabled = bHabilitar
        cmdEnviaCfg_1.Enabled = bHabilitar
        cmdEnviaCfg_2.Enabled = bHabilitar
        cmdEnviaCfg_3.Enabled = bHabilitar
        cmdEnviaCfg_4.Enabled = bHabilitar
        cmdEnviaCfg_5.Enabled = bHabilitar
        cmdEnviaCfg_6.Enabled = bHabilitar
        cmdEnviaCfg_7.Enabled = bHabilitar
        cmdEnviaCfg_8.Enabled = bHabilitar
        cmdEnviaCfg_9.Enabled = bHabilitar
        cmdEnviaCfg_10.Enabled = bHabilitar
        cmdEnviaCfg_11.Enabled = bHabilitar
        cmdEnviaCfg_12.Enabled = bHabilitar
        cmdEnviaCfg_13.Enabled = bHabilitar
        cmdEnviaCfg_14.Enabled = bHabilitar
        cmdEnviaCfg_15.Enabled = bHabilitar
        cmdEnviaCfg_16.Enabled = bHabilitar
        cmdEnviaCfg_17.Enabled = bHabilitar
        cmdEnviaCfg_18.Enabled = bHabilitar
        cmdEnviaCfg_19.Enabled = bHabilitar
        cmdEnviaCfg_20.Enabled = bHabilitar
        cmdEnviaCfg_21.Enabled = bHabilitar
        cmdEnviaCfg_22.Enabled = bHabilitar
        cmdEnviaCfg_23.Enabled = bHabilitar
        cmdEnviaCfg_24.Enabled = bHabilitar
        cmdEnviaCfg_25.Enabled = bHabilitar
        cmdEnviaCfg_26.Enabled = bHabilitar
        cmdEnviaCfg_27.Enabled = bHabilitar
        cmdEnviaCfg_28.Enabled = bHabilitar
        cmdEnviaCfg_29.Enabled = bHabilitar
        cmdEnviaCfg_30.Enabled = bHabilitar
        cmdEnviaCfg_31.Enabled = bHabilitar
        cmdEnviaCfg_32.Enabled = bHabilitar
        cmdEnviaCfg_33.Enabled = bHabilitar
        cmdEnviaCfg_34.Enabled = bHabilitar

        ' These lines must stay after the bulk assignments above. Otherwise bHabilitar would enable
        ' them again. General fields 35 to 39 and network fields 4, 10, 11 and 12 stay read-only
        ' in every state and get a pale yellow background.
        cmdEnviaCfg_36.Enabled = False
        cmdEnviaCfg_37.Enabled = False
        cmdEnviaCfg_38.Enabled = False
        cmdEnviaCfg_39.Enabled = False
        eParCfg_35.Enabled = False
        eParCfg_35.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))
        eParCfg_36.Enabled = False
        eParCfg_36.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))
        eParCfg_37.Enabled = False
        eParCfg_37.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))
        eParCfg_38.Enabled = False
        eParCfg_38.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))
        eParCfg_39.Enabled = False
        eParCfg_39.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))

        ' The network page follows the same rule as the general page. The bulk assignment runs
        ' first so that the fixed overrides below it win.
        cmdEnviaCfgNet_1.Enabled = bHabilitar
        cmdEnviaCfgNet_2.Enabled = bHabilitar
        cmdEnviaCfgNet_3.Enabled = bHabilitar
        cmdEnviaCfgNet_4.Enabled = bHabilitar
        cmdEnviaCfgNet_5.Enabled = bHabilitar
        cmdEnviaCfgNet_6.Enabled = bHabilitar
        cmdEnviaCfgNet_7.Enabled = bHabilitar
        cmdEnviaCfgNet_8.Enabled = bHabilitar
        cmdEnviaCfgNet_9.Enabled = bHabilitar
        cmdEnviaCfgNet_10.Enabled = bHabilitar
        cmdEnviaCfgNet_11.Enabled = bHabilitar
        cmdEnviaCfgNet_12.Enabled = bHabilitar
        cmdEnviaCfgNet_13.Enabled = bHabilitar
        cmdEnviaCfgNet_14.Enabled = bHabilitar
        cmdEnviaCfgNet_15.Enabled = bHabilitar
        cmdEnviaCfgNet_16.Enabled = bHabilitar
        cmdEnviaCfgNet_17.Enabled = bHabilitar

        'Canviar OEM Code [4]
        cmdEnviaCfgNet_4.Enabled = False
        eParCfgNet_4.Enabled = False
        eParCfgNet_4.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))

        'Addess[11-10]
        cmdEnviaCfgNet_10.Enabled = False
        eParCfgNet_10.Enabled = False
        eParCfgNet_10.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))
        cmdEnviaCfgNet_11.Enabled = False
        eParCfgNet_11.Enabled = False
        eParCfgNet_11.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))

        'Addess[14-12]
        cmdEnviaCfgNet_12.Enabled = False
        eParCfgNet_12.Enabled = False
        eParCfgNet_12.BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))

    End Sub

    ''' <summary>
    ''' Sends status text to the main form, so messages from both forms appear on one status line.
    ''' </summary>
    Private Sub SetTextStatus(ByRef sTextStatus As String)
        frmDemoSyleTia2.SetTextStatus(sTextStatus)
    End Sub

    ''' <summary>
    ''' True when CByte converts the text, the check that each send button makes first.
    ''' </summary>
    Private Function EsByte(ByVal sTexto As String) As Boolean
        Try
            ' Any exception counts as False. That covers overflow for whole numbers above 255 or
            ' below zero, and an invalid cast for empty or non-numeric text. Fractional text such
            ' as "2.5" is rounded by CByte and counts as valid.
            Dim bValor As Byte = CByte(sTexto)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads 17 network parameters into fields 1 to 17 and keeps the results in pcFila. The text
    ''' boxes are written only after every request has succeeded. On any failure it shows an error,
    ''' turns the buttons back on, closes this form and shows the main form.
    ''' </summary>
    Private Sub cmdLlegirTotNet_Click()
        Dim tData, tData2, tData3 As Byte
        Dim iAddr As Short
        Dim ucParam As Byte
        Dim bRes As Byte
        Dim v(6) As Byte
        Dim pcFila(16) As String

        ' tData2 and tData3 go to GetAddress and then into each BioKSP request as its first two
        ' arguments. BioNET requests take no address.
        Call frmDemoSyleTia2.GetAddress(tData2, tData3)

        ' Turns off every button for the whole read, so the user cannot send a write or start a
        ' second read while this loop is waiting on DoEvents.
        m_bEnableButtons = False
        Call EnableButtons()

        lInfoEquip.Text = "----"

        ' The boxes are cleared first, so a read that fails leaves them empty instead of showing
        ' stale values.
        eParCfgNet_1.Text = ""
        eParCfgNet_2.Text = ""
        eParCfgNet_3.Text = ""
        eParCfgNet_4.Text = ""
        eParCfgNet_5.Text = ""
        eParCfgNet_6.Text = ""
        eParCfgNet_7.Text = ""
        eParCfgNet_8.Text = ""
        eParCfgNet_9.Text = ""
        eParCfgNet_10.Text = ""
        eParCfgNet_11.Text = ""
        eParCfgNet_12.Text = ""
        eParCfgNet_13.Text = ""
        eParCfgNet_14.Text = ""
        eParCfgNet_15.Text = ""
        eParCfgNet_16.Text = ""
        eParCfgNet_17.Text = ""

        For iAddr = 0 To 16
            frmDemoSyleTia2.ucGetConfigNetParam = 0
            ' iAddr 0 to 15 request parameters 1 to 16. The last pass, iAddr 16, would give 17 but
            ' is remapped to 31, so field 17 shows parameter 31.
            ucParam = CByte(iAddr + 1)
            If (ucParam = 17) Then ucParam = 31
            If (frmDemoSyleTia2.m_bUseBioNet = False) Then
                bRes = frmDemoSyleTia2.BioKSP.GetConfigNet _
                            (tData2, _
                             tData3, _
                             ucParam)
            Else
                bRes = frmDemoSyleTia2.BioNET.GetConfigNet(ucParam)
            End If
            ' A nonzero return means the request itself failed. The code jumps to the error path
            ' without waiting for an answer.
            Call SetTextStatus("GetConfigNet[" + Str(ucParam) + "]: " + CStr(bRes))
            If (bRes <> 0) Then GoTo ErrorHand

            ' The main form stores the number of the parameter it received an answer for in
            ' ucGetConfigNetParam, and it is reset to 0 just before each request. Zero therefore
            ' means no answer yet. DoEvents lets that answer be handled while this loop spins, and
            ' Timer1 ticks end the wait once tTimeOut reaches zero.
            tTimeOut = RESP_TIME_OUT
            Do While (frmDemoSyleTia2.ucGetConfigNetParam = 0 And tTimeOut <> 0)
                Call Application.DoEvents()
            Loop
            ' The reply must name the parameter just requested. A timeout leaves the field at 0,
            ' and an answer for another parameter is a mismatch, so both are errors.
            If (frmDemoSyleTia2.ucGetConfigNetParam <> ucParam) Then
                ' A reply of 254 is accepted only for parameters 14, 16 and 31, and is shown as
                ' "--". For example, when ucParam is 16 and the main form stores 254, pcFila(15)
                ' becomes "--". A 254 for any other parameter is a read error.
                If (frmDemoSyleTia2.ucGetConfigNetParam = 254 And (ucParam = 14 Or ucParam = 16 Or ucParam = 31)) Then
                    pcFila(iAddr) = "--"
                Else
                    GoTo ErrorHand
                End If
            Else
                ' The value arrives in sGetConfigNetVal on the main form. RTrim removes trailing
                ' spaces before it is shown.
                pcFila(iAddr) = RTrim(frmDemoSyleTia2.sGetConfigNetVal)
            End If

            ' Pause before the next request. This loop and any Timer1 ticks handled inside
            ' DoEvents both decrement tTimeOut, so the pause lasts at most ESP_ENTRE_PREG passes.
            tTimeOut = ESP_ENTRE_PREG
            Do While (tTimeOut <> 0)
                tTimeOut = tTimeOut - 1
                Call Application.DoEvents()
            Loop
        Next iAddr

        ' Reached only after all 17 reads succeed. pcFila index i goes to field i+1.
        eParCfgNet_1.Text = pcFila(0)
        eParCfgNet_2.Text = pcFila(1)
        eParCfgNet_3.Text = pcFila(2)
        eParCfgNet_4.Text = pcFila(3)
        eParCfgNet_5.Text = pcFila(4)
        eParCfgNet_6.Text = pcFila(5)
        eParCfgNet_7.Text = pcFila(6)
        eParCfgNet_8.Text = pcFila(7)
        eParCfgNet_9.Text = pcFila(8)
        eParCfgNet_10.Text = pcFila(9)
        eParCfgNet_11.Text = pcFila(10)
        eParCfgNet_12.Text = pcFila(11)
        eParCfgNet_13.Text = pcFila(12)
        eParCfgNet_14.Text = pcFila(13)
        eParCfgNet_15.Text = pcFila(14)
        eParCfgNet_16.Text = pcFila(15)
        eParCfgNet_17.Text = pcFila(16)

        ' Buttons come back on only after the fields are filled, which is the reverse of the
        ' general read.
        m_bEnableButtons = True
        Call EnableButtons()

        Exit Sub
' Reached on a failed send, a timeout or an unexpected reply. Buttons are turned back on before
' this form closes, so their state is correct if the form is shown again.
ErrorHand:
        MsgBox("Reading Error!", MsgBoxStyle.Critical, "Network Config Values")
        m_bEnableButtons = True
        Call EnableButtons()
        Me.Close()
        Call frmDemoSyleTia2.Show()
    End Sub

    ''' <summary>
    ''' Reads general parameters 1 to 35 into fields 0 to 34, one request at a time, using the same
    ''' wait-for-reply pattern as the network read. A failure shows an error and turns the buttons
    ''' back on, but unlike the network read it leaves this form open.
    ''' </summary>
    Private Sub cmdLlegirTot_Click()
        Dim iAddr As Short
        Dim bRes As Byte
        Dim tData, tData2, tData3 As Byte
        Dim pcFila(34) As String

        Call frmDemoSyleTia2.GetAddress(tData2, tData3)

        m_bEnableButtons = False
        Call EnableButtons()

        lInfoEquip.Text = "----"

        eParCfg_0.Text = ""
        eParCfg_1.Text = ""
        eParCfg_2.Text = ""
        eParCfg_3.Text = ""
        eParCfg_4.Text = ""
        eParCfg_5.Text = ""
        eParCfg_6.Text = ""
        eParCfg_7.Text = ""
        eParCfg_8.Text = ""
        eParCfg_9.Text = ""
        eParCfg_10.Text = ""
        eParCfg_11.Text = ""
        eParCfg_12.Text = ""
        eParCfg_13.Text = ""
        eParCfg_14.Text = ""
        eParCfg_15.Text = ""
        eParCfg_16.Text = ""
        eParCfg_17.Text = ""
        eParCfg_18.Text = ""
        eParCfg_19.Text = ""
        eParCfg_20.Text = ""
        eParCfg_21.Text = ""
        eParCfg_22.Text = ""
        eParCfg_23.Text = ""
        eParCfg_24.Text = ""
        eParCfg_25.Text = ""
        eParCfg_26.Text = ""
        eParCfg_27.Text = ""
        eParCfg_28.Text = ""
        eParCfg_29.Text = ""
        eParCfg_30.Text = ""
        eParCfg_31.Text = ""
        eParCfg_32.Text = ""
        eParCfg_33.Text = ""
        eParCfg_34.Text = ""

        ' Field iAddr is filled from parameter iAddr+1, the same offset the write buttons use.
        For iAddr = 0 To 34
            ' Reset to 0 before each request, because the wait loop below treats 0 as no answer
            ' yet.
            frmDemoSyleTia2.ucGetConfigParam = 0
            ' These two Ifs test the same Boolean flag, so exactly one request is sent on each
            ' pass.
            If (frmDemoSyleTia2.m_bUseBioNet = False) Then
                bRes = frmDemoSyleTia2.BioKSP.GetConfig _
                            (tData2, _
                             tData3, _
                             CByte(iAddr + 1))
            End If
            If (frmDemoSyleTia2.m_bUseBioNet = True) Then
                bRes = frmDemoSyleTia2.BioNET.GetConfig _
                            (CByte(iAddr + 1))
            End If


            Call SetTextStatus("GetConfig[" + Str(iAddr) + "]: " + CStr(bRes))
            If (bRes <> 0) Then GoTo ErrorHand

            tTimeOut = RESP_TIME_OUT
            Do While (frmDemoSyleTia2.ucGetConfigParam = 0 And tTimeOut <> 0)
                Call Application.DoEvents()
            Loop
            ' There is no 254 exception here. A timeout or an answer for another parameter always
            ' aborts the read.
            If (frmDemoSyleTia2.ucGetConfigParam <> (iAddr + 1)) Then GoTo ErrorHand
            If (iAddr >= 35) Then Exit For
            ' Formats the value as two-digit hex text with an "&H" prefix. For example 10 gives
            ' Hex "A", then "00A", then Right 2 "0A", so the field shows "&H0A". CByte accepts
            ' this prefix, so a value that has been read can be sent back unchanged.
            pcFila(iAddr) = "&H" + LTrim(Strings.Right("00" + Hex(frmDemoSyleTia2.ucGetConfigVal), 2))

            ' The pause between requests works as in the network read.
            tTimeOut = ESP_ENTRE_PREG
            Do While (tTimeOut <> 0)
                tTimeOut = tTimeOut - 1
                Call Application.DoEvents()
            Loop
        Next iAddr

        ' Buttons are turned back on before the fields are filled. Nothing between here and Exit
        ' Sub yields to events, so a click cannot arrive in between.
        m_bEnableButtons = True
        Call EnableButtons()

        eParCfg_0.Text = pcFila(0)
        eParCfg_1.Text = pcFila(1)
        eParCfg_2.Text = pcFila(2)
        eParCfg_3.Text = pcFila(3)
        eParCfg_4.Text = pcFila(4)
        eParCfg_5.Text = pcFila(5)
        eParCfg_6.Text = pcFila(6)
        eParCfg_7.Text = pcFila(7)
        eParCfg_8.Text = pcFila(8)
        eParCfg_9.Text = pcFila(9)
        eParCfg_10.Text = pcFila(10)
        eParCfg_11.Text = pcFila(11)
        eParCfg_12.Text = pcFila(12)
        eParCfg_13.Text = pcFila(13)
        eParCfg_14.Text = pcFila(14)
        eParCfg_15.Text = pcFila(15)
        eParCfg_16.Text = pcFila(16)
        eParCfg_17.Text = pcFila(17)
        eParCfg_18.Text = pcFila(18)
        eParCfg_19.Text = pcFila(19)
        eParCfg_20.Text = pcFila(20)
        eParCfg_21.Text = pcFila(21)
        eParCfg_22.Text = pcFila(22)
        eParCfg_23.Text = pcFila(23)
        eParCfg_24.Text = pcFila(24)
        eParCfg_25.Text = pcFila(25)
        eParCfg_26.Text = pcFila(26)
        eParCfg_27.Text = pcFila(27)
        eParCfg_28.Text = pcFila(28)
        eParCfg_29.Text = pcFila(29)
        eParCfg_30.Text = pcFila(30)
        eParCfg_31.Text = pcFila(31)
        eParCfg_32.Text = pcFila(32)
        eParCfg_33.Text = pcFila(33)
        eParCfg_34.Text = pcFila(34)


        Exit Sub

' The fields cleared at the start stay empty, because pcFila is never copied when the read ends
' here.
ErrorHand:
        MsgBox("Reading Error!", MsgBoxStyle.Critical, "General Config Values")
        m_bEnableButtons = True
        Call EnableButtons()
    End Sub

    ''' <summary>
    ''' The button handler calls the read routine, which takes no event arguments.
    ''' </summary>
    Private Sub cmdGetConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetConfig.Click
        Call cmdLlegirTot_Click()
    End Sub

    ''' <summary>
    ''' Sends FactoryConfig with argument 0 through whichever interface is active. Only the return
    ''' code is shown. Nothing waits for a reply or reads the values again, so the fields keep their
    ''' old text until Get Config is pressed.
    ''' </summary>
    Private Sub cmdFactoryConfig0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFactoryConfig0.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.FactoryConfig _
                    (tData2, _
                     tData3, _
                     CByte(0))
            Call SetTextStatus("FactoryConfig(0): " + CStr(bRes))
        End If
        If (frmDemoSyleTia2.m_bUseBioNet = True) Then
            bRes2 = frmDemoSyleTia2.BioNET.FactoryConfig(CByte(0))
            Call SetTextStatus("FactoryConfig(0): " + CStr(bRes2))
        End If

    End Sub

    ''' <summary>
    ''' Sends ApplyConfig and only reports its return code. It uses If/Else for the interface
    ''' choice, where the factory buttons use two separate Ifs.
    ''' </summary>
    Private Sub cmdApplyConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApplyConfig.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.ApplyConfig _
                    (tData2, _
                     tData3)
            Call SetTextStatus("ApplyConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.ApplyConfig
            Call SetTextStatus("ApplyConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Same as the argument-0 factory button but sends argument 1. The result is only written to
    ''' the status line.
    ''' </summary>
    Private Sub cmdFactoryConfig1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFactoryConfig1.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.FactoryConfig _
                    (tData2, _
                     tData3, _
                     CByte(1))
            Call SetTextStatus("FactoryConfig(1): " + CStr(bRes))
        End If
        If (frmDemoSyleTia2.m_bUseBioNet = True) Then
            bRes2 = frmDemoSyleTia2.BioNET.FactoryConfig(CByte(1))
            Call SetTextStatus("FactoryConfig(1): " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Button handler for the network read, which takes no event arguments.
    ''' </summary>
    Private Sub cmdGetConfigNet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetConfigNet.Click
        Call cmdLlegirTotNet_Click()
    End Sub

    Private Sub cmdEnviaCfg_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_0.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        ' Invalid text exits before GetAddress or any send, with no status message. The user sees
        ' no feedback.
        If Not EsByte(eParCfg_0.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            ' Writes field 0 as parameter 1, the same offset as the read. CByte accepts decimal or
            ' "&H" hex text. Empty text or a value outside 0 to 255 sends nothing.
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(1), _
                     CByte(eParCfg_0.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            ' The BioNET branch sends the same parameter number and value without an address. The
            ' CByte on the text is repeated here after EsByte has already accepted it.
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(1), _
                                                    CByte(eParCfg_0.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 1 goes to parameter 2. Apart from the numbers, each of the write handlers that follow
    ''' has the same shape as the field 0 handler.
    ''' </summary>
    Private Sub cmdEnviaCfg_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_1.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_1.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(2), _
                     CByte(eParCfg_1.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(2), _
                                                    CByte(eParCfg_1.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 2 goes to parameter 3. A value of "&amp;HFF" or "255" sends 255.
    ''' </summary>
    Private Sub cmdEnviaCfg_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_2.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_2.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(3), _
                     CByte(eParCfg_2.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(3), _
                                                    CByte(eParCfg_2.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 3 goes to parameter 4.
    ''' </summary>
    Private Sub cmdEnviaCfg_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_3.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_3.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(4), _
                     CByte(eParCfg_3.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(4), _
                                                    CByte(eParCfg_3.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 4 goes to parameter 5.
    ''' </summary>
    Private Sub cmdEnviaCfg_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_4.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_4.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(5), _
                     CByte(eParCfg_4.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(5), _
                                                    CByte(eParCfg_4.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 5 goes to parameter 6.
    ''' </summary>
    Private Sub cmdEnviaCfg_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_5.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_5.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(6), _
                     CByte(eParCfg_5.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(6), _
                                                    CByte(eParCfg_5.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 6 goes to parameter 7.
    ''' </summary>
    Private Sub cmdEnviaCfg_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_6.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_6.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(7), _
                     CByte(eParCfg_6.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(7), _
                                                    CByte(eParCfg_6.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 7 goes to parameter 8.
    ''' </summary>
    Private Sub cmdEnviaCfg_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_7.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_7.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(8), _
                     CByte(eParCfg_7.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(8), _
                                                    CByte(eParCfg_7.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 8 goes to parameter 9.
    ''' </summary>
    Private Sub cmdEnviaCfg_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_8.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_8.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(9), _
                     CByte(eParCfg_8.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(9), _
                                                    CByte(eParCfg_8.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

    ''' <summary>
    ''' Field 9 goes to parameter 10. As in every write handler, the return code is only shown, and
    ''' nothing reads the value back to confirm it.
    ''' </summary>
    Private Sub cmdEnviaCfg_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_9.Click
        Dim bRes As Byte
        Dim tData2, tData3 As Byte
        Dim bRes2 As Byte
        If Not EsByte(eParCfg_9.Text) Then Exit Sub
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            Call frmDemoSyleTia2.GetAddress(tData2, tData3)
            bRes = frmDemoSyleTia2.BioKSP.SetConfig _
                    (tData2, _
                     tData3, _
                     CByte(10), _
                     CByte(eParCfg_9.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes))
        Else
            bRes2 = frmDemoSyleTia2.BioNET.SetConfig(CByte(10), _
                                                    CByte(eParCfg_9.Text))
            Call SetTextStatus("SetConfig: " + CStr(bRes2))
        End If
    End Sub

End Class
