' Drives a fingerprint terminal from the demo form's buttons for user credentials, operational
' settings, the time-and-attendance log, terminal users and captured templates. Every handler
' first checks m_bUseBioNet: when it is False, the call goes to BioKSP with the id and device that
' GetAddress supplies; when it is True, the same call goes to BioNET with no address. Most results
' are a Byte code shown through SetTextStatus. The two captured templates live in the shared
' fields m_sHuellaBio1 and m_sHuellaBio2: the capture handlers clear or fill them, and the
' handlers for adding, matching and enrolling read them. Saving options sends three writes in a
' fixed order and waits on the shared m_bResFIM44 flag after each one.
Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form


    'Menu Credenciales [16]
#Region "Credenciales"

    Private Sub cmdReadOp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadOp.Click
        Dim err As Byte
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            m_iResFIM45 = 1 'Poner a 1 para saber cuando ha llegado la respuesta del evento
            ' The option read is sent as the FIMFF command with a fixed payload. The Byte code in
            ' err only reports the send; the device's answer arrives later through m_iResFIM45.
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIMFF", "000000450000000100000000")
            SetTextStatus("OutputUART: " & err)
        Else
            m_iResFIM45 = 1 'Poner a 1 para saber cuando ha llegado la respuesta del evento
            ' This is the same request over BioNET, which needs no id or device.
            err = BioNET.OutputUART(1, "FIMFF", "000000450000000100000000")
            SetTextStatus("OutputUART: " & err)
        End If
    End Sub

    'Sending Latency - [0](Latente para Autorizar - Basura al Desautorizar), [1](Latente para Desautorizar - Nada al Autorizar)
    'Sending adaptive - [0](No) - [1](Sí)
    Private Sub cmdWriteOp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWriteOp.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        Dim csValue As String
        Dim bNumAdaptive As Byte
        ' The conversion runs before anything is sent, so a bad adaptive number leaves the
        ' device's options untouched.
        Try
            bNumAdaptive = CByte(txtNumAdaptive.Text)
        Catch ex As InvalidCastException
            GoTo Mal
        Catch ex As OverflowException
            GoTo Mal
        End Try
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)

            'Latency
            csValue = "000000440000000100000000"
            If chOpLatent.Checked Then
                csValue = "000000440000000100000001"
            End If
            ' The flag is cleared before each write so that an acknowledgement left over from the
            ' previous step cannot end the wait below early.
            m_bResFIM44 = False
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIMFF", csValue)
            SetTextStatus("OutputUART: " & err)
            ' The wait below ends only when m_bResFIM44 turns True or tTimeOut reaches 0. Nothing
            ' inside the loop changes either one, so they must be changed by code outside this
            ' method, which DoEvents lets run while the loop spins.
            tTimeOut = 10
            Do Until (m_bResFIM44 = True) Or (tTimeOut = 0)
                Application.DoEvents()
            Loop
            ' If the latency write gets no acknowledgement, the two later writes are skipped and
            ' the error message is shown.
            If Not m_bResFIM44 Then GoTo Mal
            'Adaptive
            csValue = "000000440000000200000000"
            If chOpAdaptive.Checked Then
                csValue = "000000440000000200000001"
            End If
            m_bResFIM44 = False
            ' The adaptive write is sent only after the latency write has been acknowledged.
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIMFF", csValue)
            SetTextStatus("OutputUART: " & err)
            tTimeOut = 10
            Do Until m_bResFIM44 Or (tTimeOut = 0)
                Application.DoEvents()
            Loop
            If Not m_bResFIM44 Then GoTo Mal
            'Adaptive Number
            csValue = "0000004400000008000000"
            ' The adaptive number was converted before any write, so an empty or non-numeric box
            ' or a value outside 0 to 255 reaches the error message with nothing sent.
            csValue = csValue + Byte2Hex(bNumAdaptive)
            m_bResFIM44 = False
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIMFF", csValue)
            SetTextStatus("OutputUART: " & err)
            tTimeOut = 10
            Do Until m_bResFIM44 Or (tTimeOut = 0)
                Application.DoEvents()
            Loop
            ' An acknowledged final write jumps past the error message. A timeout here falls
            ' through into Mal, the same as an earlier failure.
            If m_bResFIM44 Then GoTo Bien
        Else
            'Latency
            csValue = "000000440000000100000000"
            If chOpLatent.Checked Then
                csValue = "000000440000000100000001"
            End If
            ' The BioNET branch repeats the three writes in the same order, with the same flag
            ' handshake and the same stop on the first missing acknowledgement.
            m_bResFIM44 = False
            err = BioNET.OutputUART(1, "FIMFF", csValue)
            SetTextStatus("OutputUART: " & err)
            tTimeOut = 10
            Do Until (m_bResFIM44 = True) Or (tTimeOut = 0)
                Application.DoEvents()
            Loop
            If Not m_bResFIM44 Then GoTo Mal
            'Adaptive
            csValue = "000000440000000200000000"
            If chOpAdaptive.Checked Then
                csValue = "000000440000000200000001"
            End If
            m_bResFIM44 = False
            err = BioNET.OutputUART(1, "FIMFF", csValue)
            SetTextStatus("OutputUART: " & err)
            tTimeOut = 10
            Do Until m_bResFIM44 Or (tTimeOut = 0)
                Application.DoEvents()
            Loop
            If Not m_bResFIM44 Then GoTo Mal
            'Adaptive Number
            csValue = "0000004400000008000000"
            csValue = csValue + Byte2Hex(bNumAdaptive)
            m_bResFIM44 = False
            err = BioNET.OutputUART(1, "FIMFF", csValue)
            SetTextStatus("OutputUART: " & err)
            tTimeOut = 10
            Do Until m_bResFIM44 Or (tTimeOut = 0)
                Application.DoEvents()
            Loop
            If m_bResFIM44 Then GoTo Bien
        End If
