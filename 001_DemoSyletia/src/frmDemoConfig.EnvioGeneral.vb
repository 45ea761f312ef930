' Sends single configuration values from this form's text boxes to a device, one button per value.
' Each byte handler first checks its box with EsByte, then reads frmDemoSyleTia2.m_bUseBioNet to
' pick a path. When the flag is False, it asks frmDemoSyleTia2.GetAddress for an id and port and
' calls BioKSP.SetConfig with them. Otherwise it calls BioNET.SetConfig, which takes no address.
' On both paths the handler passes a fixed setting number and the converted byte, then hands the
' returned code to SetTextStatus. The single text handler takes the same two paths through
' SetConfigNet and sends the box text unconverted and unchecked.
Partial Public Class frmDemoConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First of 25 byte handlers, covering settings 11 to 35. Each repeats this body, and only the
    ''' box, the button and the literal setting number change.
    ''' </summary>
    Private Sub cmdEnviaCfg_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_10.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        ' The guard runs before the mode flag is read, so the same check covers both paths. An
        ' entry it rejects reaches neither SetConfig call.
        If Not EsByte(eParCfg_10.Text) Then Exit Sub

        ' The flag is read on every click and not kept here, so a mode switch on frmDemoSyleTia2
        ' takes effect on the next button press.
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            ' id and port start at 0 and reach SetConfig as whatever GetAddress leaves in them.
            frmDemoSyleTia2.GetAddress(id, port)
            ' Setting 11 comes from box 10. This one-step offset holds for every eParCfg handler,
            ' up to box 34 sending setting 35. An empty box, non-numeric text or a value below 0
            ' or above 255 sends nothing, and the status line keeps its old text. A fractional
            ' entry is rounded to the nearest even number, so "2.5" sends 2 and "3.5" sends 4.
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 11, CByte(eParCfg_10.Text))
            ' A Byte joined with & prints as decimal digits, so a returned 0 shows as "SetConfig:
            ' 0".
            SetTextStatus("SetConfig: " & ret)
        Else
            ' This call carries no id or port, so the address from GetAddress only steers the
            ' BioKSP path.
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(11, CByte(eParCfg_10.Text))
            ' Both branches write the same prefix, so the status line alone does not show which
            ' path answered.
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 11 sends setting 12 on both paths. When adding or renumbering a handler, give both
    ''' SetConfig calls the same number, or the two modes would write different settings for one
    ''' button.
    ''' </summary>
    Private Sub cmdEnviaCfg_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_11.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_11.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            ' GetAddress is called on every click, so each send uses whatever address it returns
            ' at that moment.
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 12, CByte(eParCfg_11.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(12, CByte(eParCfg_11.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 12 sends setting 13. The number is a literal in each call and is not derived from the
    ''' control name, so renaming a box leaves what is sent unchanged.
    ''' </summary>
    Private Sub cmdEnviaCfg_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_12.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_12.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 13, CByte(eParCfg_12.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(13, CByte(eParCfg_12.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 13 sends setting 14. A typed 200 that passes EsByte reaches either SetConfig call as
    ''' byte 200.
    ''' </summary>
    Private Sub cmdEnviaCfg_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_13.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_13.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 14, CByte(eParCfg_13.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(14, CByte(eParCfg_13.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 14 sends setting 15. The Handles clause binds this method to cmdEnviaCfg_14, not the
    ''' method name, so renamed controls must keep each button paired with its own box.
    ''' </summary>
    Private Sub cmdEnviaCfg_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_14.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_14.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 15, CByte(eParCfg_14.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(15, CByte(eParCfg_14.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 15 sends setting 16. The box text is read twice, once by the guard and once by CByte.
    ''' Both reads happen inside this one click handler on the UI thread, so the text cannot change
    ''' between them.
    ''' </summary>
    Private Sub cmdEnviaCfg_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_15.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_15.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 16, CByte(eParCfg_15.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(16, CByte(eParCfg_15.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 16 sends setting 17.
    ''' </summary>
    Private Sub cmdEnviaCfg_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_16.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_16.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 17, CByte(eParCfg_16.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(17, CByte(eParCfg_16.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 17 sends setting 18.
    ''' </summary>
    Private Sub cmdEnviaCfg_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_17.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_17.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 18, CByte(eParCfg_17.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(18, CByte(eParCfg_17.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 18 sends setting 19. id and port are locals declared per click, so no address carries
    ''' over from an earlier send.
    ''' </summary>
    Private Sub cmdEnviaCfg_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_18.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_18.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 19, CByte(eParCfg_18.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(19, CByte(eParCfg_18.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 19 sends setting 20.
    ''' </summary>
    Private Sub cmdEnviaCfg_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_19.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_19.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 20, CByte(eParCfg_19.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(20, CByte(eParCfg_19.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 20 sends setting 21.
    ''' </summary>
    Private Sub cmdEnviaCfg_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_20.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_20.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 21, CByte(eParCfg_20.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(21, CByte(eParCfg_20.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 21 sends setting 22.
    ''' </summary>
    Private Sub cmdEnviaCfg_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_21.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_21.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 22, CByte(eParCfg_21.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(22, CByte(eParCfg_21.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 22 sends setting 23. The returned code is only displayed, so whatever the device
    ''' answers, the form changes nothing but the status text.
    ''' </summary>
    Private Sub cmdEnviaCfg_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_22.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_22.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 23, CByte(eParCfg_22.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(23, CByte(eParCfg_22.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 23 sends setting 24.
    ''' </summary>
    Private Sub cmdEnviaCfg_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_23.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_23.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 24, CByte(eParCfg_23.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(24, CByte(eParCfg_23.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 24 sends setting 25.
    ''' </summary>
    Private Sub cmdEnviaCfg_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_24.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_24.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 25, CByte(eParCfg_24.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(25, CByte(eParCfg_24.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 25 sends setting 26.
    ''' </summary>
    Private Sub cmdEnviaCfg_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_25.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_25.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 26, CByte(eParCfg_25.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(26, CByte(eParCfg_25.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 26 sends setting 27.
    ''' </summary>
    Private Sub cmdEnviaCfg_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_26.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_26.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 27, CByte(eParCfg_26.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(27, CByte(eParCfg_26.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 27 sends setting 28.
    ''' </summary>
    Private Sub cmdEnviaCfg_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_27.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_27.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 28, CByte(eParCfg_27.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(28, CByte(eParCfg_27.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 28 sends setting 29.
    ''' </summary>
    Private Sub cmdEnviaCfg_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_28.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_28.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 29, CByte(eParCfg_28.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(29, CByte(eParCfg_28.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 29 sends setting 30.
    ''' </summary>
    Private Sub cmdEnviaCfg_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_29.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_29.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 30, CByte(eParCfg_29.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(30, CByte(eParCfg_29.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 30 sends setting 31.
    ''' </summary>
    Private Sub cmdEnviaCfg_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_30.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_30.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 31, CByte(eParCfg_30.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(31, CByte(eParCfg_30.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 31 sends setting 32.
    ''' </summary>
    Private Sub cmdEnviaCfg_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_31.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_31.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 32, CByte(eParCfg_31.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(32, CByte(eParCfg_31.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 32 sends setting 33.
    ''' </summary>
    Private Sub cmdEnviaCfg_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_32.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_32.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 33, CByte(eParCfg_32.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(33, CByte(eParCfg_32.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Box 33 sends setting 34.
    ''' </summary>
    Private Sub cmdEnviaCfg_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_33.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_33.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 34, CByte(eParCfg_33.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(34, CByte(eParCfg_33.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Last byte handler: box 34 sends setting 35, the highest setting number among these handlers.
    ''' </summary>
    Private Sub cmdEnviaCfg_34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfg_34.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte
        If Not EsByte(eParCfg_34.Text) Then Exit Sub

        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ret = frmDemoSyleTia2.BioKSP.SetConfig(id, port, 35, CByte(eParCfg_34.Text))
            SetTextStatus("SetConfig: " & ret)
        Else
            ret2 = frmDemoSyleTia2.BioNET.SetConfig(35, CByte(eParCfg_34.Text))
            SetTextStatus("SetConfig: " & ret2)
        End If
    End Sub

    ''' <summary>
    ''' Sends text setting 1 from box 1. Unlike the byte handlers, the box number here equals the
    ''' setting number, with no offset.
    ''' </summary>
    Private Sub cmdEnviaCfgNet_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnviaCfgNet_1.Click
        Dim ret As Byte
        Dim id As Byte, port As Byte
        Dim ret2 As Byte

        ' No EsByte check comes before this branch, so in either mode the box text is sent as it
        ' stands.
        If (frmDemoSyleTia2.m_bUseBioNet = False) Then
            frmDemoSyleTia2.GetAddress(id, port)
            ' The text is passed as a String with no CByte, so no byte-range rule applies here.
            ' Any limit on its length or format is left to SetConfigNet.
            ret = frmDemoSyleTia2.BioKSP.SetConfigNet(id, port, 1, eParCfgNet_1.Text)
            SetTextStatus("SetConfigNet: " & ret)
        Else
            ' Like the byte path, the BioNET call takes no id or port, so GetAddress is skipped in
            ' this mode.
            ret2 = frmDemoSyleTia2.BioNET.SetConfigNet(1, eParCfgNet_1.Text)
            ' The prefix names SetConfigNet, which keeps these results apart from the byte
            ' settings on the shared status line.
            SetTextStatus("SetConfigNet: " & ret2)
        End If
    End Sub

End Class
