Option Strict Off
Option Explicit On
Imports Janus.Windows.GridEX
Imports Janus.Windows.Ribbon
Imports AmAccParametros
Imports AmAccUtilidades
Imports AmAccPersonal
Imports AmAccJornadas
Imports AmAccControlAccesos
Imports AmAccInformes
Imports System.Drawing
Partial Public Class frmInicio
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

End Class
