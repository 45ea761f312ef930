' Reads log records from a device one at a time, through BioKSP with a device address or through
' BioNET, and shows each one in a grid that can be saved to a text file or cleared. The load loop
' sends one request, then pumps Windows messages until shared state changes: the cInfoLog1 fields,
' tTimeOut and m_bSalir, which the cancel button sets. Incoming event text from other threads is
' passed to the UI thread before txtEvent changes. The file also adds a user to the search
' database, requests the firmware version and converts bytes to hex.
Imports NITGEN.SDK.NBioBSP

Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form

    ' Indica si se trabaja con BioKSP o BioNet.

    ' Declaraciones SyleTia
    Private Structure InfoLog
        ''' <summary>
        ''' The two flags mark replies still awaited; the load loop sets both to True before each
        ''' request and waits until both are False.
        ''' </summary>
        Dim bEspLog1, bEspLog2 As Boolean
        Dim ucResult As Byte
        Dim ucNumLog1, ucNumLog2 As Byte
        Dim ucFuncKey As Byte
        Dim ucLogID1, ucLogID2, ucLogID3, ucLogID4 As Byte
        Dim ucLogOp As Byte
        Dim ucLogOpResult1, ucLogOpResult2 As Byte
        Dim sTimeInfo As String
        Dim sFPID As String
    End Structure

    ''' <summary>
    ''' The delegates give Invoke a typed target, so the event setters can call themselves again on
    ''' the UI thread.
    ''' </summary>
    Public Delegate Sub SetTextEvent_KSPCallBack(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal sTextEvent As String)
    Public Delegate Sub SetTextEvent_COMCallBack(ByVal sTextEvent As String)
    Public Delegate Sub performactionCallback()

    Private Sub OF_cmdMarLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdMarLoad.Click
        Dim i1, Node As Byte
        Dim iNumLog As Integer
        Dim iNumLog1, iNumLog2 As Byte
        Dim lRes As Byte

        ' The cancel flag is cleared and the buttons are disabled for the whole download, then
        ' enabled again at fin on every exit path.
        m_bSalir = False
        m_bEnableButtons = False
        EnableButtons()


        If m_bUseBioNet = False Then
            ' BioKSP calls need the address bytes i1 and Node. BioNET calls take no address.
            GetAddress(i1, Node)
        End If

        '' Obtenemos todas las marcaciones, de 0x00 a 0xFFFF.
        For iNumLog = 1 To 65535
            ' Pulsación del botón cancelar
            If m_bSalir = True Then
                GoTo finades
            End If

            ' Resetting the result is what lets &HE1 from a reply end the download, rather than a
            ' value left over from the previous record.
            cInfoLog1.ucResult = &H0

            cInfoLog1.bEspLog1 = True
            cInfoLog1.bEspLog2 = True
            ' The timeout branch can only trigger if tTimeOut is counted down while DoEvents runs.
            tTimeOut = 50

            ' The record number is split into high and low bytes; for example, 300 gives iNumLog2
            ' = 1 and iNumLog1 = 44.
            iNumLog2 = CByte(iNumLog \ 256)
            iNumLog1 = CByte(iNumLog Mod 256)

            If m_bUseBioNet = False Then
                lRes = BioKSP.GetTALog(i1, Node, iNumLog2, iNumLog1)
            Else
                lRes = BioNET.GetTALog(iNumLog2, iNumLog1)
            End If

            SetTextStatus("GetTALog: " & lRes)
            ' DoEvents keeps the form responsive, so the cancel click and the reply events can
            ' change the state this loop tests.
            While (cInfoLog1.bEspLog1 Or cInfoLog1.bEspLog2) And Not tTimeOut = 0 _
                And Not m_bSalir = True And Not cInfoLog1.ucResult = &HE1
                ' Comprobamos los datos recibidos
                System.Windows.Forms.Application.DoEvents()
            End While

            ' &HE1 ends the loop as a normal finish and leads to the completion message.
            If cInfoLog1.ucResult = &HE1 Then
                Exit For
            End If

            If tTimeOut = 0 Then
                MsgBox(GetMis(243), vbCritical, "GetTALog")
                GoTo fin
            End If

            ' A cancel during the wait skips this record, and the next pass jumps to finades.
            If Not m_bSalir = True Then
                'Añadimos la marcación al Grid
                OF_AddMar()
            End If

        Next iNumLog

        MsgBox(GetMis(241), vbInformation)

        GoTo fin

