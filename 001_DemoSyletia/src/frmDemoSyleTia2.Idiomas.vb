' Loads per-language message tables and flag images from numbered file pairs beside the
' executable, then picks the active language. LoadMis fills m_sMisApli row by row and hands each
' bitmap to SetFlag, which places it in a flag control by row index. GetMis then reads from the
' row chosen by the 1-based m_iNumIdioma.
Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form

    Private Sub LoadMis()
        Dim xSourcePath As String = My.Application.Info.DirectoryPath
        Dim InFile As Int16
        Dim iCount As Int16, iNumLin As Int16
        Dim sSiguienteLinea As String, sInData As String
        Dim strIni, strBmp As String
        Dim strCulture As String
        Dim i As Int16
        Dim bm As System.Drawing.Bitmap
        Dim iNumIdioma As Int16

        iNumIdioma = 0
        ' A root path such as "C:\" already ends with a separator, so one is appended only to
        ' longer paths.
        If Len(xSourcePath) > 3 Then
            xSourcePath = xSourcePath & System.IO.Path.DirectorySeparatorChar
        End If

        For iCount = MAX_IDIOMA To 1 Step -1
            InFile = FreeFile()
            strIni = "MisI0" & LTrim(Str(iCount)) & ".dat"
            strBmp = "MisI0" & LTrim(Str(iCount)) & ".bmp"
            iNumLin = 1
            ' Dir returns the file name only when the file exists, so both the text and the bitmap
            ' must be present for a language to load.
            If strIni = Dir(xSourcePath & strIni, FileAttribute.Normal) And strBmp = Dir(xSourcePath & strBmp, FileAttribute.Normal) Then
                FileOpen((InFile), (xSourcePath & strIni), OpenMode.Input)
                ' Lines fill from index 1 and stop before MAX_NUM_MIS.
                Do While Not EOF(InFile) And iNumLin < MAX_NUM_MIS
                    sInData = LineInput(InFile)
                    ' A trailing "~" joins the next physical line; every "~" then becomes a line
                    ' break.
                    Do While Microsoft.VisualBasic.Right(sInData, 1) = "~" And Not EOF(InFile)
                        sSiguienteLinea = LineInput(InFile)
                        sInData = sInData & sSiguienteLinea
                    Loop
                    m_sMisApli(iNumIdioma, iNumLin) = Replace(sInData, "~", vbCrLf)
                    iNumLin = iNumLin + 1
                Loop
                FileClose(InFile)

                bm = New System.Drawing.Bitmap(xSourcePath & strBmp)
                SetFlag(iNumIdioma, bm)

                ' Slots count up only for loaded pairs, so slot 0 holds the highest-numbered file
                ' found.
                iNumIdioma = iNumIdioma + 1
            End If
        Next iCount

        If iNumIdioma = 0 Then
            m_iNumIdioma = 1
        Else
            strCulture = Mid$(System.Threading.Thread.CurrentThread.CurrentUICulture.ToString, 1, 2)
            If strCulture <> "" Then
                ' Message 2 of each row is matched against the two-letter UI culture; with no
                ' match the loop leaves m_iNumIdioma at 1.
                For i = MAX_IDIOMA To 1 Step -1
                    m_iNumIdioma = i
                    If GetMis(2) = strCulture Then
                        Exit For
                    End If
                Next i
            Else
                m_iNumIdioma = iNumIdioma
            End If
        End If
        Me.Refresh()
    End Sub

    Public Sub SetFlag(ByVal iCount As Integer, ByVal bm As System.Drawing.Bitmap)
        ' Slots outside 0 to 6 are ignored.
        Select Case iCount
            Case 0
                cIdioma01.Image = bm
            Case 1
                cIdioma02.Image = bm
            Case 2
                cIdioma03.Image = bm
            Case 3
                cIdioma04.Image = bm
            Case 4
                cIdioma05.Image = bm
            Case 5
                cIdioma06.Image = bm
            Case 6
                cIdioma07.Image = bm
        End Select
    End Sub

    Public Function GetMis(ByRef iNumMis As Int16) As String
        ' m_iNumIdioma is 1-based, hence the minus one for the row.
        GetMis = m_sMisApli(m_iNumIdioma - 1, iNumMis)
    End Function
End Class
