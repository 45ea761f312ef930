' Partial form class that holds public settings shared with its other parts and a text table,
' builds its designer controls when constructed, and frees designer components on disposal.
Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Variables"

    Public string_hfir_global As String = ""
    Public fwversion As String = ""
    Public hidetabs As Boolean = False
    Public m_bUseBioNet As Boolean = True

    Private MAX_IDIOMA As Short = 7
    ''' <summary>
    ''' VB array bounds are upper indexes, so the first index runs 0 to 6, one row for each of the
    ''' seven MAX_IDIOMA values.
    ''' </summary>
    Private m_sMisApli As String(,) = New String(MAX_IDIOMA - 1, MAX_NUM_MIS) {}

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
