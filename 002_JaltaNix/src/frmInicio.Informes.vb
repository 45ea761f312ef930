' Holds the main form's menu handlers for the tools and report entries. Each handler first passes
' the form's Bases and Usuario to a shared module, and report handlers also pass CristalReport. It
' then calls the module method that opens the window, giving it this form and False. Any exception
' is routed to UtilidadesAccesos.ProcesarError with a title naming the menu entry.
' PonerFondoBlanco walks the form's controls and paints the MDI client area white.
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports JaltaNix.AmAccesos

Partial Public Class frmInicio
    Inherits System.Windows.Forms.Form

#Region "MENU HERRAMIENTAS"
    ''' <summary>
    ''' The two control calls come before MostrarVisorAforo, so CMControlAccesos is given this
    ''' form's databases and user before the viewer opens.
    ''' </summary>
    Private Sub MostrarControlAforo()
        Try
            Call CMControlAccesos.ControlBasesDatos(Bases)
            Call CMControlAccesos.ControlUsuario(Usuario)
            Call CMControlAccesos.MostrarVisorAforo(Me, False)
        Catch ex As Exception
            ' Only the exception message is forwarded. "Inicio" and the menu name identify where
            ' the error came from.
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Control Aforo", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub


    Private Sub MostrarLocalizacionUsuarios()
        Try
            Call CMControlAccesos.ControlBasesDatos(Bases)
            Call CMControlAccesos.ControlUsuario(Usuario)
            Call CMControlAccesos.MostrarLocalizacion(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Localización Usuarios", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarGestionVisitas()
        Try
            Call CMControlAccesos.ControlBasesDatos(Bases)
            Call CMControlAccesos.ControlUsuario(Usuario)
            Call CMControlAccesos.MostrarListadoVisitas(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Gestión de Visitas", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarMantenimientoMotivosVisitas()
        Try
            Call CMControlAccesos.ControlBasesDatos(Bases)
            Call CMControlAccesos.ControlUsuario(Usuario)
            Call CMControlAccesos.MostrarMotivosVisita(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "Motivos Visitas", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub
#End Region

#Region "MENU INFORMES"
    ''' <summary>
    ''' Walks the form's top-level controls and turns only the MDI client area white.
    ''' </summary>
    Private Sub PonerFondoBlanco()
        Dim item As Control
        Dim area As System.Windows.Forms.MdiClient


        For Each item In Controls
            Try
                ' The assignment converts without an explicit cast, so any control that is not an
                ' MdiClient raises InvalidCastException. The empty catch skips that control, while
                ' other exception types still propagate.
                area = item
                area.BackColor = System.Drawing.Color.White
            Catch ex As System.InvalidCastException
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Report handlers follow the tools pattern but use CMInformes, and they also pass the Crystal
    ''' report holder before the report method runs.
    ''' </summary>
    Private Sub MostrarInformeGruposPersonal()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            ' CristalReport is passed on every report call, so the form's current report holder is
            ' handed over each time, not just once.
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeGruposUsuarios(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME GRUPOS USUARIOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarInformePersonal()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformePersonal(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME PERSONAL", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarInformeTarjetas()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeTarjetas(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME TARJETAS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub


    Private Sub MostrarInformeNiveles()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeNiveles(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME NIVELES", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarInformeRecintos()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeRecintos(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME RECINTOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarInformeFichajes()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeFichajes(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME FICHAJES", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Same four-step order as the other report handlers. Only the final CMInformes method and the
    ''' error title differ.
    ''' </summary>
    Private Sub MostrarInformeAccesos()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeAccesos(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME ACCESOS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    Private Sub MostrarInformeVisitas()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeVisitas(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME VISITAS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Last handler in the menu; to add a report, copy this order of setup calls and give
    ''' ProcessarError its own title.
    ''' </summary>
    Private Sub MostrarInformeEmergencias()
        Try
            Call CMInformes.ControlBasesDatos(Bases)
            Call CMInformes.ControlUsuario(Usuario)
            Call CMInformes.ControlCristalReport(CristalReport)
            Call CMInformes.InformeEmergencias(Me, False)
        Catch ex As Exception
            Call UtilidadesAccesos.ProcesarError(ex.Message, "Inicio", "INFORME EMERGENCIAS", MessageBoxButtons.OK, MessageBoxIcon.Hand, True, False)
        End Try
    End Sub

#End Region

End Class
