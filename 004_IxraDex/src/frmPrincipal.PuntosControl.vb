' Builds the main form's panel of control-point buttons from the Terminales and Lectores tables,
' and holds the form's menu, tray, ribbon-tooltip and statistics handlers. MostrarPuntosControls
' empties ExplorerBarContainerControl4, then asks CrearBoton for one button per handled terminal
' or reader and lays them out in a three-column grid sized from btnConectar. Each button starts
' disabled until ActivarBotonesPuntosControl turns it on, and a click sends its tag text to
' EnlaceControlador.ProcesarPeticion. Access and connection counts live in two concurrent
' dictionaries keyed by device type or terminal, created on first use, and each update redraws its
' statistics view.
#Region "Imports"

Imports Janus.Windows.GridEX
Imports JaltaNix.AmAccesos
Imports JaltaNix.AmAccesos.TiposGenerales
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Janus.Windows.UI.Dock
Imports System.Data
Imports Janus.Windows.Ribbon
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.UI.Tab
Imports System.Collections.Concurrent
Imports System.Windows.Forms.VisualStyles

#End Region

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Atributos"

#End Region


#Region "Métodos Generales"

#Region "Puntos de Control"

    ''' <summary>
    ''' Crear controles 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MostrarPuntosControls()

        ' Keeps the last button built. After the loop it is only used for the Nothing check of the
        ' latest CrearBoton call.
        Dim oNuevoControl As Janus.Windows.EditControls.UIButton = Nothing
        Dim sSql As String
        Dim CodTerminal As Long
        Dim DescTerminal As String = ""
        Dim CodLector As Long
        Dim DescLector As String = ""
        Dim TipoPeticion As String
        Dim DireccionHW As String = ""
        ' PosLeft and PosTop keep the values of the last button placed. The container height is
        ' worked out from PosTop after the loop.
        Dim PosLeft As Long = 0
        Dim PosTop As Long = 0
        Dim TopInicial As Long = 5
        Dim LeftInicial As Long = 10
        ' Counts only buttons actually added to the panel. It drives the grid position of the next
        ' button and decides whether the panel is resized.
        Dim contador As Long = 0
        Dim dt As DataTable = Nothing
        Dim dt2 As DataTable = Nothing
        Dim dr As DataRow = Nothing
        Dim dr2 As DataRow = Nothing

        Try
            ' The buttons of an earlier start go first.
            LiberarPuntosControls()

            ' Codigo>0 leaves out rows with code zero or below, so an IN list that falls back to 0
            ' matches nothing.
            sSql = "Select * from Terminales where Codigo>0"

            Dim aPuntosControl As String()
            ' When the PuntosControl parameter is empty, every terminal with a positive code is
            ' loaded. Otherwise only the listed codes are loaded.
            If Not String.IsNullOrEmpty(GesParametros.PuntosControl) Then
                aPuntosControl = Split(GesParametros.PuntosControl, ";")
                If Not aPuntosControl Is Nothing AndAlso aPuntosControl.Length > 0 Then
                    Dim lPuntosControl As New List(Of String)
                    For Each sPunto As String In aPuntosControl
                        Dim lPunto As Long
                        ' Only entries that parse as Long are kept, and each is written back from
                        ' the parsed number. For example, "3; x ;12" gives "3,12", so only digits
                        ' reach the SQL text.
                        If Long.TryParse(sPunto.Trim, lPunto) Then
                            lPuntosControl.Add(lPunto.ToString)
                        End If
                    Next
                    ' If no entry parses, the list becomes "IN (0)". Together with Codigo>0 this
                    ' returns no terminals, so a parameter with no usable codes hides all buttons
                    ' instead of showing all of them.
                    sSql += " and Codigo IN (" & If(lPuntosControl.Count > 0, String.Join(",", lPuntosControl), "0") & ")"
                End If
            End If


            ' A Nothing result skips the whole build and leaves the panel empty, since the old
            ' buttons were already removed.
            dt = UtilidadesAccesos.ObtenerTablaDatos(General.oConexion, GesParametros.Tipo, sSql, Nothing, FicheroLog)
            If dt Is Nothing = False Then
                'Recorrer los terminales
                For Each dr In dt.Rows

                    ' A TipoTerminal value that does not parse as a Byte leaves the type as None.
                    ' None has no Case below, so that terminal gets no button.
                    Dim TipoTerminal As TETerminal = TETerminal.None
                    Dim bValorTipoTerminal As Byte = 0
                    If Byte.TryParse(dr("TipoTerminal").ToString, bValorTipoTerminal) Then
                        TipoTerminal = CType(dr("TipoTerminal").ToString, TETerminal)
                    End If

                    ' Reset on every row because the variable outlives the loop. A null Codigo
                    ' then builds buttons for terminal 0 and does not reuse the previous
                    ' terminal's code.
                    CodTerminal = 0
                    If IsDBNull(dr("Codigo")) = False Then
                        Long.TryParse(dr("Codigo").ToString, CodTerminal)
                    End If

                    DescTerminal = ""
                    If IsDBNull(dr("Nombre")) = False Then
                        DescTerminal = dr("Nombre").ToString.Trim
                    End If

                    ' RELE_TX485 and RELE_SyleTia2 get one button per row in Lectores, labelled
                    ' with the terminal name and then the reader description on a second line. The
                    ' other handled types get a single button per terminal. Types not listed here
                    ' get no button.
                    Select Case TipoTerminal
                        Case TETerminal.RELE_TX485
                            'Añadir tantos controles como lectores tenga el Punto de Control físico
                            sSql = String.Format("Select * from Lectores where CodTerminal={0}", CodTerminal)
                            ' Runs one extra query per terminal of this type. The result goes into
                            ' dt2, which the RELE_SyleTia2 case also uses and which is released
                            ' after each terminal.
                            dt2 = UtilidadesAccesos.ObtenerTablaDatos(General.oConexion, GesParametros.Tipo, sSql, Nothing, FicheroLog)
                            If dt2 Is Nothing = False Then
                                For Each dr2 In dt2.Rows
                                    'Recorrer los lectores del terminal
                                    If IsDBNull(dr2("CodLector")) = False Then
                                        ' Unlike DescLector and DireccionHW, CodLector is not
                                        ' reset here. Within this method it is only read and never
                                        ' reaches the button.
                                        Long.TryParse(dr2("CodLector").ToString, CodLector)
                                    End If

                                    DescLector = ""
                                    If IsDBNull(dr2("Descripcion")) = False Then
                                        DescLector = dr2("Descripcion").ToString.Trim
                                    End If


                                    DireccionHW = ""
                                    If IsDBNull(dr2("Direccion")) = False Then
                                        DireccionHW = dr2("Direccion").ToString.Trim
                                    End If

                                    ' Three buttons per row. The column is contador Mod 3 and the
                                    ' row is contador \ 3, with a 5-pixel gap. With btnConectar at
                                    ' 100×40, the fifth button (contador 4) sits at Left
                                    ' 10+1×105=115 and Top 5+1×45=50.
                                    PosLeft = LeftInicial + ((contador Mod 3) * (btnConectar.Width + 5))
                                    PosTop = TopInicial + ((contador \ 3) * (btnConectar.Height + 5))

                                    ' "RELE_TX485" is exactly ten characters, so CrearBoton adds
                                    ' no padding before the terminal code.
                                    oNuevoControl = CrearBoton(CodTerminal, "RELE_TX485", DireccionHW, String.Format("{0}{1}{2}", DescTerminal, vbNewLine, DescLector), PosLeft, PosTop)

                                    ' CrearBoton returns Nothing only when the button could not be
                                    ' constructed. In that case the slot is not used and the next
                                    ' button takes the same grid position.
                                    If Not oNuevoControl Is Nothing Then
                                        ExplorerBarContainerControl4.Controls.Add(oNuevoControl)
                                        contador = contador + 1
                                    End If

                                Next

                                ' The reader table is released after each terminal so that the
                                ' next TX485 or SyleTia2 terminal starts with a fresh query
                                ' result.
                                dt2.Clear()
                                dt2.Dispose()
                                dt2 = Nothing
                            End If

                        ' RELE_SSBIO, RELE_CBTEC and RELE_RS232 each get one button per terminal
                        ' with an empty DireccionHW. The tag therefore ends with the terminal code
                        ' and a semicolon.
                        Case TETerminal.RELE_SSBIO

                            PosLeft = LeftInicial + ((contador Mod 3) * (btnConectar.Width + 5))
                            PosTop = TopInicial + ((contador \ 3) * (btnConectar.Height + 5))

                            oNuevoControl = CrearBoton(CodTerminal, "RELE_SSBIO", String.Empty, DescTerminal, PosLeft, PosTop)
                            If Not oNuevoControl Is Nothing Then
                                ExplorerBarContainerControl4.Controls.Add(oNuevoControl)
                                contador = contador + 1
                            End If


                        Case TETerminal.RELE_CBTEC

                            'CBTEC
                            PosLeft = LeftInicial + ((contador Mod 3) * (btnConectar.Width + 5))
                            PosTop = TopInicial + ((contador \ 3) * (btnConectar.Height + 5))

                            oNuevoControl = CrearBoton(CodTerminal, "RELE_CBTEC", String.Empty, DescTerminal, PosLeft, PosTop)
                            If Not oNuevoControl Is Nothing Then
                                ExplorerBarContainerControl4.Controls.Add(oNuevoControl)
                                contador = contador + 1
                            End If

                        ' Only the request-type text passed to CrearBoton differs from the two
                        ' cases above. Layout and labelling are the same.
                        Case TETerminal.RELE_RS232
                            PosLeft = LeftInicial + ((contador Mod 3) * (btnConectar.Width + 5))
                            PosTop = TopInicial + ((contador \ 3) * (btnConectar.Height + 5))

                            oNuevoControl = CrearBoton(CodTerminal, "RELE_RS232", String.Empty, DescTerminal, PosLeft, PosTop)
                            If Not oNuevoControl Is Nothing Then
                                ExplorerBarContainerControl4.Controls.Add(oNuevoControl)
                                contador = contador + 1
                            End If

                        Case TETerminal.RELE_SyleTia2
                            'Añadir tantos controles como lectores tenga el Punto de Control físico
                            sSql = String.Format("Select * from Lectores where CodTerminal={0}", CodTerminal)
                            ' Same per-terminal reader query as the RELE_TX485 case, reusing dt2.
                            dt2 = UtilidadesAccesos.ObtenerTablaDatos(General.oConexion, GesParametros.Tipo, sSql, Nothing, FicheroLog)
                            If dt2 Is Nothing = False Then
                                For Each dr2 In dt2.Rows

                                    'Recorrer los lectores del terminal
                                    DireccionHW = ""
                                    If IsDBNull(dr2("Direccion")) = False Then
                                        ' Here the Direccion value goes into the tag as stored,
                                        ' without the Trim used in the RELE_TX485 case, so
                                        ' surrounding spaces would travel to ProcesarPeticion.
                                        DireccionHW = dr2("Direccion").ToString
                                    End If

                                    If IsDBNull(dr2("CodLector")) = False Then
                                        Long.TryParse(dr2("CodLector").ToString, CodLector)
                                    End If

                                    DescLector = ""
                                    If IsDBNull(dr2("Descripcion")) = False Then
                                        DescLector = dr2("Descripcion").ToString.Trim
                                    End If

                                    PosLeft = LeftInicial + ((contador Mod 3) * (btnConectar.Width + 5))
                                    PosTop = TopInicial + ((contador \ 3) * (btnConectar.Height + 5))

                                    ' Readers of a RELE_SyleTia2 terminal are sent with the
                                    ' request type "RELE_BIOMA", not the terminal type's own name.
                                    ' That text is also exactly ten characters.
                                    oNuevoControl = CrearBoton(CodTerminal, "RELE_BIOMA", DireccionHW, String.Format("{0}{1}{2}", DescTerminal, vbNewLine, DescLector), PosLeft, PosTop)
                                    If Not oNuevoControl Is Nothing Then
                                        ExplorerBarContainerControl4.Controls.Add(oNuevoControl)
                                        contador = contador + 1
                                    End If

                                Next

                                dt2.Clear()
                                dt2.Dispose()
                                dt2 = Nothing
                            End If

                    End Select

                Next

                ' With no buttons, the container and its explorer-bar group keep their previous
                ' height.
                If contador > 0 Then

                    'Una vez generados los controles, calcular la altura del container y su ubicación
                    ExplorerBarContainerControl4.Height = PosTop + btnConectar.Height + 15
                    ' The explorer-bar group does not follow the container's size on its own, so
                    ' its ContainerHeight is set to the same value.
                    ebAccesos.Groups("PuntosControl").ContainerHeight = ExplorerBarContainerControl4.Height

                End If

            End If

        Catch ex As Exception
            ' Errors are shown to the user only in debug mode but are always written to the log.
            ' The method then returns with whatever buttons were added before the failure.
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "MostrarPuntosControls")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "MostrarPuntosControls")
        End Try

    End Sub

    ''' <summary>
    ''' Builds one relay button whose size, style and click handler are shared by all control-point
    ''' buttons. PosLeft and PosTop are Integer, so the Long positions from MostrarPuntosControls
    ''' are narrowed on the call.
    ''' </summary>
    Private Function CrearBoton(ByVal CodTerminal As Long, TipoPeticion As String, ByVal DireccionHW As String, ByVal Nombre As String, ByVal PosLeft As Integer, ByVal PosTop As Integer) As Janus.Windows.EditControls.UIButton
        Dim oNuevoControl As Janus.Windows.EditControls.UIButton = Nothing
        Dim sTag As String = String.Empty

        Try

            oNuevoControl = New Janus.Windows.EditControls.UIButton()
            oNuevoControl.Text = Nombre

            'TipoPeticion
            'CodTerminal
            'DireccionHW

            sTag = TipoPeticion
            ' Padding only lengthens short type names. Every name passed from
            ' MostrarPuntosControls is already ten characters, so none is changed here.
            If sTag.Length < 10 Then
                sTag = sTag & StrDup(10 - sTag.Length, " ")
            End If

            ' The tag is the only data a relay button hands to ProcesarPeticion. It holds the
            ' request type padded to ten characters, then the terminal code, a semicolon and the
            ' value passed as DireccionHW. For example, terminal 7 of type RELE_SSBIO with an empty
            ' DireccionHW gives "RELE_SSBIO7;". A type longer than ten characters is not cut, so the
            ' terminal code would then start later in the string.
            sTag = sTag & CodTerminal & ";" & DireccionHW

            oNuevoControl.Tag = sTag
            ' The size is copied from btnConectar, the same measure MostrarPuntosControls uses to
            ' space the grid, so buttons never overlap.
            oNuevoControl.Width = btnConectar.Width
            oNuevoControl.Height = btnConectar.Height
            oNuevoControl.Left = PosLeft
            oNuevoControl.Top = PosTop

            oNuevoControl.Visible = True
            oNuevoControl.VisualStyleManager = vsmPerfil
            oNuevoControl.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ImageAndText
            ' Buttons are created disabled, and only ActivarBotonesPuntosControl enables them.
            oNuevoControl.Enabled = False
            oNuevoControl.AutoSize = False
            ' The control name is built from the full tag.
            oNuevoControl.Name = "btnTestRele_" & sTag

            oNuevoControl.TextHorizontalAlignment = Janus.Windows.EditControls.TextAlignment.Center
            oNuevoControl.TextVerticalAlignment = Janus.Windows.EditControls.TextAlignment.Center

            ' Each button gets the same handler, which reads the button's own tag, so no
            ' per-button state is kept elsewhere.
            AddHandler oNuevoControl.Click, AddressOf ProcesarPeticionBotonRele

        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CrearBoton")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "CrearBoton")
        End Try

        ' If a setup step throws after construction, the partly configured button is still
        ' returned and added by the caller.
        Return oNuevoControl
    End Function

    ''' <summary>
    ''' Empties the control-point panel and releases its controls. It runs before each rebuild.
    ''' </summary>
    Private Sub LiberarPuntosControls()
        Try
            ' The array has Count-1 as its upper bound. With an empty panel this is -1, which
            ' gives a zero-length array and an empty loop.
            Dim aControles(ExplorerBarContainerControl4.Controls.Count - 1) As Control
            ' The controls are copied out before Clear. Disposing a control removes it from its
            ' parent's collection, which would change the collection while it is being walked.
            ExplorerBarContainerControl4.Controls.CopyTo(aControles, 0)
            ExplorerBarContainerControl4.Controls.Clear()
            For Each oControl As Control In aControles
                oControl.Dispose()
            Next
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "LiberarPuntosControls")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "LiberarPuntosControls")
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables every UIButton in the panel at once. Because of this, a rebuild through
    ''' MostrarPuntosControls leaves the new buttons disabled until this runs again.
    ''' </summary>
    Private Sub ActivarBotonesPuntosControl(ByVal Activar As Boolean)

        Try
            Dim ctrlAux As Control
            For Each ctrlAux In ExplorerBarContainerControl4.Controls
                ' Other control types in the container are left untouched.
                If TypeOf ctrlAux Is Janus.Windows.EditControls.UIButton Then
                    ctrlAux.Enabled = Activar
                End If
            Next

        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "ActivarBotonesPuntosControl")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "ActivarBotonesPuntosControl")
        End Try

    End Sub

    ''' <summary>
    ''' Click handler attached by CrearBoton. The whole tag text is the request, so
    ''' EnlaceControlador splits it by its own rules.
    ''' </summary>
    Private Sub ProcesarPeticionBotonRele(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sTag As String = String.Empty
        Dim oCtrl As Janus.Windows.EditControls.UIButton = Nothing
        Try
            If TypeOf sender Is Janus.Windows.EditControls.UIButton Then
                oCtrl = CType(sender, Janus.Windows.EditControls.UIButton)
                If Not oCtrl Is Nothing AndAlso Not oCtrl.Tag Is Nothing Then
                    sTag = oCtrl.Tag.ToString
                    ' With no controller link or an empty tag, the click does nothing and shows no
                    ' message.
                    If Not (String.IsNullOrEmpty(sTag)) AndAlso Not EnlaceControlador Is Nothing Then
                        EnlaceControlador.ProcesarPeticion(sTag)
                    End If
                End If
            End If

        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "CrearBoton")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "CrearBoton")
        End Try

    End Sub

