' Partial form code that declares a block of public label fields and handles the form's load and
' close. Load centres the window and starts Timer1. It sets up a tooltip held in m_oToolTip, sets
' m_bEnableButtons and calls IniMis. When frmDemoSyleTia2.m_bSetUp is true, it runs both read
' handlers and then shows the firmware text. Closing drops the tooltip reference, and the next
' Load creates a new one.
Option Strict Off
Option Explicit On

Partial Public Class frmDemoConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers using Handles clauses can attach; the suffixes run 7 down to
    ''' 0 and then 10 to 39, with no 8 or 9.
    ''' </summary>
    Public WithEvents lParCfg_7 As System.Windows.Forms.Label
    Public WithEvents lParCfg_6 As System.Windows.Forms.Label
    Public WithEvents lParCfg_5 As System.Windows.Forms.Label
    Public WithEvents lParCfg_4 As System.Windows.Forms.Label
    Public WithEvents lParCfg_3 As System.Windows.Forms.Label
    Public WithEvents lParCfg_2 As System.Windows.Forms.Label
    Public WithEvents lParCfg_1 As System.Windows.Forms.Label
    Public WithEvents lParCfg_0 As System.Windows.Forms.Label
    Public WithEvents lParCfg_10 As System.Windows.Forms.Label
    Public WithEvents lParCfg_11 As System.Windows.Forms.Label
    Public WithEvents lParCfg_12 As System.Windows.Forms.Label
    Public WithEvents lParCfg_13 As System.Windows.Forms.Label
    Public WithEvents lParCfg_14 As System.Windows.Forms.Label
    Public WithEvents lParCfg_15 As System.Windows.Forms.Label
    Public WithEvents lParCfg_16 As System.Windows.Forms.Label
    Public WithEvents lParCfg_17 As System.Windows.Forms.Label
    Public WithEvents lParCfg_18 As System.Windows.Forms.Label
    Public WithEvents lParCfg_19 As System.Windows.Forms.Label
    Public WithEvents lParCfg_20 As System.Windows.Forms.Label
    Public WithEvents lParCfg_21 As System.Windows.Forms.Label
    Public WithEvents lParCfg_22 As System.Windows.Forms.Label
    Public WithEvents lParCfg_23 As System.Windows.Forms.Label
    Public WithEvents lParCfg_24 As System.Windows.Forms.Label
    Public WithEvents lParCfg_25 As System.Windows.Forms.Label
    Public WithEvents lParCfg_26 As System.Windows.Forms.Label
    Public WithEvents lParCfg_27 As System.Windows.Forms.Label
    Public WithEvents lParCfg_28 As System.Windows.Forms.Label
    Public WithEvents lParCfg_29 As System.Windows.Forms.Label
    Public WithEvents lParCfg_30 As System.Windows.Forms.Label
    Public WithEvents lParCfg_31 As System.Windows.Forms.Label
    Public WithEvents lParCfg_32 As System.Windows.Forms.Label
    Public WithEvents lParCfg_33 As System.Windows.Forms.Label
    Public WithEvents lParCfg_34 As System.Windows.Forms.Label
    Public WithEvents lParCfg_35 As System.Windows.Forms.Label
    Public WithEvents lParCfg_36 As System.Windows.Forms.Label
    Public WithEvents lParCfg_37 As System.Windows.Forms.Label
    Public WithEvents lParCfg_38 As System.Windows.Forms.Label
    Public WithEvents lParCfg_39 As System.Windows.Forms.Label

    Private Sub frmDemoConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres within the working area (excluding the taskbar); e.g. 1920 wide minus an 800
        ' form gives 560. CInt rounds halves to even, so 280.5 becomes 280.
        Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Width) / 2)
        Top = CInt((Screen.PrimaryScreen.WorkingArea.Height - Height) / 2)

        ' Interval is in milliseconds, so Timer1 ticks about ten times a second once enabled.
        Timer1.Interval = 100
        Timer1.Enabled = True

        ' Initialisation of the ToolTip
        m_oToolTip = New ToolTip()
        ' Tips stay up about 32 seconds and appear after 10 ms; ShowAlways shows them even when
        ' the form is not active.
        m_oToolTip.AutoPopDelay = 32000
        m_oToolTip.InitialDelay = 10
        m_oToolTip.ShowAlways = True
        m_oToolTip.ReshowDelay = 0

        ' This shared setting switches off the cross-thread check for every control in the
        ' process, not just this form.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        m_bEnableButtons = True

        IniMis()

        ' Si la Ventana principal está inicializada
        If (frmDemoSyleTia2.m_bSetUp) Then
            ' Called directly without sender or event arguments; the full read runs before the
            ' network read.
            cmdLlegirTot_Click()
            cmdLlegirTotNet_Click()
        End If

        ' Shows the VerFW result for fwversion followed by the raw fwversion value.
        lInfoEquip.Text = VerFW(frmDemoSyleTia2.fwversion) & " - ver. " & frmDemoSyleTia2.fwversion

    End Sub

    Private Sub frmDemoConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        m_oToolTip = Nothing
    End Sub

End Class
