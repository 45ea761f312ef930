' Holds the designer-generated half of the main form, together with the form-level state the rest
' of the class shares. It declares the tray icon and its menu, the ribbon status bar and its label
' commands, the explorer-bar buttons and containers, and the GridEX and C1FlexGrid grids.
' Alongside those controls it keeps profile flags, barcode, EuroWin, Sporttia and history
' settings, size values, statistics dictionaries and two WinForms timers. The constructor must run
' InitializeComponent before any control field is touched, and Dispose frees the components
' container before the base form.
Imports System.IO.File
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports AmUtilidades
Imports AmComunSW
Imports AmComboNet
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents means any handler with a Handles clause attaches when
    ''' InitializeComponent assigns the field. Until then the field is Nothing.
    ''' </summary>
    Friend WithEvents niTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmMostrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSalir As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The label commands below are ribbon items, not ordinary Label controls. Their text is set
    ''' through the command objects.
    ''' </summary>
    Friend WithEvents rbBarraEstado As Janus.Windows.Ribbon.RibbonStatusBar
    Friend WithEvents ebAccesos As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents ExplorerBarContainerControl1 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents ExplorerBarContainerControl2 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents btnSalir As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnConfiguracion As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDesconectar As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnConectar As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblBaseDatos As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblSSB As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblEstado As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents jgVisor As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnActualizarTarjetas As Janus.Windows.EditControls.UIButton
    Friend WithEvents vsmPerfil As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents ilAccesos As System.Windows.Forms.ImageList
    Friend WithEvents lblPuertoEscucha As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblTX485 As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblTX485TNET As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblNR As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents ExplorerBarContainerControl3 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents txtCodigoBarras As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblCB As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents btnSeguimiento As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblSyleTia2 As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblAST3 As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblSporttia As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents ExplorerBarContainerControl4 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents jstAyuda As Janus.Windows.Common.JanusSuperTip
    Friend WithEvents lblControlPresencia As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents ExplorerBarContainerControl5 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    ''' <summary>
    ''' The two FlexGrids share naming with the access and connection statistics dictionaries
    ''' declared further down.
    ''' </summary>
    Friend WithEvents fgEstadisticasAcceso As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgEstadisticasConexion As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnSalidaManual As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEntradaManual As Janus.Windows.EditControls.UIButton

    ''' <summary>
    ''' Starts False, so the form counts as inactive until other code sets this flag.
    ''' </summary>
    Private m_FormActivo As Boolean = False
    'Perfil
    Dim gBBDD As Boolean = False
    ''' <summary>
    ''' All ten profile flags default to False. Until a profile is loaded, each feature counts as
    ''' disabled.
    ''' </summary>
    Dim gBBDDAMCP As Boolean = False
    Dim gTX485TNET As Boolean = False
    Dim gSSB As Boolean = False
    Dim gNR As Boolean = False
    Dim gTX485 As Boolean = False
    Dim gCBRS232 As Boolean = False
    Dim gSyleTia2 As Boolean = False
    Dim gAST3 As Boolean = False
    Dim gPuertoEscucha As Boolean = False

    Dim FicheroLog As String

    Dim AutorizacionesCB As Boolean

    Dim MascaraCodigoBarras As String
    ''' <summary>
    ''' Left unassigned here, so the margin is 0 until settings are loaded.
    ''' </summary>
    Dim CodigoBarrasMargen As Long
    Dim CBMultiplesEntradasSalidas As Boolean

    Dim ServidorEuroWin As String
    Dim BBDDEuroWin As String
    Dim UsuarioEuroWin As String
    Dim ClaveEuroWin As String

    ''' <summary>
    ''' Sporttia settings get the language defaults until assigned: False for Booleans, 0 for
    ''' numbers and Nothing for Strings.
    ''' </summary>
    Dim HayImportacionSporttia As Boolean
    Dim UrlBaseSporttia As String
    Dim IntervaloSporttia As Integer
    Dim PeriodoSporttia As Integer
    Dim AutoLoginSporttia As String
    Dim ConsumoOnlineSporttia As Boolean
    Dim NumRegistrosPaginaAutorizacion As Long
    Dim RetardoDescargaSporttia As Integer
    Dim RetardoEnvioSporttia As Integer

    Dim BBDDHistorico As String
    Dim ControlHistorico As Boolean
    Dim DiasControlHistorico As Long

    Dim Ancho As Integer = 0
    Dim Alto As Integer = 0
    Dim TamaFuente As Integer = 0

    Dim GesParametros As Parametros

    ''' <summary>
    ''' These dictionaries are only declared, so they stay Nothing until created elsewhere.
    ''' ConcurrentDictionary lets single operations run from several threads without an extra lock.
    ''' </summary>
    Dim dicEstadisticasAcceso As Concurrent.ConcurrentDictionary(Of String, EstadisticasAcceso)
    Dim dicEstadisticasConexion As Concurrent.ConcurrentDictionary(Of String, EstadisticasConexion)

    ''' <summary>
    ''' Unassigned Date fields hold Date.MinValue, which is 1/1/0001. Any comparison made before
    ''' they are set sees that value.
    ''' </summary>
    Dim FechaHoraInicioEstadisticasAcceso As Date
    Dim FechaHoraFinEstadisticasAcceso As Date
    Dim FechaHoraInicioEstadisticasConexion As Date
    Dim FechaHoraFinEstadisticasConexion As Date

    Dim EnlaceControlador As ControladorEnlace

    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can update controls
    ''' without Invoke.
    ''' </summary>
    Dim TemporizadorVisor As System.Windows.Forms.Timer
    Dim UltimaFechaModoVisor As Date
    Dim TemporizadorCargaCSV As System.Windows.Forms.Timer

    ''' <summary>
    ''' InitializeComponent creates and wires every designer control. Nothing that touches those
    ''' fields may run before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form is disposed even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization and managed objects must
            ' not be touched. The components container can also be Nothing if the designer never
            ' created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