finades:

        MsgBox(GetMis(242), vbExclamation)

fin:
        m_bEnableButtons = True
        EnableButtons()
    End Sub

    Private Sub OF_cmdMarSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdMarSave.Click
        Dim ifile As Int16
        Dim i1 As Integer
        Dim sTextLine As String
        Dim rowsMarcaciones As Integer
        Dim iColumna As Int16

        ' Salvamos el grid en un documento Texto.
        SaveFileDialog1.DefaultExt = "txt"
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.OverwritePrompt = True
        SaveFileDialog1.FileName = ""

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OpenFileDialog1.FileName = SaveFileDialog1.FileName

            Select Case OpenFileDialog1.FileName
                Case ""
                    Exit Sub
                Case Else
                    ifile = FreeFile()
                    FileOpen(ifile, OpenFileDialog1.FileName, OpenMode.Output)
                    ' Guardamos todas las marcaciones que aparecen en este Grid
                    rowsMarcaciones = OF_DataGrid1.RowCount - 2

                    For i1 = 0 To rowsMarcaciones
                        sTextLine = ""
                        ' Columns 0 to 7 match the eight strings that OF_AddMar puts in each row.
                        ' Each value is followed by ", ", and WriteLine writes the whole line as a
                        ' quoted string.
                        For iColumna = 0 To 7
                            sTextLine = sTextLine & OF_DataGrid1.Item(iColumna, i1).Value.ToString & ", "
                        Next
                        WriteLine(ifile, sTextLine)
                    Next
                    FileClose(ifile)
            End Select
        End If
    End Sub

    Private Sub OF_cmdMarCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdMarCancel.Click
        m_bSalir = True
    End Sub

    Private Sub OF_cmdMarClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OF_cmdMarClear.Click
        OF_DataGrid1.Rows.Clear()
    End Sub

    Private Sub OF_AddMar()
        Dim asRowLog() As String
        Dim item As String()
        Dim items As Object()

        OF_DataGrid1.ClearSelection()

        ' Each row holds eight cells: record numbers, function key, four IDs, operation, two
        ' operation results, time and fingerprint ID.
        asRowLog = New String() {Byte2Hex(cInfoLog1.ucNumLog1) & "/" & Byte2Hex(cInfoLog1.ucNumLog2), _
                                    Byte2Hex(cInfoLog1.ucFuncKey), _
                                    Byte2Hex(cInfoLog1.ucLogID1) & "/" & _
                                    Byte2Hex(cInfoLog1.ucLogID2) & "/" & _
                                    Byte2Hex(cInfoLog1.ucLogID3) & "/" & _
                                    Byte2Hex(cInfoLog1.ucLogID4), _
                                    Byte2Hex(cInfoLog1.ucLogOp), _
                                    Byte2Hex(cInfoLog1.ucLogOpResult1), _
                                    Byte2Hex(cInfoLog1.ucLogOpResult2), _
                                    cInfoLog1.sTimeInfo, cInfoLog1.sFPID}

        '' Metemos el array de Strings en un array de objetos
        items = New Object() {asRowLog}

        For Each item In items
            '' Añadimos una fila a la tabla de marcaciones
            OF_DataGrid1.Rows.Add(item)
        Next
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("http:\\www.vendor.example")
    End Sub

    Private Sub ActInfoDB()
        ' Str puts a leading space before non-negative numbers.
        txtUserNum.Text = Str(NSDK.NSDK_GetNumDB())
    End Sub

    Private Sub cmdAddHamster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddHamster.Click
        Dim ret As Int32 'NBioAPI.Type.RETURN_CODE

        Dim Usu As String
        Dim ui As Int16

        Usu = (txtUserId.Text)
        ' Empty or non-numeric text, or a value outside the Int16 range, adds nothing.
        If Not Short.TryParse(Usu, ui) Then
            Exit Sub
        End If

        ' The enrolled fingerprint held in hfir_global is added under the typed ID. A return of 0
        ' counts as success.
        ret = NSDK.NSDK_AddFIR(hfir_global, ui)

        If ret = 0 Then
            ' The ID box moves to the next number, padded and cut to four digits. For example, 7
            ' becomes "0008", and 12345 becomes "2346".
            txtUserId.Text = Strings.Right("0000" & CStr(ui + 1), 4)
            MsgBox("User added to nSearch Data Base!", MsgBoxStyle.Information, "Add User")
        End If

        ' The database count is refreshed even when adding fails.
        ActInfoDB()
    End Sub

    Private Sub SSTab1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTab1.SelectedIndexChanged
        m_iSelTab1 = SSTab1.SelectedIndex
    End Sub

    Public Sub SetTextEvent_KSP(ByVal uiAppId As Byte, ByVal uiNodeId As Byte, ByVal sTextEvent As String)

        If Me Is Nothing = False Then
            If txtEvent.InvokeRequired Then
                Dim methodInvoker As New SetTextEvent_KSPCallBack(AddressOf SetTextEvent_KSP)
                ' Invoke runs this same method on the UI thread with the same arguments, and the
                ' Else branch then does the update.
                Me.Invoke(methodInvoker, New Object() {uiAppId, uiNodeId, sTextEvent})
            Else
                ' Because Str adds a leading space, AppId 1 and NodeId 2 show as "AppId: 1 NodeId:
                ' 2-->".
                txtEvent.Text = "AppId:" & Str(uiAppId) & " NodeId:" & Str(uiNodeId) & "-->" & sTextEvent
                EnableButtons()
            End If
        End If

    End Sub

    Public Sub SetTextEvent_COM(ByVal sTextEvent As String)

        If Me Is Nothing = False Then
            If txtEvent.InvokeRequired Then
                Dim methodInvoker As New SetTextEvent_COMCallBack(AddressOf SetTextEvent_COM)
                Me.Invoke(methodInvoker, New Object() {sTextEvent})
            Else
                txtEvent.Text = sTextEvent
                EnableButtons()
            End If
        End If

    End Sub

    Public Function GetFWversion() As Boolean
        Dim lres As Byte
        Dim i1, Node As Byte

        If m_bUseBioNet = False Then
            GetAddress(i1, Node)
            ' Checking the box selects the GetFirmwareVersion3 request. Each mode shows the byte
            ' returned by its call.
            If Not chkCompletVersion.CheckState = CheckState.Checked Then
                lres = BioKSP.GetFirmwareVersion(i1, Node)
                SetTextStatus("GetFirmwareVersion: " & lres)
            Else
                lres = BioKSP.GetFirmwareVersion3(i1, Node)
                SetTextStatus("GetFirmwareVersion3: " & lres)
            End If
        Else
            If Not chkCompletVersion.CheckState = CheckState.Checked Then
                lres = BioNET.GetFirmwareVersion()
                SetTextStatus("GetFirmwareVersion: " & lres)
            Else
                lres = BioNET.GetFirmwareVersion3()
                SetTextStatus("GetFirmwareVersion3: " & lres)
            End If


        End If

        ' The result is True whatever the request returned. The status line is the only place lres
        ' appears.
        Return True
    End Function

    Public Function b2h(ByVal HByte As Byte) As String
        Dim sHex As String = ""

        ' Hex gives upper-case digits with no padding, so 10 becomes "A" and the loop makes it
        ' "0A".
        sHex = Hex(HByte)
        While Len(sHex) < 2
            sHex = "0" & sHex
        End While
        Return sHex
    End Function

    Public Function sb2sh(ByVal sStrByte As String) As String
        Dim i As Integer
        Dim sHex As String = ""
        For i = 1 To Strings.Len(sStrByte)
            ' Each character is turned into two hex digits from its Asc code. For example, "AB"
            ' becomes "4142".
            sHex = sHex & b2h(Asc(Strings.Mid(sStrByte, i, 1)))
        Next
        Return sHex
    End Function

    Public Function findSDK() As UInteger
        Dim lRes As Integer = 1
        ' Returns 1 only when both DLLs exist in the system folder (the program's folder where
        ' there is none).
        Dim sDir As String = If(Environment.SystemDirectory <> "", Environment.SystemDirectory, My.Application.Info.DirectoryPath)
        ' Both files are checked even when the first is missing, because And does not
        ' short-circuit.
        If System.IO.File.Exists(System.IO.Path.Combine(sDir, "nsearch.dll")) _
            And System.IO.File.Exists(System.IO.Path.Combine(sDir, "NBioBSP.dll")) Then
            lRes = 1
        Else
            lRes = 0
        End If
        Return lRes
    End Function
End Class