' Mal is reached by a GoTo from a failed conversion or a missing acknowledgement, or by falling
' through after the last write times out.
Mal:
        MsgBox("Error on saving options", vbCritical, "Saving Options")
Bien:
    End Sub

    Private Sub cmdGetTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetTemplate.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        ' When a full pair of templates is already stored, both are cleared so the new capture
        ' starts a fresh pair. When only one is set, it is kept.
        If m_sHuellaBio1 <> "" And m_sHuellaBio2 <> "" Then
            m_sHuellaBio1 = ""
            m_sHuellaBio2 = ""
            EnableButtons()
        End If
        ' The flag is set before the FIM16 request goes out, whichever transport is used.
        m_bGetQuality = True
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIM16", "")
        Else
            err = BioNET.OutputUART(1, "FIM16", "")
        End If
        SetTextStatus("OutputUART: " & err)
    End Sub

    Private Sub cmdAddBio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddBio.Click
        ' Adding needs both templates. With either one empty, nothing is added, but the database
        ' information is still refreshed.
        If m_sHuellaBio1 <> "" And m_sHuellaBio2 <> "" Then
            Dim uUserID As Short
            ' Non-numeric text or a value outside -32768 to 32767 adds nothing.
            If Short.TryParse(txtUserId.Text, uUserID) AndAlso NSDK_AddBio(uUserID, m_sHuellaBio1, m_sHuellaBio2) = 1 Then
                ' On success the id box moves to the next id as four digits: 41 becomes 42, then
                ' "000042", and the last four characters give "0042". The sum is an Integer, so
                ' 32767 gives 32768, which is shown as "2768".
                txtUserId.Text = Strings.Right("0000" + CStr(uUserID + 1), 4)
                MsgBox("User added to nSearch DB with sucess!!", vbInformation, "AddBio")
            End If
        End If
        ' This refresh runs after every click, whether or not a user was added.
        ActInfoDB()
    End Sub

#End Region


    'Menu Operational Information [17]
