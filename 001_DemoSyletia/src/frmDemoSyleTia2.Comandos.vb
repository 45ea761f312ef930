' Button and timer handlers that send commands to a reader terminal and manage a fingerprint
' database. Each terminal command goes to BioKSP with a two-byte node address from GetAddress, or
' to BioNET with no address, as m_bUseBioNet selects at the time of the click; the returned byte
' is then shown as status text. Raw UART commands are built from whichever sensor checkbox is
' ticked, and m_sHuellaBio0 links the minutiae request to the instant-matching command. Database
' handlers call the NSDK_ routines and refresh the view with ActInfoDB. Option Strict Off lets the
' Double results of Val pass straight into the device calls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports KNet
Imports NITGEN.SDK.NBioBSP
Partial Public Class frmDemoSyleTia2
	Inherits System.Windows.Forms.Form
#Region "Seccion Declarar variables, formas y constantes"
	
	
#End Region 
	
	
#Region "Applications - Syletia"
	
	''' <summary>
	''' Captions and the tooltip come from GetMis at fixed indices 230 to 234, so changing those
	''' message entries changes these texts.
	''' </summary>
	Public Sub IniMisKBio2()
		cLabel_3.Text = GetMis( 230)
		cFrame_3.Text = GetMis( 231)
		cmdUserIdentifySyleTia2.Text = GetMis( 232)
		m_oToolTip.SetToolTip(cmdUserIdentifySyleTia2, GetMis( 233))
		
		chkModoAuto.Text = GetMis( 234)
	End Sub
	''' <summary>
	''' Status is cleared through SetTextStatus rather than directly, so whatever that method does
	''' besides setting text also runs here.
	''' </summary>
	Private Sub cmdClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClean.Click
		txtEvent.Text = ""
		SetTextStatus("")
		txtStatusHamster.Text = ""
	End Sub
	''' <summary>
	''' Template for most handlers below: GetAddress fills bAdd0 and bAdd1 only on the BioKSP path,
	''' because BioNET calls take no address; the result byte is shown in decimal through CStr.
	''' </summary>
	Private Sub cmdTestNodeLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestNodeLink.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.TestNodeLink(bAdd0, bAdd1)
		Else
			iRet = BioNET.TestNodeLink()
		End If
		SetTextStatus("TestNodeLink: " & CStr(iRet))
	End Sub
	Private Sub cmdHotReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHotReset.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.HotReset(bAdd0, bAdd1)
		Else
			iRet = BioNET.HotReset()
		End If
		SetTextStatus("HotReset: " & CStr(iRet))
	End Sub
	''' <summary>
	''' chkCompletVersion chooses between GetFirmwareVersion and GetFirmwareVersion3 on both paths,
	''' and the status label names the call that was actually made.
	''' </summary>
	Private Sub cmdGetFrwVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetFrwVersion.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			If chkCompletVersion.CheckState <> System.Windows.Forms.CheckState.Checked Then
				iRet = BioKSP.GetFirmwareVersion(bAdd0, bAdd1)
				SetTextStatus("GetFirmwareVersion: " & CStr(iRet))
			Else
				iRet = BioKSP.GetFirmwareVersion3(bAdd0, bAdd1)
				SetTextStatus("GetFirmwareVersion3: " & CStr(iRet))
			End If
		Else
			If chkCompletVersion.CheckState <> System.Windows.Forms.CheckState.Checked Then
				iRet = BioNET.GetFirmwareVersion()
				SetTextStatus("GetFirmwareVersion: " & CStr(iRet))
			Else
				iRet = BioNET.GetFirmwareVersion3()
				SetTextStatus("GetFirmwareVersion3: " & CStr(iRet))
			End If
		End If
	End Sub
	''' <summary>
	''' cmdActivate0 to cmdActivate3 differ only in the output number, 0 to 3; the second argument
	''' is fixed at 2 for all four.
	''' </summary>
	Private Sub cmdActivate0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate0.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ActivateDigitalOutput(bAdd0, bAdd1, 0, 2)
		Else
			iRet = BioNET.ActivateDigitalOutput(0, 2)
		End If
		SetTextStatus("ActivateDigitalOutput: " & CStr(iRet))
	End Sub
	Private Sub cmdActivate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate1.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ActivateDigitalOutput(bAdd0, bAdd1, 1, 2)
		Else
			iRet = BioNET.ActivateDigitalOutput(1, 2)
		End If
		SetTextStatus("ActivateDigitalOutput: " & CStr(iRet))
	End Sub
	Private Sub cmdActivate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate2.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ActivateDigitalOutput(bAdd0, bAdd1, 2, 2)
		Else
			iRet = BioNET.ActivateDigitalOutput(2, 2)
		End If
		SetTextStatus("ActivateDigitalOutput: " & CStr(iRet))
	End Sub
	Private Sub cmdActivate3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivate3.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ActivateDigitalOutput(bAdd0, bAdd1, 3, 2)
		Else
			iRet = BioNET.ActivateDigitalOutput(3, 2)
		End If
		SetTextStatus("ActivateDigitalOutput: " & CStr(iRet))
	End Sub
	''' <summary>
	''' Fixed relay 0 with argument 10; cmdActivateRelay below takes both values from text boxes
	''' instead.
	''' </summary>
	Private Sub cmdActivateRele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateRele.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ActivateRelay(bAdd0, bAdd1, 0, 10)
		Else
			iRet = BioNET.ActivateRelay(0, 10)
		End If
		SetTextStatus("ActivateRelay: " & CStr(iRet))
	End Sub
	Private Sub cmdTxDigitalInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTxDigitalInput.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.TxDigitalInput(bAdd0, bAdd1)
		Else
			iRet = BioNET.TxDigitalInput()
		End If
		SetTextStatus("TxDigitalInput: " & CStr(iRet))
	End Sub
	Private Sub cmdActivateRelay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateRelay.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			' Val reads only the leading number, so "12abc" gives 12 and an empty or non-numeric
			' box gives 0; the Double is converted implicitly to each parameter type.
			iRet = BioKSP.ActivateRelay(bAdd0, bAdd1, VB.Val(txtRelNum.Text), VB.Val(txtRelTime.Text))
		Else
			iRet = BioNET.ActivateRelay(VB.Val(txtRelNum.Text), VB.Val(txtRelTime.Text))
		End If
		SetTextStatus("ActivateRelay: " & CStr(iRet))
	End Sub
	Private Sub cmdSwitchRelayOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchRelayOn.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			' Relay number comes from txtRelNum; the on or off state is fixed by which button was
			' clicked.
			iRet = BioKSP.SwitchRelay(bAdd0, bAdd1, VB.Val(txtRelNum.Text), True)
		Else
			iRet = BioNET.SwitchRelay(VB.Val(txtRelNum.Text), True)
		End If
		SetTextStatus("SwitchRelay[True]: " & CStr(iRet))
	End Sub
	Private Sub cmdSwitchRelayOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchRelayOff.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.SwitchRelay(bAdd0, bAdd1, VB.Val(txtRelNum.Text), False)
		Else
			iRet = BioNET.SwitchRelay(VB.Val(txtRelNum.Text), False)
		End If
		SetTextStatus("SwitchRelay[False]: " & CStr(iRet))
	End Sub
	Private Sub cmdClrDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClrDisplay.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ClearDisplay(bAdd0, bAdd1)
		Else
			iRet = BioNET.ClearDisplay()
		End If
		SetTextStatus("ClearDisplay: " & CStr(iRet))
	End Sub
	Private Sub cmdWrDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrDisplay.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		Dim bLine1 As String
		Dim bLine2 As String
		bLine1 = StringLen20(txtDisplayLine1.Text)
		bLine2 = StringLen20(txtDisplayLine2.Text)
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.WriteDisplay(bAdd0, bAdd1, bLine1 & bLine2)
		Else
			iRet = BioNET.WriteDisplay(bLine1 & bLine2)
		End If
		SetTextStatus("WriteDisplay: " & CStr(iRet))
	End Sub
	Private Sub cmdWrDisplay2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrDisplay2.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		Dim bLine1 As String
		Dim bLine2 As String
		bLine1 = StringLen20(txtDisplayLine1.Text)
		bLine2 = StringLen20(txtDisplayLine2.Text)
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			' WriteDisplay2 takes two extra arguments, here 50 and 2; Timer1 calls the same method
			' with 0 and 0.
			iRet = BioKSP.WriteDisplay2(bAdd0, bAdd1, bLine1 & bLine2, 50, 2)
		Else
			iRet = BioNET.WriteDisplay2(bLine1 & bLine2, 50, 2)
		End If
		SetTextStatus("WriteDisplay2: " & CStr(iRet))
	End Sub
	Private Sub cmdActivateBacklight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateBacklight.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ActivateBacklight(bAdd0, bAdd1, 50)
		Else
			iRet = BioNET.ActivateBacklight(50)
		End If
		SetTextStatus("ActivateBacklight: " & CStr(iRet))
	End Sub
	Private Sub cmdSwitchBacklightOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchBacklightOn.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		' BioKSP takes a Boolean for the backlight state, while BioNET takes a number: 255 here
		' for on and 0 in the Off handler.
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.SwitchBacklight(bAdd0, bAdd1, True)
			SetTextStatus("SwitchBacklight: " & CStr(iRet))
		Else
			iRet = BioNET.SwitchBacklight(255)
		End If
		SetTextStatus("SwitchBacklight[True]: " & CStr(iRet))
	End Sub
	Private Sub cmdSwitchBacklightOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchBacklightOff.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.SwitchBacklight(bAdd0, bAdd1, False)
		Else
			iRet = BioNET.SwitchBacklight(0)
		End If
		SetTextStatus("SwitchBacklight[False]: " & CStr(iRet))
	End Sub
	Private Sub cmdGetStatusReader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetStatusReader.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			' Reader number comes from txtReader through Val, so a blank box asks for reader 0.
			iRet = BioKSP.GetStatusReader(bAdd0, bAdd1, VB.Val(txtReader.Text))
		Else
			iRet = BioNET.GetStatusReader(VB.Val(txtReader.Text))
		End If
		SetTextStatus("GetStatusReader: " & CStr(iRet))
	End Sub
	Private Sub cmdEnableOptBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnableOptBar.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.EnableOptBar(bAdd0, bAdd1)
		Else
			iRet = BioNET.EnableOptBar()
		End If
		SetTextStatus("EnableOptBar: " & CStr(iRet))
	End Sub
	Private Sub cmdDisableOptBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisableOptBar.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.DisableOptBar(bAdd0, bAdd1)
		Else
			iRet = BioNET.DisableOptBar()
		End If
		SetTextStatus("DisableOptBar: " & CStr(iRet))
	End Sub
	Private Sub cClearCrashInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cClearCrashInfo.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ClearCrashInfo(bAdd0, bAdd1)
		Else
			iRet = BioNET.ClearCrashInfo()
		End If
		SetTextStatus("ClearCrashInfo: " & CStr(iRet))
	End Sub
	Private Sub cGetCrashInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cGetCrashInfo.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.GetCrashInfo(bAdd0, bAdd1)
		Else
			iRet = BioNET.GetCrashInfo()
		End If
		SetTextStatus("GetCrashInfo: " & CStr(iRet))
	End Sub
	
	''' <summary>
	''' chkProHV is tested first, so it wins if both boxes are ticked; with neither ticked sCmd
	''' stays empty and nothing is sent or shown. UART channel 1 is fixed.
	''' </summary>
	Private Sub cmdFWVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFWVersion.Click
		Dim iRet As Byte
		Dim sCmd As String
		Dim sPrm As String
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		sCmd = ""
		sPrm = ""
		If chkProHV.Checked = True Then
			sCmd = "FIM04"
			sPrm = ""
		ElseIf chkProHD.Checked = True Then 
			sCmd = "05"
			sPrm = ""
		End If
		If sCmd <> "" Then 
			If m_bUseBioNet = False Then
				GetAddress(bAdd0, bAdd1)
				iRet = BioKSP.OutputUART(bAdd0, bAdd1, 1, sCmd, sPrm)
			Else
				iRet = BioNET.OutputUART(1, sCmd, sPrm)
			End If
			SetTextStatus("OutputUART[1," & sCmd & "," & sPrm & "]: " & CStr(iRet))
		End If
	End Sub
	Private Sub cmdGetMinutiae_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetMinutiae.Click
		Dim iRet As Byte
		Dim sCmd As String
		Dim sPrm As String
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		sCmd = ""
		sPrm = ""
		' Cleared before the request, so cmdInstantMatching sends nothing until m_sHuellaBio0 is
		' set again.
		m_sHuellaBio0 = "" 
		If chkProHV.Checked = True Then
			sCmd = "FIM16"
			sPrm = ""
		ElseIf chkProHD.Checked = True Then 
			' Unlike the HV command, the HD variant carries a parameter.
			sCmd = "40"
			sPrm = "1E"
		End If
		If sCmd <> "" Then 
			If m_bUseBioNet = False Then
				GetAddress(bAdd0, bAdd1)
				iRet = BioKSP.OutputUART(bAdd0, bAdd1, 1, sCmd, sPrm)
			ElseIf m_bUseBioNet = True Then 
				iRet = BioNET.OutputUART(1, sCmd, sPrm)
			End If
			SetTextStatus("OutputUART[1," & sCmd & "," & sPrm & "]: " & CStr(iRet))
		End If
	End Sub
	Private Sub cmdInstantMatching_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstantMatching.Click
		Dim iRet As Byte
		Dim sCmd As String
		Dim sPrm As String
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		sCmd = ""
		sPrm = ""
		If chkProHV.Checked = True Then
			sCmd = "FIM15"
			sPrm = m_sHuellaBio0
		ElseIf chkProHD.Checked = True Then 
			sCmd = "D0"
			sPrm = m_sHuellaBio0
		End If
		' The guard tests sPrm, not sCmd: nothing is sent when no sensor box is ticked, or when
		' m_sHuellaBio0 is empty. The status line includes the whole template text.
		If sPrm <> "" Then 
			If m_bUseBioNet = False Then
				GetAddress(bAdd0, bAdd1)
				iRet = BioKSP.OutputUART(bAdd0, bAdd1, 1, sCmd, sPrm)
			ElseIf m_bUseBioNet = True Then 
				iRet = BioNET.OutputUART(1, sCmd, sPrm)
			End If
			SetTextStatus("OutputUART[1," & sCmd & "," & sPrm & "]: " & CStr(iRet))
		End If
	End Sub
	''' <summary>
	''' Free-form UART command: Text2Send splits the text box into a command and a parameter, and
	''' the channel number comes from txtUART through Val. Status is written to txtStatus directly,
	''' not through SetTextStatus.
	''' </summary>
	Private Sub cmdOutputUART_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutputUART.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		Dim sCmd As String
		Dim sPrm As String
		Dim bTmp As Byte
		Dim sCmdTME As String
		If m_bUseBioNet = False Then
			sCmd = ""
			sPrm = ""
			GetAddress(bAdd0, bAdd1)
			' The extra parentheses make the argument an expression, so it is passed by value even
			' if Text2Send's first parameter is ByRef, and the text box cannot be changed through
			' it.
			Text2Send((txtOutputFP.Text), sCmd, sPrm)
			iRet = BioKSP.OutputUART(bAdd0, bAdd1, Val(txtUART.Text), sCmd, sPrm)
			txtStatus.Text = "OutputUART[" & VB.Val(txtUART.Text) & "," & sCmd & "," & sPrm & "]: " & CStr(iRet)
		Else
			sCmdTME = ""
			sPrm = ""
			Text2Send(txtOutputFP.Text, sCmdTME, sPrm)
			bTmp = BioNET.OutputUART(Val(txtUART.Text), sCmdTME, sPrm)
			txtStatus.Text = "OutputUART[" & VB.Val(txtUART.Text) & "," & sCmdTME & "," & sPrm & "]: " & CStr(bTmp)
		End If
	End Sub
	''' <summary>
	''' Output number and time come from txtOutNum and txtOutTime; a blank box sends 0. The two
	''' separate If blocks test the same flag, so one path runs per click.
	''' </summary>
	Private Sub cmdActivateDigOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdActivateDigOut.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.ActivateDigitalOutput(bAdd0, bAdd1, VB.Val(txtOutNum.Text), VB.Val(txtOutTime.Text))
			SetTextStatus("ActivateDigitalOutput: " & CStr(iRet))
		End If
		If m_bUseBioNet = True Then
			iRet = BioNET.ActivateDigitalOutput(VB.Val(txtOutNum.Text), VB.Val(txtOutTime.Text))
			SetTextStatus("ActivateDigitalOutput: " & CStr(iRet))
		End If
	End Sub
	''' <summary>
	''' Output number comes from txtOutNum; the On and Off handlers differ only in the Boolean sent.
	''' </summary>
	Private Sub cmdSwitchDigOutOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchDigOutOn.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.SwitchDigitalOutput(bAdd0, bAdd1, VB.Val(txtOutNum.Text), True)
			SetTextStatus("SwitchDigitalOutput: " & CStr(iRet))
		Else
			iRet = BioNET.SwitchDigitalOutput(VB.Val(txtOutNum.Text), True)
			SetTextStatus("SwitchDigitalOutput: " & CStr(iRet))
		End If
	End Sub
	Private Sub cmdSwitchDigOutOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSwitchDigOutOff.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.SwitchDigitalOutput(bAdd0, bAdd1, VB.Val(txtOutNum.Text), False)
			SetTextStatus("SwitchDigitalOutput: " & CStr(iRet))
		Else
			iRet = BioNET.SwitchDigitalOutput(VB.Val(txtOutNum.Text), False)
			SetTextStatus("SwitchDigitalOutput: " & CStr(iRet))
		End If
	End Sub
	''' <summary>
	''' A box that is empty, not numeric, or outside -32768..32767 deletes nothing.
	''' </summary>
	Private Sub cmdUserDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUserDel.Click
		' ActInfoDB runs whether or not a deletion was attempted, so the view is refreshed even
		' for rejected input.
		Dim ui As Short
		If Short.TryParse(txtUserId.Text, ui) Then NSDK_DelUser(ui)
		Call ActInfoDB()
	End Sub
	''' <summary>
	''' On Error GoTo ErrHand sends any runtime error to the label, which normal flow also reaches.
	''' The view refresh and button re-enable therefore run after success, cancel or error, and no
	''' error message is shown.
	''' </summary>
	Private Sub cmdLoadDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadDB.Click
		Dim filename As String
		Dim dReturnCode As Short
		On Error GoTo ErrHand
		' Buttons stay disabled while the modal dialog and the load are running, and are
		' re-enabled at ErrHand.
		m_bEnableButtons = False
		Call EnableButtons()
		OpenFileDialog1.Filter = "FDB Files (*.fdb)|*.fdb"
		If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			filename = ""
			filename = OpenFileDialog1.FileName
			If filename <> "" Then 
				dReturnCode = NSDK_LoadDB((filename))
				' Only a return code of 0 produces a message; any other code passes silently.
				If dReturnCode = 0 Then
					MsgBox("Load SearchDB to file success !", MsgBoxStyle.Information + MsgBoxStyle.OKOnly + MsgBoxStyle.SystemModal, "Success")
				End If
			Else
				MsgBox("You must enter filename !", MsgBoxStyle.Information + MsgBoxStyle.OKOnly + MsgBoxStyle.SystemModal, "Error")
			End If
		End If
