' Declares the controls and state of a Windows Forms configuration window built from Janus
' controls. Its tab pages and group boxes hold settings for anti-passback, manual entry and exit
' terminals and readers, a Windows service, the access viewer refresh interval and CSV
' synchronisation. The WithEvents fields let handlers bind to the controls with Handles clauses.
' The private fields hold a parameters object and a service controller that the form's methods
' share. The constructor must build the controls before any of them is used.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConfiguracion
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, handlers declared with Handles follow the field, so assigning a new control
    ''' to it moves those handlers to that control.
    ''' </summary>
    Friend WithEvents chkUsarAntiPassPack As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAntiPassBackIncluirMaestras As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gbEntradaSalidaManual As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents chkEntradaSalidaManualMotivo As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEntradaSalidaManual As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtLectorEntradaManual As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTerminalEntradaManual As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtLectorSalidaManual As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtTerminalSalidaManual As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiTabPage4 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gbServicioWindows As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents EditBox1 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblEstadoSW As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lblUbicacionSW As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnRefrescarEstado As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnActualizar As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnParar As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnIniciar As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDesinstalar As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnInstalar As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblVersionSW As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' An IntegerUpDown holds only whole numbers, unlike the EditBox used for the CSV interval,
    ''' whose text would need to be parsed into a number.
    ''' </summary>
    Friend WithEvents txtIntervaloVisorAccesos As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents chkSoloVisor As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiTabPage5 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents gbCSV As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblTextoIntervaloSincronizacionSeg As System.Windows.Forms.Label
    Friend WithEvents lblTextoIntervaloSincronizacion As System.Windows.Forms.Label
    Friend WithEvents txtRutaCSVSincroDispID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIntervaloSincronizacionCSV As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label33 As System.Windows.Forms.Label

    Private Const NombreFormulario As String = "Configuracion Control Accesos"
    Private Const CLAVE As String = "CLAVE_PLACEHOLDER"
    Private FormActivo As Boolean
    Private GesParametros As Parametros
    ''' <summary>
    ''' Stays Nothing until assigned; a ServiceController queries and controls a Windows service by
    ''' its name.
    ''' </summary>
    Private ServicioWindows As ServiceProcess.ServiceController
    ''' <summary>
    ''' Public field that is False until a caller sets it.
    ''' </summary>
    Public ActualizacionAutomaticaServicioWindows As Boolean

    ''' <summary>
    ''' InitializeComponent creates and lays out every control, so any code that reads these fields
    ''' must run after it, or it finds them still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form disposal run even if disposing the components
        ' throws.
        Try
            ' Components are released only on explicit disposal, not on the finalizer path, and
            ' only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