#Region "Operational Information"

    Private Sub OF_cmdLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdLock.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' True is passed to lock the terminal. The unlock handler below is identical except
            ' that it passes False.
            err = BioKSP.LockTerminal(m_sId, m_sDevice, True)
            SetTextStatus("LockTerminal[True]:" & err)
        Else
            err = BioNET.LockTerminal(True)
            SetTextStatus("LockTerminal[True]:" & err)
        End If
    End Sub

    Private Sub OF_cmdUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdUnLock.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.LockTerminal(m_sId, m_sDevice, False)
            SetTextStatus("LockTerminal[False]: " & err)
        Else
            err = BioNET.LockTerminal(False)
            SetTextStatus("LockTerminal[False]: " & err)
        End If
    End Sub

    Private Sub OF_cmdSetOfflineModeN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdSetOfflineModeN.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' False and True select the two offline modes. This handler and the next one differ
            ' only in that argument and in the status text.
            err = BioKSP.SetOfflineMode(m_sId, m_sDevice, False)
        Else
            err = BioNET.SetOfflineMode(False)
        End If
        SetTextStatus("SetOfflineMode[False]: " & err)
    End Sub

    Private Sub OF_cmdSetOfflineModeF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdSetOfflineModeF.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.SetOfflineMode(m_sId, m_sDevice, True)
        Else
            err = BioNET.SetOfflineMode(True)
        End If
        SetTextStatus("SetOfflineMode[True]: " & err)
    End Sub

    Private Sub OF_cmdAccessValidation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdAccessValidation.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim m_iValue As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' Each checked option makes its own call and stores its result in m_iValue, so the
            ' status shows the last call made. With no option checked, nothing is sent and the
            ' status shows 0.
            If OF_OptVal1.Checked Then m_iValue = BioKSP.AccessValidation(m_sId, m_sDevice, 0)
            If OF_OptVal2.Checked Then m_iValue = BioKSP.AccessValidation(m_sId, m_sDevice, 1)
            If OF_OptVal3.Checked Then m_iValue = BioKSP.AccessValidation(m_sId, m_sDevice, 255) 'FF
        Else
            If OF_OptVal1.Checked Then m_iValue = BioNET.AccessValidation(0)
            If OF_OptVal2.Checked Then m_iValue = BioNET.AccessValidation(1)
            If OF_OptVal3.Checked Then m_iValue = BioNET.AccessValidation(255) 'FF
        End If
        SetTextStatus("AccessValidation: " & m_iValue)
    End Sub


    Private Sub OF_cmd_FWVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmd_FWVersion.Click
        Dim m_sComando As String = ""
        Dim m_sDatos As String = ""
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        ' The HV protocol box wins over the HD box. With neither checked, m_sComando stays empty,
        ' nothing is sent and the status is not updated.
        If OF_chkProHV.Checked Then
            m_sComando = "FIM04"
            m_sDatos = ""
        ElseIf OF_chkProHD.Checked Then
            m_sComando = "05"
            m_sDatos = ""
        End If
        If m_sComando <> "" Then
            If Not m_bUseBioNet Then
                GetAddress(m_sId, m_sDevice)
                err = BioKSP.OutputUART(m_sId, m_sDevice, 1, m_sComando, m_sDatos)
            Else
                err = BioNET.OutputUART(1, m_sComando, m_sDatos)
            End If
            SetTextStatus("OutputUART[1," & m_sComando & "," & m_sDatos & "]: " & err)
        End If
    End Sub


    Private Sub OF_cmdGetMinutiae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdGetMinutiae.Click
        Dim m_sComando As String = ""
        Dim m_sDatos As String = ""
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        ' Both templates are cleared before the request, even when neither protocol box is checked
        ' and nothing is sent.
        m_sHuellaBio1 = ""
        m_sHuellaBio2 = ""
        EnableButtons()
        If OF_chkProHV.Checked Then
            m_sComando = "FIM16"
            m_sDatos = ""
        ElseIf OF_chkProHD.Checked Then
            ' The HD protocol uses the command "40" with data "1E" in place of FIM16.
            m_sComando = "40"
            m_sDatos = "1E"
        End If
        If m_sComando <> "" Then
            If Not m_bUseBioNet Then
                GetAddress(m_sId, m_sDevice)
                err = BioKSP.OutputUART(m_sId, m_sDevice, 1, m_sComando, m_sDatos)
            Else
                err = BioNET.OutputUART(1, m_sComando, m_sDatos)
            End If
            SetTextStatus("OutputUART[1," & m_sComando & "," & m_sDatos & "]: " & err)
        End If
    End Sub


    Private Sub OF_cmdInstantMatching_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdInstantMatching.Click
        Dim m_sComando As String = ""
        Dim m_sDatos As String = ""
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If OF_chkProHV.Checked Then
            m_sComando = "FIM15"
            ' The first stored template is sent as the data. If it is empty, the command goes out
            ' with empty data. The status line repeats the whole template text.
            m_sDatos = m_sHuellaBio1
        ElseIf OF_chkProHD.Checked Then
            m_sComando = "D0"
            m_sDatos = m_sHuellaBio1
        End If
        If m_sComando <> "" Then
            If Not m_bUseBioNet Then
                GetAddress(m_sId, m_sDevice)
                err = BioKSP.OutputUART(m_sId, m_sDevice, 1, m_sComando, m_sDatos)
            Else
                err = BioNET.OutputUART(1, m_sComando, m_sDatos)
            End If
            SetTextStatus("OutputUART[1," & m_sComando & "," & m_sDatos & "]: " & err)
        End If
    End Sub

    Private Sub OF_cmdOutputUART_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdOutputUART.Click
        Dim m_sComando As String = ""
        Dim m_sDatos As String = ""
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        ' The two strings sent below are whatever they hold after Text2Send has been given the raw
        ' text from OF_txtOutputFP.
        Text2Send((OF_txtOutputFP.Text), m_sComando, m_sDatos)
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' Val reads only the leading number in the UART box, so "2x" gives 2 and "abc" gives
            ' 0. CByte then rounds fractions to even (1.5 becomes 2) and throws on values outside
            ' 0 to 255, which nothing here catches.
            err = BioKSP.OutputUART(m_sId, m_sDevice, CByte(Val(OF_txtUART.Text)), m_sComando, m_sDatos)
        Else
            err = BioNET.OutputUART(CByte(Val(OF_txtUART.Text)), m_sComando, m_sDatos)
        End If
        ' This handler writes the status box directly instead of calling SetTextStatus, and it
        ' shows the UART number as typed.
        txtStatus.Text = "OutputUART[" & OF_txtUART.Text & "," & m_sComando & "," & m_sDatos & "]: " & err
    End Sub

    Private Sub OF_CmdGetTimeHV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_CmdGetTimeHV.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' FIM66 is sent with no data. The clock is set with FIM65 in the next handler.
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIM66", "")
        Else
            err = BioNET.OutputUART(1, "FIM66", "")
        End If
        SetTextStatus("OutputUART[1,FIM66]: " & err)
    End Sub

    Private Sub OF_CmdSetTimeHV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_CmdSetTimeHV.Click
        ' The time payload is built when the button is clicked, before the address is looked up.
        Dim m_sDatos As String = GetTimeInfo2FIM()
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIM65", m_sDatos)
        Else
            err = BioNET.OutputUART(1, "FIM65", m_sDatos)
        End If
        SetTextStatus("OutputUART[1,FIM65]: " & err)
    End Sub

    Private Sub OF_cmdGetTALogCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdGetTALogCount.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' The Byte code returned by the call is the value shown in the status.
            err = BioKSP.GetTALogCount(m_sId, m_sDevice)
        Else
            err = BioNET.GetTALogCount()
        End If
        SetTextStatus("GetTALogCount: " & err)
    End Sub

    Private Sub OF_CmdDelAllTALog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_CmdDelAllTALog.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' Deletes every log entry in one call, with no confirmation.
            err = BioKSP.DelAllTALog(m_sId, m_sDevice)
        Else
            err = BioNET.DelAllTALog()
        End If
        SetTextStatus("DelAllTALog: " & err)
    End Sub

    Private Sub OF_cmdGetTALog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdGetTALog.Click
        Dim m_iIndexD As Byte
        Dim m_iIndexH As Byte
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        ' Both index boxes go through the same Val and CByte conversion: an empty box gives 0, and
        ' a value above 255 throws before anything is sent.
        m_iIndexD = CByte(Val(OF_txtTALog1.Text))
        m_iIndexH = CByte(Val(OF_txtTALog2.Text))
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.GetTALog(m_sId, m_sDevice, m_iIndexD, m_iIndexH)
        Else
            err = BioNET.GetTALog(m_iIndexD, m_iIndexH)
        End If
        SetTextStatus("GetTALog: " & err)
    End Sub

    Private Sub OF_cUserChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cUserChk.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' The user id text is passed as typed, with no parsing. UserAdd and UserDel below do
            ' the same.
            err = BioKSP.UserChk(m_sId, m_sDevice, OF_tUserId.Text)
        Else
            err = BioNET.UserChk(OF_tUserId.Text)
        End If
        SetTextStatus("UserChk:" & err)
    End Sub

    Private Sub OF_cUserAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cUserAdd.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.UserAdd(m_sId, m_sDevice, OF_tUserId.Text)
        Else
            err = BioNET.UserAdd(OF_tUserId.Text)
        End If
        SetTextStatus("UserAdd" & err)
    End Sub

    Private Sub OF_cUserDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cUserDel.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.UserDel(m_sId, m_sDevice, OF_tUserId.Text)
        Else
            err = BioNET.UserDel(OF_tUserId.Text)
        End If
        SetTextStatus("UserDel:" & err)
    End Sub

    Private Sub OF_cUserNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cUserNum.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.UserNum(m_sId, m_sDevice)
        Else
            err = BioNET.UserNum()
        End If
        SetTextStatus("UserNum:" & err)
    End Sub

    Private Sub OF_cUserGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cUserGet.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' The argument is always 1, whatever is in the user id box.
            err = BioKSP.UserGet(m_sId, m_sDevice, 1)
        Else
            err = BioNET.UserGet(1)
        End If
        SetTextStatus("UserGet:" & err)
    End Sub

    Private Sub OF_cUserDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cUserDelAll.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.UserDelAll(m_sId, m_sDevice)
        Else
            err = BioNET.UserDelAll()
        End If
        SetTextStatus("UserDelAll:" & err)
    End Sub

