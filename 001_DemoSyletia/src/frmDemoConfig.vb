<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDemoConfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Short holds up to 32767, well above RESP_TIME_OUT.
    ''' </summary>
    Dim tTimeOut As Short

    Dim m_bEnableButtons As Boolean
    ''' <summary>
    ''' These counts are Dim, not Const, so each form instance holds its own copy and code can
    ''' change it at run time.
    ''' </summary>
    Dim NUM_PAR_CONFIG As Short = 35
    ''' <summary>
    ''' The network set is numbered 1 to 17, matching this count, whereas the device boxes and
    ''' labels start at 0.
    ''' </summary>
    Dim NUM_PAR_CONFIG_NET As Short = 17
    Dim RESP_TIME_OUT As Short = 40

    Const ESP_ENTRE_PREG As Short = 500

    ''' <summary>
    ''' Keep TIP_NONE at 0. An Integer that was never assigned reads as 0, so it then means no type
    ''' rather than one of the three real ones.
    ''' </summary>
    Const TIP_NONE As Integer = 0
    Const TIP_SYLETIA2 As Integer = 1
    Const TIP_KBIO2_ON As Integer = 2
    Const TIP_KBIO2_OF As Integer = 3


    Const INI_MIS_WIN2 As Short = 415

    ''' <summary>
    ''' The three PARCFG bases are 45 apart (420, 465, 510), and each TIP_CFG base below sits 200
    ''' above its partner (620, 665, 710). Moving one value alone breaks that spacing.
    ''' </summary>
    Const INI_MIS_PARCFG1 As Integer = 420
    Const INI_MIS_PARCFG2 As Integer = 465
    Const INI_MIS_PARCFG3 As Integer = 510
    Const INI_MIS_PARNET As Integer = 555
    Const INI_MIS_FRAME2 As Integer = 575
    Const INI_MIS_CMD2 As Integer = 580
    Const INI_MIS_TIP_CMD As Integer = 590
    Const INI_MIS_TIP_CFG_NET As Integer = 600
    Const INI_MIS_TIP_CFG1 As Integer = 620
    Const INI_MIS_TIP_CFG2 As Integer = 665
    Const INI_MIS_TIP_CFG3 As Integer = 710

    ''' <summary>
    ''' A new frmDemoSyleTia2 is created with every instance of this form, so it is a separate object
    ''' from any frmDemoSyleTia2 made elsewhere.
    ''' </summary>
    Dim frmSyletia As New frmDemoSyleTia2

    'Tool tip
    Dim m_oToolTip As New ToolTip

    ''' <summary>
    ''' Field initializers such as frmSyletia, m_oToolTip and the Dim counts run before this body. So
    ''' frmSyletia is built before any control of this form exists, and every control field stays
    ''' Nothing until InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Form is still disposed when disposing the components
        ' container throws.
        Try
            ' components is Nothing when the designer added no components. disposing is False on
            ' the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
