' Reflects the health of each connection of the access controller in the main form and keeps the
' form's flags, labels and command buttons consistent with it. ComprobarEstadoConexiones receives
' one nullable result per connection, stores it in the g* fields, paints each label green-neutral
' or red and then calls ActivarOpciones, which derives from those same fields which buttons can be
' used. The remaining methods save and restore the window and grid column sizes in an INI file,
' shut the application down in a fixed order, and open the configuration and tracking dialogs.
' Every method catches its own exceptions, logs them and only shows them in debug mode.
Imports System.Collections.Concurrent
Imports System.Data.SqlClient
Imports JaltaNix
Imports JaltaNix.AmAccesos
Imports Janus.Windows.GridEX
Imports C1.Win.C1FlexGrid

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form name passed to ProcesarError and RegistrarLog so that logged errors can be traced to
    ''' this form.
    ''' </summary>
    Private Const NombreFormulario As String = "Controlador"


    ''' <summary>
    ''' Función que se utiliza para ver el estado de todas las conexiones y cambiar el color de todos los accesos dependiendo de lo que esté en error
    ''' </summary>
    Private Sub ComprobarEstadoConexiones(ByVal BBDD As Boolean?, ByVal BBDDPresencia As Boolean?, ByVal PuertoEscucha As Boolean?, ByVal SSB As Boolean?, ByVal CadTerminalesSSBError As String,
                                          ByVal TX485 As Boolean?, ByVal CadTerminalesTX485Error As String,
                                          ByVal TX485TNET As Boolean?, ByVal CadTerminalesTX485TNETError As String,
                                          ByVal NR As Boolean?, ByVal CadTerminalesNRError As String,
                                          ByVal SyleTia As Boolean?, ByVal CadTerminalesSyleTiaError As String,
                                          ByVal AST3 As Boolean?, ByVal CadTerminalesAST3Error As String,
                                          ByVal CB As Boolean?, ByVal CadTerminalesCBError As String, Optional ByVal Automatico As Boolean = True)
        ' Each status is a Boolean? where True means connected, False means in error and Nothing
        ' means not reported. For the two databases and the listening port Nothing is treated as
        ' an error. For SSB, TX485, TX485TNET, NR, SyleTia, AST3 and the barcode reader Nothing
        ' hides the label and leaves the flag as set below.
        Try
            ' The flags are reset first so nothing from a previous call survives. The databases
            ' and port start as False, so they must be reported as True to count as OK. The
            ' optional subsystems start as True, so a subsystem that is not reported never blocks
            ' ActivarOpciones. Example: SSB = Nothing leaves gSSB True, and lblSSB is hidden.
            Me.gBBDD = False
            Me.gBBDDAMCP = False
            Me.gSSB = True
            Me.gNR = True
            Me.gTX485 = True
            Me.gTX485TNET = True
            Me.gPuertoEscucha = False
            Me.gCBRS232 = True
            Me.gSyleTia2 = True
            Me.gAST3 = True

            '--------------------------------------------------------------------------------------------
            '-----------------------------------BBDD Accesos---------------------------------------------
            '--------------------------------------------------------------------------------------------
            If BBDD.HasValue = True Then
                Me.gBBDD = BBDD.Value

                ' The flag is tested rather than the parameter because the flag already holds the
                ' unwrapped value.
                If Me.gBBDD = False Then
                    Me.lblBaseDatos.Text = "BBDD ERROR"
                    Me.lblBaseDatos.ForegroundStyle.ForeColor = Color.Red

                    'Reconexión automática
                    If Automatico = True Then
                        ' A reconnection is only attempted when Automatico is True, using the
                        ' parameters of GesParametros. gBBDD and the label are not updated by this
                        ' call, so they stay in error until the next status check reports the
                        ' database as OK.
                        UtilidadesAccesos.AbrirConexion(General.oConexion, Me.GesParametros.Tipo, Me.GesParametros.UbicacionAccess, Me.GesParametros.ServidorSql, Me.GesParametros.UsuarioSql, Me.GesParametros.ClaveSql, Me.GesParametros.BBDDSql, Me.FicheroLog)
                    End If
                Else
                    Me.lblBaseDatos.Text = "BBDD OK"
                    ' The OK color is copied from lblEstado so that healthy labels always match
                    ' the normal status text, whatever theme that label uses.
                    Me.lblBaseDatos.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                End If
            Else
                ' A missing database result is shown exactly like a failed one.
                Me.gBBDD = False
                Me.lblBaseDatos.Text = "BBDD ERROR"
                Me.lblBaseDatos.ForegroundStyle.ForeColor = Color.Red
            End If

            '--------------------------------------------------------------------------------------------
            '-------------------------------------BBDD control presencia---------------------------------
            '--------------------------------------------------------------------------------------------
            If BBDDPresencia.HasValue = True Then
                ' The presence database only drives its own label. ActivarOpciones does not read
                ' gBBDDAMCP.
                Me.gBBDDAMCP = BBDDPresencia.Value

                If Me.gBBDDAMCP = False Then
                    Me.lblControlPresencia.Text = "BBDD ERROR"
                    Me.lblControlPresencia.ForegroundStyle.ForeColor = Color.Red
                Else
                    Me.lblControlPresencia.Text = "BBDD OK"
                    Me.lblControlPresencia.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                End If
            Else
                Me.gBBDDAMCP = False
                Me.lblControlPresencia.Text = "BBDD ERROR"
                Me.lblControlPresencia.ForegroundStyle.ForeColor = Color.Red
            End If

            '--------------------------------------------------------------------------------------------
            '-----------------------------------Puerto Escucha-------------------------------------------
            '--------------------------------------------------------------------------------------------
            If PuertoEscucha.HasValue Then
                ' The listening port follows the same rule as the databases: False or Nothing both
                ' mean "TCP ERROR".
                Me.gPuertoEscucha = PuertoEscucha.Value

                If Me.gPuertoEscucha = False Then
                    Me.lblPuertoEscucha.Text = "TCP ERROR"
                    Me.lblPuertoEscucha.ForegroundStyle.ForeColor = Color.Red
                Else
                    Me.lblPuertoEscucha.Text = "TCP OK"
                    Me.lblPuertoEscucha.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                End If
            Else
                Me.gPuertoEscucha = False
                Me.lblPuertoEscucha.Text = "TCP ERROR"
                Me.lblPuertoEscucha.ForegroundStyle.ForeColor = Color.Red
            End If

            '--------------------------------------------------------------------------------------------
            '------------------------------------------SSB-----------------------------------------------
            '--------------------------------------------------------------------------------------------
            If SSB.HasValue = True Then
                Me.gSSB = SSB.Value

                ' SSB is a Boolean?, but this branch only runs when it has a value, so the
                ' comparison is an ordinary True/False test.
                If SSB = True Then
                    Me.lblSSB.Text = "SSB OK"
                    Me.lblSSB.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                    ' The Tag holds the error terminal list only while in error, and it is emptied
                    ' on OK so that an old list is not kept.
                    Me.lblSSB.Tag = String.Empty
                Else
                    Me.lblSSB.Text = "SSB ERROR"
                    Me.lblSSB.ForegroundStyle.ForeColor = Color.Red
                    ' On error the Tag stores the list of failing terminals received from the
                    ' caller, as the caller formatted it.
                    Me.lblSSB.Tag = CadTerminalesSSBError
                End If
                ' The label is only shown for subsystems that report a value, so unused
                ' communication types do not appear in the status bar.
                Me.lblSSB.Visible = True
            Else
                Me.lblSSB.Visible = False
            End If

            '--------------------------------------------------------------------------------------------
            '------------------------------------------TX485---------------------------------------------
            '--------------------------------------------------------------------------------------------
            If TX485.HasValue = True Then
                Me.gTX485 = TX485.Value

                If TX485 = True Then
                    Me.lblTX485.Text = "TX485 OK"
                    Me.lblTX485.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                    Me.lblTX485.Tag = String.Empty
                Else
                    Me.lblTX485.Text = "TX485 ERROR"
                    Me.lblTX485.ForegroundStyle.ForeColor = Color.Red
                    ' ToString is called on the terminal list, so a Nothing list here raises an
                    ' exception that goes to the Catch below. In that case the remaining labels
                    ' and ActivarOpciones are skipped.
                    Me.lblTX485.Tag = CadTerminalesTX485Error.ToString
                End If
                Me.lblTX485.Visible = True
            Else
                Me.lblTX485.Visible = False
            End If

            '--------------------------------------------------------------------------------------------
            '----------------------------------------TX485TNET-------------------------------------------
            '--------------------------------------------------------------------------------------------
            If TX485TNET.HasValue = True Then
                Me.gTX485TNET = TX485TNET.Value

                If TX485TNET = True Then
                    Me.lblTX485TNET.Text = "TX485TNET OK"
                    Me.lblTX485TNET.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                    Me.lblTX485TNET.Tag = String.Empty
                Else
                    Me.lblTX485TNET.Text = "TX485TNET ERROR"
                    Me.lblTX485TNET.ForegroundStyle.ForeColor = Color.Red
                    Me.lblTX485TNET.Tag = CadTerminalesTX485TNETError.ToString
                End If
                Me.lblTX485TNET.Visible = True
            Else
                Me.lblTX485TNET.Visible = False
            End If

            '--------------------------------------------------------------------------------------------
            '------------------------------------------NR------------------------------------------------
            '--------------------------------------------------------------------------------------------
            If NR.HasValue = True Then
                Me.gNR = NR.Value

                If NR = True Then
                    Me.lblNR.Text = "NR OK"
                    Me.lblNR.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                    Me.lblNR.Tag = String.Empty
                Else
                    Me.lblNR.Text = "NR ERROR"
                    Me.lblNR.ForegroundStyle.ForeColor = Color.Red
                    Me.lblNR.Tag = CadTerminalesNRError.ToString
                End If
                Me.lblNR.Visible = True
            Else
                Me.lblNR.Visible = False
            End If

            '--------------------------------------------------------------------------------------------
            '------------------------------------------SyleTia-------------------------------------------
            '--------------------------------------------------------------------------------------------
            If SyleTia.HasValue = True Then
                ' The SyleTia flag and label are updated here, but the existing note in
                ' ActivarOpciones explains that this flag never blocks the commands.
                Me.gSyleTia2 = SyleTia.Value

                If SyleTia = True Then
                    Me.lblSyleTia2.Text = "SYLETIA OK"
                    Me.lblSyleTia2.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                    Me.lblSyleTia2.Tag = String.Empty
                Else
                    Me.lblSyleTia2.Text = "SYLETIA ERROR"
                    Me.lblSyleTia2.ForegroundStyle.ForeColor = Color.Red
                    Me.lblSyleTia2.Tag = CadTerminalesSyleTiaError.ToString
                End If
                Me.lblSyleTia2.Visible = True
            Else
                Me.lblSyleTia2.Visible = False
            End If

            '--------------------------------------------------------------------------------------------
            '------------------------------------------AST3-------------------------------------------
            '--------------------------------------------------------------------------------------------
            If AST3.HasValue = True Then
                Me.gAST3 = AST3.Value

                If AST3 = True Then
                    Me.lblAST3.Text = "AST3 OK"
                    Me.lblAST3.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                    Me.lblAST3.Tag = String.Empty
                Else
                    Me.lblAST3.Text = "AST3 ERROR"
                    Me.lblAST3.ForegroundStyle.ForeColor = Color.Red
                    Me.lblAST3.Tag = CadTerminalesAST3Error.ToString
                End If
                Me.lblAST3.Visible = True
            Else
                Me.lblAST3.Visible = False
            End If


            '--------------------------------------------------------------------------------------------
            '-------------------------------------CB RS232-----------------------------------------------
            '--------------------------------------------------------------------------------------------
            If CB.HasValue = True Then
                ' Unlike the other subsystems, the barcode reader branch tests the stored flag
                ' first and handles the error case first, but the outcome is the same.
                Me.gCBRS232 = CB.Value

                If Me.gCBRS232 = False Then
                    Me.lblCB.Text = "Cod. Barras RS232 ERROR"
                    Me.lblCB.ForegroundStyle.ForeColor = Color.Red
                    Me.lblCB.Tag = CadTerminalesCBError.ToString
                Else
                    Me.lblCB.Text = "Cod. Barras RS232 OK"
                    Me.lblCB.ForegroundStyle.ForeColor = Me.lblEstado.ForegroundStyle.ForeColor
                    Me.lblCB.Tag = String.Empty
                End If
                Me.lblCB.Visible = True
            Else
                Me.lblCB.Visible = False
            End If

            ' This runs last so the buttons are decided from every flag already updated in this
            ' call.
            ActivarOpciones()
        Catch ex As Exception
            ' Error pattern used by every method here: a message box only in debug mode, and a log
            ' entry always, so the controller keeps running without user interaction.
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, Me.NombreFormulario, "ComprobarEstadoConexiones", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If
            RegistrarLog(ex.Message, Me.NombreFormulario, "ComprobarEstadoConexiones")
        End Try
    End Sub

    ''' <summary>
    ''' Enables the commands from the current g* flags. It has no parameters, so it depends on
    ''' ComprobarEstadoConexiones having set those fields first.
    ''' </summary>
    Private Sub ActivarOpciones()
        Dim CorrectoTodo As Boolean = False

        Try
            ' Only these six flags decide the commands. Presence database, barcode RS232, SyleTia
            ' and AST3 errors are shown in red but never block anything. Example: database, port
            ' and SSB OK but TX485 False gives CorrectoTodo False, so Conectar and Configuracion
            ' are enabled and Desconectar and Seguimiento are disabled.
            CorrectoTodo = Me.gBBDD And Me.gSSB And Me.gPuertoEscucha And Me.gTX485 And Me.gTX485TNET And Me.gNR

            ' Connect and Configuration are enabled only while something is failing, and
            ' Disconnect and Tracking only while everything is OK. Exactly one of each pair is
            ' usable at any time.
            Me.btnConectar.Enabled = Not CorrectoTodo
            Me.btnDesconectar.Enabled = CorrectoTodo
            Me.btnConfiguracion.Enabled = Not CorrectoTodo
            Me.btnSeguimiento.Enabled = CorrectoTodo

            ' The control point buttons follow the same combined result, so they are enabled only
            ' when every required connection is OK.
            ActivarBotonesPuntosControl(CorrectoTodo)
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, Me.NombreFormulario, "ActivarOpciones", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If
            RegistrarLog(ex.Message, Me.NombreFormulario, "ActivarOpciones")
        End Try
    End Sub

    ''' <summary>
    ''' Shuts the application down: it disconnects, saves the layout and statistics, releases the
    ''' control points, and then ends the process.
    ''' </summary>
    Private Sub Salir()
        Try
            ' Disconnecting comes first so the connections are closed before anything else is
            ' saved or released.
            Desconectar(True)
            GuardarDimensiones()

            GuardarEstadisticasAcceso()
            ' The null check lets Salir run even if the dictionary was never created. Each
            ' dictionary is only cleared after its save call has run.
            If Not (Me.dicEstadisticasAcceso Is Nothing) Then
                Me.dicEstadisticasAcceso.Clear()
                Me.dicEstadisticasAcceso = Nothing
            End If

            GuardarEstadisticasConexion()
            If Not (Me.dicEstadisticasConexion Is Nothing) Then
                Me.dicEstadisticasConexion.Clear()
                Me.dicEstadisticasConexion = Nothing
            End If

            ' After the control points are released, End below stops the process at once. If any
            ' earlier step throws, the Catch runs instead and the application is not ended by this
            ' method.
            LiberarPuntosControls()
            End
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, Me.NombreFormulario, "Salir", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If
            RegistrarLog(ex.Message, Me.NombreFormulario, "Salir")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the form size and the width of each visor grid column to controlador.ini in section
    ''' "Dimensiones". The key names match the GesParametros properties that CargarDimensiones
    ''' applies.
    ''' </summary>
    Private Sub GuardarDimensiones()
        Dim ini As JaltaNix.Utilidades.Sistema.Ini
        Dim File As String = String.Empty
        Dim Dim1 As Integer = 0 'anchocolumnaAutorizado
        Dim Dim2 As Integer = 0 'anchoColumnaPersonal
        Dim Dim3 As Integer = 0 'anchocolumnaFecha
        Dim Dim4 As Integer = 0 'anchourColumnaHora 
        Dim Dim5 As Integer = 0 'anchoColumnaTerminal
        Dim Dim6 As Integer = 0 'anchoColumnaLector
        Dim Dim7 As Integer = 0 'Columna es/sal
        Dim Dim8 As Integer = 0 'Columna Detalle
        Dim Dim9 As Integer = 0 'Columna Foto

        Try
            ini = New JaltaNix.Utilidades.Sistema.Ini
            ' The INI file sits next to the executing assembly, not in the current working
            ' directory.
            File = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "controlador.ini")

            ' All writes share one Try, so a failure in any write, for example a grid column key
            ' that does not exist, skips every write after it. The form size is written first.
            ini.IniWrite(File, "Dimensiones", "Alto", Me.Height.ToString)
            ini.IniWrite(File, "Dimensiones", "Ancho", Me.Width.ToString)

            ' Each grid column is looked up by its key, and the key does not always match the INI
            ' name. Example: the "DescripcionMotivoRechazo" column is stored as
            ' AnchoColumnaDetalle, and "EntradaSalida" as AnchoColumnaEntSalida.
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaAutorizado", Me.jgVisor.RootTable.Columns("Autorizado").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaFoto", Me.jgVisor.RootTable.Columns("Foto").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaPersonal", Me.jgVisor.RootTable.Columns("NombrePersonal").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaTerminal", Me.jgVisor.RootTable.Columns("Terminal").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaLector", Me.jgVisor.RootTable.Columns("Lector").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaFecha", Me.jgVisor.RootTable.Columns("Fecha").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaHora", Me.jgVisor.RootTable.Columns("Hora").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaEntSalida", Me.jgVisor.RootTable.Columns("EntradaSalida").Width.ToString)
            ini.IniWrite(File, "Dimensiones", "AnchoColumnaDetalle", Me.jgVisor.RootTable.Columns("DescripcionMotivoRechazo").Width.ToString)
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, Me.NombreFormulario, "GuardarDimensiones", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If
            RegistrarLog(ex.Message, Me.NombreFormulario, "GuardarDimensiones")
        Finally
            ini = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Applies the saved layout from GesParametros. A zero or negative value means "not set", and
    ''' the designer default is kept for it.
    ''' </summary>
    Private Sub CargarDimensiones()
        Try
            ' The window is only resized when both height and width are positive. Example: Alto
            ' 600 with Ancho 0 leaves the form at its designer size.
            If Me.GesParametros.Alto > 0 And Me.GesParametros.Ancho > 0 Then
                Me.Height = Me.GesParametros.Alto
                Me.Width = Me.GesParametros.Ancho
            End If

            If Me.GesParametros.AnchoColumnaAutorizado > 0 Then
                Me.jgVisor.RootTable.Columns("Autorizado").Width = Me.GesParametros.AnchoColumnaAutorizado
            End If

            If Me.GesParametros.AnchoColumnaFoto > 0 Then
                Me.jgVisor.RootTable.Columns("Foto").Width = Me.GesParametros.AnchoColumnaFoto
            End If

            If Me.GesParametros.AnchoColumnaPersonal > 0 Then
                Me.jgVisor.RootTable.Columns("NombrePersonal").Width = Me.GesParametros.AnchoColumnaPersonal
            End If

            If Me.GesParametros.AnchoColumnaTerminal > 0 Then
                Me.jgVisor.RootTable.Columns("Terminal").Width = Me.GesParametros.AnchoColumnaTerminal
            End If

            If Me.GesParametros.AnchoColumnaLector > 0 Then
                Me.jgVisor.RootTable.Columns("Lector").Width = Me.GesParametros.AnchoColumnaLector
            End If

            If Me.GesParametros.AnchoColumnaFecha > 0 Then
                Me.jgVisor.RootTable.Columns("Fecha").Width = Me.GesParametros.AnchoColumnaFecha
            End If

            If Me.GesParametros.AnchoColumnaHora > 0 Then
                Me.jgVisor.RootTable.Columns("Hora").Width = Me.GesParametros.AnchoColumnaHora
            End If

            If Me.GesParametros.AnchoColumnaEntSalida > 0 Then
                Me.jgVisor.RootTable.Columns("EntradaSalida").Width = Me.GesParametros.AnchoColumnaEntSalida
            End If

            If Me.GesParametros.AnchoColumnaDetalle > 0 Then
                Me.jgVisor.RootTable.Columns("DescripcionMotivoRechazo").Width = Me.GesParametros.AnchoColumnaDetalle
            End If

            If Me.GesParametros.AltoFila > 0 Then
                Me.jgVisor.RootTable.RowHeight = Me.GesParametros.AltoFila
            End If

            ' A positive font size is kept in TamaFuente and applied to the whole grid in
            ' Microsoft Sans Serif. The group-by box is also hidden, but only when a custom font
            ' size is set.
            If Me.GesParametros.TamaFuente > 0 Then
                Me.TamaFuente = Me.GesParametros.TamaFuente
                Me.jgVisor.Font = New Font("Microsoft Sans Serif", TamaFuente)

                Me.jgVisor.GroupByBoxVisible = False
            End If

            ' Column visibility is only changed when PersonalizarColumnas is non-zero. Otherwise
            ' the designer visibility stays. Each Usar flag counts as visible when non-zero, so 1
            ' or -1 both show the column.
            If Me.GesParametros.PersonalizarColumnas <> 0 Then
                Me.jgVisor.RootTable.Columns("Autorizado").Visible = IIf(Me.GesParametros.UsarColumnaAutorizado <> 0, True, False)
                Me.jgVisor.RootTable.Columns("EntradaSalida").Visible = IIf(Me.GesParametros.UsarColumnaEntSalida <> 0, True, False)
                Me.jgVisor.RootTable.Columns("Fecha").Visible = IIf(Me.GesParametros.UsarColumnaFecha <> 0, True, False)
                Me.jgVisor.RootTable.Columns("Hora").Visible = IIf(Me.GesParametros.UsarColumnaHora <> 0, True, False)
                Me.jgVisor.RootTable.Columns("Lector").Visible = IIf(Me.GesParametros.UsarColumnaLector <> 0, True, False)
                Me.jgVisor.RootTable.Columns("NombrePersonal").Visible = IIf(Me.GesParametros.UsarColumnaPersonal <> 0, True, False)
                Me.jgVisor.RootTable.Columns("Terminal").Visible = IIf(Me.GesParametros.UsarColumnaTerminal <> 0, True, False)
                Me.jgVisor.RootTable.Columns("Foto").Visible = IIf(Me.GesParametros.UsarColumnaFoto <> 0, True, False)
                Me.jgVisor.RootTable.Columns("DescripcionMotivoRechazo").Visible = IIf(Me.GesParametros.UsarColumnaDetalle <> 0, True, False)
            End If
        Catch ex As Exception
            If ModoDepuracion Then
                ' The same error pattern is used here, with the method name reported as given in
                ' these calls.
                UtilidadesAccesos.ProcesarError(ex.Message, Me.NombreFormulario, "GuardarDimensiones", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If
            RegistrarLog(ex.Message, Me.NombreFormulario, "GuardarDimensiones")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the configuration form as a modal dialog. This method returns only after the dialog is
    ''' closed.
    ''' </summary>
    Private Sub Configurar()
        Dim frm As frmConfiguracion = Nothing

        Try
            frm = New frmConfiguracion

            frm.ShowDialog()
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, Me.NombreFormulario, "Configurar", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If
            RegistrarLog(ex.Message, Me.NombreFormulario, "Configurar")
        Finally
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly here. The Finally block does this even if ShowDialog throws.
            If Not (frm Is Nothing) Then
                frm.Dispose()
                frm = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the tracking form modally, with the same create, show and dispose pattern as
    ''' Configurar.
    ''' </summary>
    Private Sub MostrarSeguimiento()
        Dim frm As frmSeguimiento = Nothing

        Try
            frm = New frmSeguimiento

            frm.ShowDialog()
        Catch ex As Exception
            If ModoDepuracion Then
                UtilidadesAccesos.ProcesarError(ex.Message, Me.NombreFormulario, "MostrarSeguimiento", MessageBoxButtons.OK, MessageBoxIcon.Hand, False, False)
            End If
            RegistrarLog(ex.Message, Me.NombreFormulario, "MostrarSeguimiento")
        Finally
            ' The form is disposed in Finally so its resources are freed whether the dialog closed
            ' normally or failed.
            If Not (frm Is Nothing) Then
                frm.Dispose()
                frm = Nothing
            End If
        End Try
    End Sub

End Class