#End Region

    'Menu Gateway - Hamster-HV [20]
#Region "Hamster"

    Private Sub OF_cmdGetHamster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdGetHamster.Click
        Dim iErr As Integer
        ' The two objects are filled by NSDK_GetHuellaHV. On success each one is then cast to a
        ' byte array.
        Dim mTemplate1 As Object = ""
        Dim mTemplate2 As Object = ""
        Dim bMinBio1(403) As Byte
        Dim bMinBio2(403) As Byte
        Dim iCont As Short
        iErr = NSDK_GetHuellaHV(mTemplate1, mTemplate2)
        ' On a nonzero result nothing changes: the templates, the buttons and the status are all
        ' left as they were.
        If iErr = 0 Then
            m_sHuellaBio1 = ""
            m_sHuellaBio2 = ""
            ' Both templates are cleared first, so if either returned template has an empty first
            ' element, the stored pair stays empty and the message is shown.
            If mTemplate1(0).ToString <> "" And mTemplate2(0).ToString <> "" Then
                bMinBio1 = CType(mTemplate1, Byte())
                bMinBio2 = CType(mTemplate2, Byte())
                ' Each of the 404 bytes, indexes 0 through 403, is appended as hex, which builds
                ' the text form that the other handlers send.
                For iCont = 0 To 403
                    m_sHuellaBio1 += Byte2StrHex(bMinBio1(iCont))
                Next
                For iCont = 0 To 403
                    m_sHuellaBio2 += Byte2StrHex(bMinBio2(iCont))
                Next
            Else
                MsgBox(GetMis(240), vbCritical, "cmdGetHamster")
            End If
            ' This runs after both outcomes, so the buttons reflect the refilled or emptied
            ' templates.
            EnableButtons()
        End If
    End Sub