#End Region

#End Region

#Region "Eventos Menú"

    Private Sub tsmSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSalir.Click
        Try
            ' The tray icon is hidden before Salir runs.
            niTray.Visible = False
            Salir()
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "tsmSalir_Click")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "tsmSalir_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Brings the form back from the tray. It restores the window, hides the tray icon and shows
    ''' the form in the taskbar again.
    ''' </summary>
    Private Sub tsmMostrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMostrar.Click
        Try
            Me.WindowState = FormWindowState.Normal
            niTray.Visible = False
            Me.ShowInTaskbar = True
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "tsmMostrar_Click")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "tsmMostrar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same exit path as the tray menu, except that the tray icon is left as it is.
    ''' </summary>
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Try
            Salir()
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnSalir_Click")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnSalir_Click")
        End Try
    End Sub

    Private Sub btnConfiguracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfiguracion.Click
        Try
            Configurar()
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnConfiguracion_Click")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnConfiguracion_Click")
        End Try
    End Sub
    Private Sub btnSeguimiento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeguimiento.Click
        Try
            MostrarSeguimiento()
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnSeguimiento_Click")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnSeguimiento_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The False argument is passed through to Desconectar unchanged.
    ''' </summary>
    Private Sub btnDesconectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesconectar.Click
        Try
            Desconectar(False)
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnDesconectar_Click")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnDesconectar_Click")
        End Try
    End Sub

    Private Sub btnConectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConectar.Click
        Try
            Conectar()
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnConectar_Click")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnConectar_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The reload is only requested when a controller link exists. Otherwise the click does
    ''' nothing.
    ''' </summary>
    Private Sub btnActualizarTarjetas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizarTarjetas.Click
        Dim HoraActualizarHuellas As Double = 0
        Try
            If Not EnlaceControlador Is Nothing Then
                EnlaceControlador.CargarTarjetas(0)
            End If
        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "btnActualizarTarjetas")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "btnActualizarTarjetas")
        End Try
    End Sub