ErrHand: 
		Call ActInfoDB()
		m_bEnableButtons = True
		Call EnableButtons()
	End Sub
	''' <summary>
	''' The quality text is shown only when string_hfir_global is non-empty. EnableButtons is called
	''' with m_bEnableButtons unchanged, so the buttons are redrawn in their current state.
	''' </summary>
	Private Sub cmdGetHamsterTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetHamsterTemplate.Click
		Dim sCalidad As String
		sCalidad = ""
		sCalidad = NSDK_GetQuality()
		If string_hfir_global <> "" Then 
			' Text longer than 19 characters is split in half over two lines. For length 25: 25 \
			' 2 = 12, so Mid(s,1,12) gives the first 12 characters and Mid(s,13) gives the
			' remaining 13.
			If Len(sCalidad) > 19 Then
				sCalidad = Mid(sCalidad, 1, Len(sCalidad) \ 2) & vbNewLine & Mid(sCalidad, Len(sCalidad) \ 2 + 1)
			End If
			txtHamsterQuality.Text = sCalidad
		End If
		Call EnableButtons()
	End Sub
	Private Sub cmdUserIdentifyHamster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUserIdentifyHamster.Click
		Dim iResult As String
		' OLE color &HFFFFFF is white, so the result box is reset before a new identification.
		txtResult.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		txtResult.Text = ""
		' DateAndTime.Timer gives seconds since midnight; vTimeIni and vTimeMid bracket the
		' capture, so vTimeMid minus vTimeIni is the capture time in seconds.
		vTimeIni = DateAndTime.Timer
		Dim hfir_temp As NITGEN.SDK.NBioBSP.NBioAPI.Type.HFIR = NSDK_GetHuella()
		vTimeMid = DateAndTime.Timer
		iResult = UserIdentify(hfir_temp)
	End Sub
	''' <summary>
	''' tTOutFinMis is a countdown. Each tick lowers it by one while it is non-zero; the optical bar
	''' is re-enabled on reaching 2 and the display message on reaching 1. Started at 3, the ticks
	''' run 2 (bar), 1 (display), 0 (stop). Started at 2, only the display step happens. tTimeOut
	''' only counts down to 0 here.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			If tTOutFinMis <> 0 Then
				tTOutFinMis = tTOutFinMis - 1
				If tTOutFinMis = 2 Then 
					GetAddress(bAdd0, bAdd1)
					iRet = BioKSP.EnableOptBar(bAdd0, bAdd1)
				ElseIf tTOutFinMis = 1 Then 
					' The message is written only for TIP_SYLETIA2 hardware with auto-write
					' ticked; GetMis(250) is sent with both extra WriteDisplay2 arguments at 0.
					If m_iTipHard = TIP_SYLETIA2 And chkAutoWriteDisplay.CheckState = System.Windows.Forms.CheckState.Checked Then
						GetAddress(bAdd0, bAdd1)
						iRet = BioKSP.WriteDisplay2(bAdd0, bAdd1, GetMis( 250), 0, 0)
					End If
				End If
			End If
			If tTimeOut <> 0 Then
				tTimeOut = tTimeOut - 1
			End If
		Else
			' BioNET branch follows the same countdown steps, without an address.
			If tTOutFinMis <> 0 Then
				tTOutFinMis = tTOutFinMis - 1
				If tTOutFinMis = 2 Then 
					iRet = BioNET.EnableOptBar()
				ElseIf tTOutFinMis = 1 Then 
					If m_iTipHard = TIP_SYLETIA2 And chkAutoWriteDisplay.Checked = True Then
						iRet = BioNET.WriteDisplay2(GetMis( 250), 0, 0)
					End If
				End If
			End If
			If tTimeOut <> 0 Then
				tTimeOut = tTimeOut - 1
			End If
		End If
	End Sub
	Private Sub cmdSaveDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveDB.Click
		Dim filename As String
		Dim dFlag As String
		m_bEnableButtons = False
		Call EnableButtons()
		SaveFileDialog1.Filter = "FDB Files (*.fdb)|*.fdb"
		' From here on, runtime errors are skipped, so ActInfoDB and the button re-enable at the
		' end are reached in all cases.
		On Error Resume Next
		If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			filename = ""
			filename = SaveFileDialog1.FileName
			If filename <> "" Then 
				' Clearing first makes Err.Number reflect only the save call below.
				Err.Clear()
				' dFlag is a String; with Option Strict Off, the later comparison with 0 converts
				' it to a number.
				dFlag = NSDK_SaveDB((filename))
				' The success box appears only when the save raised no error and the returned flag
				' compares equal to 0. Any other result is silently ignored.
				If Err.Number = 0 AndAlso dFlag = 0 Then
					MsgBox("Save SearchDB to file success !", MsgBoxStyle.Information + MsgBoxStyle.OKOnly + MsgBoxStyle.SystemModal, "Success")
				End If
			Else
				MsgBox("You must enter filename !", MsgBoxStyle.Information + MsgBoxStyle.OKOnly + MsgBoxStyle.SystemModal, "Error")
			End If
		End If
		Call ActInfoDB()
		m_bEnableButtons = True
		Call EnableButtons()
	End Sub
	Private Sub cmdUserDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUserDelAll.Click
		' Deletes every user with no confirmation, then refreshes the database view.
		NSDK_DelAll()
		Call ActInfoDB()
	End Sub
	''' <summary>
	''' Sends a fixed UART command and parameter on channel 1; the same literals go to both back
	''' ends.
	''' </summary>
	Private Sub cmdEnterMasterMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnterMasterMode.Click
		Dim iRet As Byte
		Dim bAdd0 As Byte
		Dim bAdd1 As Byte
		If m_bUseBioNet = False Then
			GetAddress(bAdd0, bAdd1)
			iRet = BioKSP.OutputUART(bAdd0, bAdd1, 1, "FIMFF", "0000002F0000000300000000")
			SetTextStatus("OutputUART: " & CStr(iRet))
		Else
			iRet = BioNET.OutputUART(1, "FIMFF", "0000002F0000000300000000")
			SetTextStatus("OutputUART: " & CStr(iRet))
		End If
	End Sub
#End Region 
End Class