#End Region

    Private Sub cmdConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfig.Click
        Dim o As New frmDemoConfig()
        ' The dialog is modal, so the main form waits until it closes.
        o.ShowDialog()
    End Sub

    Private Sub OF_cmdSetUpKBio2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdSetUpKBio2.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' When the edit box still holds the current address, an empty string is passed instead
            ' of the address text.
            If sIPAddress = cEditKSP.Text Then
                err = BioKSP.SetUpKBio2(m_sId, m_sDevice, 1, "")
            Else
                err = BioKSP.SetUpKBio2(m_sId, m_sDevice, 1, cEditKSP.Text)
            End If
        Else
            err = BioNET.SetUpKBio2(1)
        End If
        ' The hardware type is recorded whatever result err holds.
        m_iTipHard = TIP_KBIO2_OF
        SetTextStatus("SetUpKBIO2[1]: " & err)
    End Sub

    Private Sub cmdSetUpKBio2On_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetUpKBio2On.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            If sIPAddress = cEditKSP.Text Then
                err = BioKSP.SetUpKBio2(m_sId, m_sDevice, 0, "")
            Else
                err = BioKSP.SetUpKBio2(m_sId, m_sDevice, 0, cEditKSP.Text)
            End If
        Else
            err = BioNET.SetUpKBio2(0)
        End If
        ' The online setup passes 0, records TIP_KBIO2_ON and then reinitialises the KBio2
        ' messages. The offline setup above passes 1 and does neither of the last two steps.
        m_iTipHard = TIP_KBIO2_ON
        IniMisKBio2()
        SetTextStatus("SetUpKBIO2[0]: " & err)
    End Sub

    Private Sub OF_cmdGetKBio1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdGetKBio1.Click
        ' The first capture button clears both templates, and the second clears only
        ' m_sHuellaBio2. Both then send the same capture request.
        m_sHuellaBio1 = ""
        m_sHuellaBio2 = ""
        OF_cmdGetKBio_Click()
    End Sub

    Private Sub OF_cmdGetKBio2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdGetKBio2.Click
        m_sHuellaBio2 = ""
        OF_cmdGetKBio_Click()
    End Sub

    ''' <summary>
    ''' The command is chosen as in OF_cmdGetMinutiae_Click: FIM16 for HV, "40" with "1E" for HD,
    ''' and nothing for neither. Here the status is updated only when a command is actually sent.
    ''' </summary>
    Private Sub OF_cmdGetKBio_Click()
        Dim m_sComando As String
        Dim m_sDatos As String
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            m_sComando = ""
            m_sDatos = ""
            GetAddress(m_sId, m_sDevice)
            If OF_chkProHV.Checked Then
                m_sComando = "FIM16"
                m_sDatos = ""
            ElseIf OF_chkProHD.Checked Then
                m_sComando = "40"
                m_sDatos = "1E"
            End If
            If m_sComando <> "" Then
                err = BioKSP.OutputUART(m_sId, m_sDevice, 1, m_sComando, m_sDatos)
                SetTextStatus("OutputUART[1," & m_sComando & "," & m_sDatos & "]: " & err)
            End If
        Else
            Dim m_sComandoC As String = ""
            Dim m_sDatosC As String = ""
            If OF_chkProHV.Checked Then
                m_sComandoC = "FIM16"
                m_sDatosC = ""
            ElseIf OF_chkProHD.Checked Then
                m_sComandoC = "40"
                m_sDatosC = ("1E")
            End If
            If m_sComandoC <> "" Then
                err = BioNET.OutputUART(1, m_sComandoC, m_sDatosC)
                SetTextStatus("OutputUART[1," & m_sComandoC & "," & m_sDatosC & "]: " & err)
            End If
        End If
    End Sub