#End Region

#Region "Eventos Ribbon"

    ''' <summary>
    ''' One handler for the MouseEnter of seven ribbon labels. Each label's Tag holds its own
    ''' incident text, so the tooltip shows whatever the hovered label carries.
    ''' </summary>
    Private Sub MostrarAvisoIncidenciasPuntosControl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCB.MouseEnter, lblSSB.MouseEnter, lblNR.MouseEnter, lblTX485.MouseEnter,
        lblTX485TNET.MouseEnter, lblAST3.MouseEnter, lblSyleTia2.MouseEnter

        Dim sMessage As String = String.Empty
        Dim oAux As Janus.Windows.Ribbon.LabelCommand = Nothing

        Try
            ' A sender that is not a LabelCommand makes this cast throw. The error goes to the
            ' Catch, and no tooltip is shown.
            oAux = CType(sender, Janus.Windows.Ribbon.LabelCommand)
            If Not oAux Is Nothing AndAlso Not oAux.Tag Is Nothing Then
                ' A non-empty tag shows a header line followed by the tag text. An empty tag shows
                ' an empty message with the same value 10000. A label whose Tag is Nothing changes
                ' nothing.
                If Not String.IsNullOrEmpty(oAux.Tag.ToString) Then
                    sMessage = String.Format("Se ha detectado incidencias en los puntos de control{0}{1}", vbNewLine, oAux.Tag.ToString)
                    UtilidadesAccesos.MostrarErrorToolTipText(jstAyuda, sMessage, 10000)

                Else
                    UtilidadesAccesos.MostrarErrorToolTipText(jstAyuda, "", 10000)
                End If
            End If

        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "MostrarAvisoIncidenciasPuntosControl")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "MostrarAvisoIncidenciasPuntosControl")
        End Try

    End Sub

