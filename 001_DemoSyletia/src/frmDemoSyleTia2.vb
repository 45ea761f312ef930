' Declares the state for a WinForms form that drives the NITGEN NBioBSP fingerprint SDK and
' KNet-linked hardware. It holds SDK handles, the selected hardware type, flags for open port and
' server state, timeouts, stored fingerprint data and config values. Blocks of offset constants
' split a shared numeric index range. A shell32 import is also declared. Option Strict Off allows
' the untyped constants and implicit conversions used here.
Option Strict Off
Option Explicit On
Imports KNet
Imports NITGEN.SDK.NBioBSP

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets the form's handlers bind to the timer's ticks and the dialogs' events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
#End Region

    Dim m_BioAPI As NBioAPI
    Dim m_NBioBSP As NBioAPI
    Dim version As NBioAPI
    Dim m_NSearch As NBioAPI.NSearch
    Dim m_Export As NBioAPI.Export

    ''' <summary>
    ''' Public, so code outside the form can reach the captured fingerprint record handle.
    ''' </summary>
    Public hfir_global As NBioAPI.Type.HFIR

    ' Argumentos de configuración de los tres tipos de comunicación
    ''' <summary>
    ''' A Visual Basic Collection is indexed from 1, not 0.
    ''' </summary>
    Public VB6 As Collection
    Public m_bOpenPort As Boolean
    Public m_bOpenServer As Boolean
    Public m_bSetUp As Boolean

    ' Variables de almacenamiento de tipo de hardware seleccionado
    Public m_iTipHard As String
    ''' <summary>
    ''' With no As clause, each of these constants takes Integer from its literal value.
    ''' </summary>
    Const TIP_NONE = 0, TIP_SYLETIA2 = 1, TIP_KBIO2_ON = 2, TIP_KBIO2_OF = 3

    ' habilitación de buttons al abrir o cerrar puerto
    Public m_bEnableButtons As Boolean
    Private tTimeOut As Short
    Private tTOutFinMis As Short
    Private sIPAddress As String

    Private m_bUserIdentifyBM2 As Boolean
    Private bEspAnsDisOBar As Boolean
    Private bEspAnsActDigOut As Boolean

    Public ucGetConfigParam As Byte
    Public ucGetConfigVal As Byte
    Public ucGetConfigNetParam As Byte
    Public sGetConfigNetVal As String

    ' Datos huella 0,1,2 para identificación en SyleTia2
    Private m_sHuellaBio0 As String
    Private m_sHuellaBio1 As String
    Private m_sHuellaBio2 As String
    Private m_sUserFIR As NBioAPI.Type.HFIR
    Private m_bGetQuality As Boolean
    Private m_bResFIM44 As Boolean
    Private m_iResFIM45 As Short

    Public m_bSalir As Boolean
    Dim vTimeIni As Double
    Dim vTimeMid As Double
    Dim vTimeFin As Double

    Private m_iSelTab1 As Integer
    Private m_iNumIdioma As Short
    Private Const MAX_NUM_MIS As Short = 800

    Private cInfoLog1 As InfoLog

    ''' <summary>
    ''' These starting offsets rise from 5 to 250. All of them stay below OF_INI_MIS (260) and
    ''' MAX_NUM_MIS (800).
    ''' </summary>
    Private Const INI_MIS_LABEL As Short = 5
    Private Const INI_MIS_FRAME As Short = 30
    Private Const INI_MIS_CHECK As Short = 55
    Private Const INI_MIS_CMD As Short = 65
    Private Const INI_MIS_TIP_CMD As Short = 125
    Private Const INI_MIS_TIP_EDIT As Short = 185
    Private Const INI_MIS_TAB As Short = 220
    Private Const INI_MIS_FRAME2 As Short = 225
    Private Const INI_MIS_ESPEC As Short = 230
    Private Const INI_MIS_ERR As Short = 240
    Private Const INI_MIS_INFO As Short = 250

    'Nuevas posiciones para oficio
    Private Const OF_INI_MIS As Short = 260

    ''' <summary>
    ''' Each offset in this block derives from OF_INI_MIS, so changing that one value shifts the
    ''' whole block. For example, TIP_CMD = 260 + 35 + 40 = 335 and TAB = 295 + 95 = 390, just below
    ''' the fixed FLEX value of 400.
    ''' </summary>
    Private Const OF_INI_MIS_LABEL As Integer = OF_INI_MIS
    Private Const OF_INI_MIS_FRAME As Integer = OF_INI_MIS + 10
    Private Const OF_INI_MIS_CHECK As Integer = OF_INI_MIS + 25
    Private Const OF_INI_MIS_CMD As Integer = OF_INI_MIS + 35
    Private Const OF_INI_MIS_TIP_CMD As Integer = OF_INI_MIS_CMD + 40
    Private Const OF_INI_MIS_TIP_EDIT As Integer = OF_INI_MIS_CMD + 80
    Private Const OF_INI_MIS_TAB As Integer = OF_INI_MIS_CMD + 95
    Private Const OF_INI_MIS_FLEX As Integer = 400

    Private m_oToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Binds to the ANSI entry point ShellExecuteA, so the string arguments are marshalled as ANSI.
    ''' SW_NORMAL (1) is the nShowCmd value for showing a window normally.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Private Const SW_NORMAL As Short = 1

End Class