#Region "Credenciales"


    Private Sub OF_cFPUserAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cFPUserAdd.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        ' The FIM35 payload is built in this order: the function code, the id as hex with a "00"
        ' terminator, a fixed 32-character field, the first template, the second template and the
        ' current time data.
        Dim m_sFun As String = "00"
        Dim m_sID2 As String
        Dim m_sPref As String
        Dim m_sDatos As String
        m_sID2 = StrByte2StrHex(OF_tFPUserId.Text) & "00"
        m_sPref = "30303030303030303030303030303000"
        m_sDatos = GetTimeInfo2FIM()
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' Empty templates are not checked for, so the command is still sent without template
            ' data.
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIM35", m_sFun & m_sID2 & m_sPref & m_sHuellaBio1 & m_sHuellaBio2 & m_sDatos)
        Else
            err = BioNET.OutputUART(1, "FIM35", m_sFun & m_sID2 & m_sPref & m_sHuellaBio1 & m_sHuellaBio2 & m_sDatos)
        End If
        SetTextStatus("OutputUART[1,FIM35]: " & err)
    End Sub


    Private Sub OF_cFPUserGetList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cFPUserGetList.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            ' The list request sends a fixed data value. The delete-all command FIM23 below uses
            ' the same value.
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIM30", "00000001")
        Else
            err = BioNET.OutputUART(1, "FIM30", "00000001")
        End If
        SetTextStatus("OutputUART[1,FIM30]: " & err)
    End Sub

    Private Sub OF_cFPUserDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cFPUserDel.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        Dim m_sID2 As String
        ' The id is encoded exactly as in the FIM35 add, so the text given must match the one used
        ' when the user was added.
        m_sID2 = StrByte2StrHex(OF_tFPUserId.Text) & "00"
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIM22", m_sID2)
        Else
            err = BioNET.OutputUART(1, "FIM22", m_sID2)
        End If
        SetTextStatus("OutputUART[1,FIM22]: " & err)
    End Sub

    Private Sub OF_cFPUserDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cFPUserDelAll.Click
        Dim m_sId As Byte
        Dim m_sDevice As Byte
        Dim err As Byte
        If Not m_bUseBioNet Then
            GetAddress(m_sId, m_sDevice)
            err = BioKSP.OutputUART(m_sId, m_sDevice, 1, "FIM23", "00000001")
        Else
            err = BioNET.OutputUART(1, "FIM23", "00000001")
        End If
        SetTextStatus("OutputUART[1,FIM23]: " & err)
    End Sub

#End Region


End Class
