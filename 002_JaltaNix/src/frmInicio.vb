' Declares the controls and fields of the form frmInicio, whose command surface is a Janus ribbon
' with tabs, groups, buttons and drop-down commands, plus WinForms menu items and a ribbon status
' bar. Being Partial, these declarations merge at compile time with the other parts of the same
' class. Each control field is declared WithEvents, so handlers elsewhere in the class can attach
' through Handles clauses. The trailing Dim fields hold form-level state: Boolean flags and
' references to helper and user-permission objects. With Option Strict Off, this file permits late
' binding and implicit narrowing conversions; the setting applies only to this file.
Option Strict Off

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInicio
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The DropDownCommand fields start as Nothing. Because they are WithEvents, assigning an
    ''' instance to one of them later detaches any Handles-bound handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents rbopcMenuControlAccesos As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcPuntosControl As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcRecintos As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcNiveles As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcMenuProcesos As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcAccesos As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcMenuInformes As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcMenuUtilidades As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcMenuAyuda As Janus.Windows.Ribbon.DropDownCommand
    ''' <summary>
    ''' RibbonGroup fields are containers that group commands within a ribbon tab. They carry no
    ''' state of their own beyond what the Janus library keeps.
    ''' </summary>
    Friend WithEvents rbgMultiempresa As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnActivar As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnCrear As Janus.Windows.Ribbon.ButtonCommand
    ''' <summary>
    ''' SeparatorCommand fields act only as visual dividers between ribbon commands. They are
    ''' declared WithEvents like the rest, although their events may not be handled.
    ''' </summary>
    Friend WithEvents SeparatorCommand9 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents btnBorrar As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents SeparatorCommand10 As Janus.Windows.Ribbon.SeparatorCommand
    Friend WithEvents btnDirectorio As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnUbicarDatos As Janus.Windows.Ribbon.ButtonCommand
    ''' <summary>
    ''' RibbonTab fields are the top-level pages of the ribbon. Groups such as the ones declared
    ''' around them are placed inside tabs.
    ''' </summary>
    Friend WithEvents rbtFicheros As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents rbgZonasCalendarios As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents rbgPersonal As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents rbgZonasControl As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents rbtProcesos As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents rbgAccesos As Janus.Windows.Ribbon.RibbonGroup
    ''' <summary>
    ''' ButtonCommand fields are the clickable ribbon entries. A Click handler bound with Handles
    ''' needs the matching field to remain WithEvents, or compilation fails.
    ''' </summary>
    Friend WithEvents btnZonasHorarias As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnCalendarios As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnGruposAcceso As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnGruposPersonal As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnPersonal As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnTarjetas As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnPuntosControl As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnRecintos As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnNiveles As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnRegAccesos As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbtInformes As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents rbopcMenuBaseDatos As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcRevisarEstructura As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcAdminUsuarios As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcIndice As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcAcercaDe As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbtUtilidades As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents rbtAyuda As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents RibbonGroup1 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents rbtBasesDatos As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnRevisarEstructura As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbtUsuarios As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnAdminUsuarios As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnAyuda As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnAcercaDe As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcMenuSalir As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbtSalir As Janus.Windows.Ribbon.RibbonTab
    Friend WithEvents RibbonGroup2 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnSalir As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnSeguimiento As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcSeguimiento As Janus.Windows.Ribbon.DropDownCommand
    ''' <summary>
    ''' This ToolStripMenuItem comes from System.Windows.Forms, not the Janus ribbon. Its events
    ''' therefore follow the WinForms menu model, separate from the ribbon command events.
    ''' </summary>
    Friend WithEvents tsmSeguimiento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RibbonGroup3 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents tsmListadoRecintos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmListadoNiveles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmListadoAutorizaciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmListadoFichajes As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The status bar hosts the LabelCommand fields that follow. Their text is set at run time to
    ''' show details such as the user name.
    ''' </summary>
    Friend WithEvents RibbonStatusBar1 As Janus.Windows.Ribbon.RibbonStatusBar
    Friend WithEvents lblNombreUsuario As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblActivaNombre As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblActivaAño As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblActivaEmpresa As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents lblDetalle As Janus.Windows.Ribbon.LabelCommand
    ''' <summary>
    ''' This drop-down, button and menu item form a trio. The same grouping recurs for several
    ''' features further down: visits, visit reports and emergency reports.
    ''' </summary>
    Friend WithEvents rbopcBuscarActualizaciones As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents btnBuscarActualizaciones As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents tsmBuscarActualizaciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbgVisitas As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnVisitas As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcVisitas As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents RibbonGroup7 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnInfVisitas As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcInfVisitas As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents tsmListadoVisitas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rbopcInfEmergencias As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents tsmListadoEmergencias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RibbonGroup8 As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnInfEmergencias As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents RibbonGroup9 As Janus.Windows.Ribbon.RibbonGroup
    ''' <summary>
    ''' The centre-related buttons and drop-downs are typed the same way as the other ribbon
    ''' commands. Wiring them needs no special handling beyond their own Handles clauses.
    ''' </summary>
    Friend WithEvents btnCentros As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents btnPersonalCentros As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcMenuSincronizacion As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcCentros As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbopcPersonalCentros As Janus.Windows.Ribbon.DropDownCommand
    Friend WithEvents rbgFicherosVisitas As Janus.Windows.Ribbon.RibbonGroup
    Friend WithEvents btnMotivosVisita As Janus.Windows.Ribbon.ButtonCommand
    Friend WithEvents rbopcMotivosVisitas As Janus.Windows.Ribbon.DropDownCommand

#Region "Variables para permisos usuarios"


    'Flag de que existen bases de datos de la empresa activada y debe permitir activar, crear, etc
    Dim HayBase As Boolean

    'Flag de que el programa está revisando el ejercicio activado por haber pasado el 31 de diciembre
    Dim ControlNuevoEjercicio As Boolean
    ''' <summary>
    ''' A Dim at class level is Private to frmInicio. Funciones is Nothing until code elsewhere in
    ''' the class assigns an AMUtilidades.CFunciones instance to it, so any call through it before
    ''' that raises NullReferenceException.
    ''' </summary>
    Dim Funciones As AMUtilidades.CFunciones

#End Region

#Region "Declaraciones de objetos de permisos"

    ''' <summary>
    ''' oPermisosUsuario is also Private and starts as Nothing. It must be assigned before any
    ''' permission check goes through it.
    ''' </summary>
    Dim oPermisosUsuario As AMUsuarios.GesUsuario


#End Region

    ''' <summary>
    ''' m_FormActivo is a Private Boolean that defaults to False until set. It is shared by every
    ''' method of the partial class that reads or writes it.
    ''' </summary>
    Dim m_FormActivo As Boolean
End Class