#End Region

#Region "EstadisticasAcceso"
    ''' <summary>
    ''' Adds Unidades to one access counter of a device type, creating the dictionary and the entry
    ''' on first use, then redraws the access statistics. TipoEstadistica 1 to 4 selects
    ''' Autorizados, Denegados, NoReconocidos or NoValidos.
    ''' </summary>
    Private Function AñadirEstadisticaAcceso(ByVal TipoDispositivo As String, ByVal TipoEstadistica As Integer, Optional Unidades As Long = 1) As Boolean
        Try

            ' The dictionary is created lazily, so callers need no setup step before the first
            ' count.
            If dicEstadisticasAcceso Is Nothing Then
                dicEstadisticasAcceso = New ConcurrentDictionary(Of String, EstadisticasAcceso)
            End If

            ' If another thread adds the key between ContainsKey and TryAdd, TryAdd returns False
            ' and a line is logged. The entry exists either way, so the increment below still
            ' finds it.
            If dicEstadisticasAcceso.ContainsKey(TipoDispositivo) = False Then
                Try
                    If Not dicEstadisticasAcceso.TryAdd(TipoDispositivo, New EstadisticasAcceso) Then
                        Funciones.RegistrarLog("No se ha podido añadir la estadistica para el tipo de dispositivo " & TipoDispositivo, NombreFormulario, "GrabarRegistroPendienteAusenciaLargaDuracion")
                    End If
                Catch ex As Exception
                    If General.ModoDepuracion Then
                        UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "AñadirEstadisticaAcceso")
                    End If
                    Funciones.RegistrarLog(ex.Message, NombreFormulario, "AñadirEstadisticaAcceso")
                End Try
            End If

            ' For example, AñadirEstadisticaAcceso("X", 2) adds 1 to Denegados of "X". Any code
            ' outside 1 to 4 changes no counter, although a new key is still created and the view
            ' is still redrawn.
            Select Case TipoEstadistica
                Case 1
                    dicEstadisticasAcceso(TipoDispositivo).Autorizados += Unidades
                Case 2
                    dicEstadisticasAcceso(TipoDispositivo).Denegados += Unidades
                Case 3
                    dicEstadisticasAcceso(TipoDispositivo).NoReconocidos += Unidades
                Case 4
                    dicEstadisticasAcceso(TipoDispositivo).NoValidos += Unidades

            End Select

            ' Redrawn after every single update, including when no counter changed.
            MostrarEstadisticaAcceso()

        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "AñadirEstadisticaAcceso")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "AñadirEstadisticaAcceso")
        End Try
    End Function
#End Region

#Region "EstadisticasConexion"
    ''' <summary>
    ''' Wrapper that makes Unidades mandatory and drops the Boolean result.
    ''' </summary>
    Private Sub RegistrarEstadisticaAcceso(ByVal TipoDispositivo As String, ByVal TipoEstadistica As Integer, ByVal Unidades As Long)
        AñadirEstadisticaAcceso(TipoDispositivo, TipoEstadistica, Unidades)
    End Sub

    ''' <summary>
    ''' Connection counterpart of the wrapper above, also with mandatory Unidades.
    ''' </summary>
    Private Sub RegistrarEstadisticaConexion(ByVal Terminal As String, ByVal TipoEstadistica As Integer, ByVal Unidades As Long)
        AñadirEstadisticaConexion(Terminal, TipoEstadistica, Unidades)
    End Sub

    ''' <summary>
    ''' Works like AñadirEstadisticaAcceso but keys by terminal. Its codes start at 0: 0
    ''' TestsConexion, 1 ErroresConexion, 2 Reseteos, 3 Reconexiones.
    ''' </summary>
    Private Function AñadirEstadisticaConexion(ByVal Terminal As String, ByVal TipoEstadistica As Integer, Optional Unidades As Long = 1) As Boolean

        Try

            ' Created lazily in the same way as the access dictionary.
            If dicEstadisticasConexion Is Nothing Then
                dicEstadisticasConexion = New ConcurrentDictionary(Of String, EstadisticasConexion)
            End If

            ' A lost TryAdd race only logs a line, because the entry is then already present for
            ' the increment.
            If dicEstadisticasConexion.ContainsKey(Terminal) = False Then
                Try
                    If Not dicEstadisticasConexion.TryAdd(Terminal, New EstadisticasConexion) Then
                        Funciones.RegistrarLog("No se ha podido añadir la estadistica para el terminal " & Terminal, NombreFormulario, "AñadirEstadisticaConexion")
                    End If
                Catch ex As Exception
                    If General.ModoDepuracion Then
                        UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "AñadirEstadisticaAcceso")
                    End If
                    Funciones.RegistrarLog(ex.Message, NombreFormulario, "AñadirEstadisticaAcceso")
                End Try
            End If

            ' For example, AñadirEstadisticaConexion("T1", 3, 2) adds 2 to Reconexiones of "T1".
            ' Code 1 here means connection errors, whereas in the access counters it means
            ' authorised accesses.
            Select Case TipoEstadistica
                Case 0
                    dicEstadisticasConexion(Terminal).TestsConexion += Unidades
                Case 1
                    dicEstadisticasConexion(Terminal).ErroresConexion += Unidades
                Case 2
                    dicEstadisticasConexion(Terminal).Reseteos += Unidades
                Case 3
                    dicEstadisticasConexion(Terminal).Reconexiones += Unidades
            End Select


            ' Redrawn after every call, even when the code matched no counter.
            MostrarEstadisticaConexion()

        Catch ex As Exception
            If General.ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, NombreFormulario, "AñadirEstadisticaConexion")
            End If
            Funciones.RegistrarLog(ex.Message, NombreFormulario, "AñadirEstadisticaConexion")
        End Try

    End Function
#End Region


End Class
