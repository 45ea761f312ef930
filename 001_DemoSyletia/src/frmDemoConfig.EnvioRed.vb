' Lets the user send network configuration parameters 2 through 17, one at a time. Each numbered
' button's Click handler reads the text box with the same number and passes that text, with the
' parameter number, to SetConfigNet. The shared flag frmDemoSyleTia2.m_bUseBioNet picks the path
' on every click. When it is False, the BioKSP object is called with a device ID and unit fetched
' from frmDemoSyleTia2.GetAddress; when it is True, the BioNET object gets only the number and the
' text. The byte result is shown through SetTextStatus. Parameter 17 is the exception and is sent
' under code 31.
Partial Public Class frmDemoConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' eParCfgNet_2 to eParCfgNet_17 hold the values for the parameters of the same number. Each
    ''' box is read only by the handler whose button has that number, so renumbering a box means
    ''' changing that handler's constant and its Text reference together.
    ''' </summary>
    Public WithEvents eParCfgNet_2 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_3 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_4 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_5 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_6 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_7 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_8 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_9 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_10 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_11 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_12 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_13 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_14 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_15 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_16 As System.Windows.Forms.TextBox
    Public WithEvents eParCfgNet_17 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This is the pattern the handlers below repeat: check the path flag, send, then report. The
    ''' Handles clause needs cmdEnviaCfgNet_2 to be a WithEvents field of this class, and every
    ''' click sends again, whether or not the text changed.
    ''' </summary>
    Private Sub cmdEnviaCfgNet_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_2.Click
        Dim StatusReturn As Byte
        ' nID and nUnidad are Byte locals that start at 0. They hold an address only if GetAddress
        ' sets them, and the BioNET branch never uses them.
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        ' The flag is read at click time, not when the form opened, so switching the path on
        ' frmDemoSyleTia2 takes effect on the next button press.
        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 2, eParCfgNet_2.Text)
            ' A Byte joined with & prints as its decimal value, so a return of 0 shows as
            ' "SetConfigNet: 0".
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            ' The BioNET result is also kept in a Byte, so both branches show their status in the
            ' same format.
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(2, eParCfgNet_2.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If
    End Sub
    Private Sub cmdEnviaCfgNet_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_3.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            ' The 3 here must match the 3 in the button and text box names, because each handler
            ' writes the number as a literal rather than taking it from the control.
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 3, eParCfgNet_3.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(3, eParCfgNet_3.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If
    End Sub
    Private Sub cmdEnviaCfgNet_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_4.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            ' The text is passed exactly as typed, including surrounding spaces or an empty
            ' string; this form does no trimming or validation before sending.
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 4, eParCfgNet_4.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(4, eParCfgNet_4.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If
    End Sub
    Private Sub cmdEnviaCfgNet_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_5.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            ' The address is fetched again on every click, so a change made on frmDemoSyleTia2 is
            ' used without reopening this form.
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 5, eParCfgNet_5.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(5, eParCfgNet_5.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If
    End Sub
    Private Sub cmdEnviaCfgNet_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_6.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 6, eParCfgNet_6.Text)
            ' The status text does not include the parameter number, so sending 6 and then 7 shows
            ' two messages that differ only in the returned code.
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(6, eParCfgNet_6.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_7.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 7, eParCfgNet_7.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(7, eParCfgNet_7.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_8.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            ' Like every handler here, this runs synchronously: SetTextStatus runs only after
            ' SetConfigNet has returned, because both run in order on the thread handling the
            ' click.
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 8, eParCfgNet_8.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(8, eParCfgNet_8.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_9.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 9, eParCfgNet_9.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(9, eParCfgNet_9.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_10.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            ' Parameter numbers from 10 upward have two digits in the control names but are still
            ' single Byte values, well inside the 0 to 255 range.
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 10, eParCfgNet_10.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(10, eParCfgNet_10.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_11.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 11, eParCfgNet_11.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(11, eParCfgNet_11.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If
    End Sub
    Private Sub cmdEnviaCfgNet_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_12.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            ' Any exception thrown by SetConfigNet is not caught in this handler, so the status
            ' line is left unchanged when the call throws.
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 12, eParCfgNet_12.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(12, eParCfgNet_12.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_13.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 13, eParCfgNet_13.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(13, eParCfgNet_13.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_14.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            ' The BioKSP call takes the address first, then the parameter number and the text; the
            ' BioNET call takes the same last two arguments without the address.
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 14, eParCfgNet_14.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(14, eParCfgNet_14.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_15.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 15, eParCfgNet_15.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(15, eParCfgNet_15.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    Private Sub cmdEnviaCfgNet_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_16.Click
        Dim StatusReturn As Byte
        Dim nID As Byte, nUnidad As Byte, StatusReturnNet As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, 16, eParCfgNet_16.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(16, eParCfgNet_16.Text)
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If

    End Sub
    ''' <summary>
    ''' Unlike the other handlers, this one sends its text box under a different parameter code from
    ''' its own number.
    ''' </summary>
    Private Sub cmdEnviaCfgNet_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_17.Click
        Dim StatusReturn As Byte, StatusReturnNet As Byte
        Dim nModo As Byte
        Dim nID As Byte, nUnidad As Byte

        If Not frmDemoSyleTia2.m_bUseBioNet Then
            nModo = 17
            ' nModo is set to 17, so this test always passes and SetConfigNet receives 31; the
            ' value in eParCfgNet_17 is therefore sent as parameter 31, not 17.
            If nModo = 17 Then nModo = 31

            frmDemoSyleTia2.GetAddress(nID, nUnidad)
            ' nModo is a Byte, so it fills the same argument position that the literal numbers
            ' fill in the other handlers.
            StatusReturn = frmDemoSyleTia2.BioKSP.SetConfigNet(nID, nUnidad, nModo, eParCfgNet_17.Text)

            Me.SetTextStatus("SetConfigNet: " & StatusReturn)
        Else
            nModo = 17
            ' The BioNET branch repeats the same 17-to-31 step, so both paths send code 31 for
            ' this button.
            If nModo = 17 Then nModo = 31

            StatusReturnNet = frmDemoSyleTia2.BioNET.SetConfigNet(nModo, eParCfgNet_17.Text)
            ' The status message looks the same as for every other parameter, so nothing on screen
            ' shows that code 31 was used.
            Me.SetTextStatus("SetConfigNet: " & StatusReturnNet)
        End If
    End Sub
End Class
