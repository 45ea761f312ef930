Option Strict Off
Option Explicit On
Imports AMUsuarios
Imports AMGrupos
Imports AMTiposBases
Imports AMBasesAplicación
Imports AMUtilidades
Imports AMLicencias

Partial Module Principal
	
	Public ProtSoft As CClavesAM
	Public Aplicación As CAplicacion
	Public Bases As CBasesDatos
	Public Usuario As CUsuarios
	
	Public Const Tabla As String = "Fichajes"
	
	Public GUsuarioInicio As GesUsuario
	
	Public Const C_CLAVE As String = "SYSTEM"
	
	
	Public oFuncionesSQL As CSQLSERVER
	
	Public CristalReport As Object
	Public Const COMPLETO As String = "COMPLETA"
	Public Const PARCIAL As String = "PARCIAL"
	Public Const Estado As String = "ESTADO"
	Public Const Ok As String = "OK"
	Public Const ERRL As String = "ERR"
	
	Public Const max As String = "MAX" '* Importacion Fichajes Access en el caso MaxFichajes
	Public Const MAXREGISTROS As Integer = 500 '* Para el solapado de informes
	Public ContinuarEjecucionPresencia As Boolean
	
	Private MensajeDemo As String 'AMCargar.MensajeDemo
	Public m_cargado As Boolean
	Public MensajeLlave As String 'AMCargar.MensajeLlave
	
	''' <summary>
	''' Startup: opens frmInicio only after the licence check and CargarDatos both succeed. It
	''' returns with no window after a rename warning on a terminal server or licence result -3.
	''' </summary>
	Public Sub main()
		Dim lta As Long
		Const MODULO As Integer = 4050
		Const CODIGO As Integer = 150
		
		Try
			Bases = New CBasesDatos
			Usuario = New CUsuarios
			
			Application.EnableVisualStyles()
			TerminalServer = False
			' Must be set before the rename check and ComprobarLlave, which both read
			' TerminalServer.
			TerminalServer = ExisteFicheroTerminalServer
			
			ProtSoft = New CClavesAM
			
			
			Aplicación = New CAplicacion() '->GRUPO DE APLICACION EN BASES DE DATOS
			oFuncionesSQL = New CSQLSERVER '->CREACION DE FUNCIONES SQL UTILIZADAS
			GUsuarioInicio = New GesUsuario() '-> INICIALIZAR LOS USUARIOS
			RellenarTiposBasesDatos()
			ChDrive(Environment.CurrentDirectory) 'i tordre del path
			ChDir(Environment.CurrentDirectory)
			
			Cursor.Current = Cursors.WaitCursor
			
			CargarDatosLicencia()
			' Case-insensitive. Outside a terminal server a renamed executable passes unchecked.
			If UCase(Aplicación.NombreProducto & ".EXE") <> UCase("AmAccesos.exe") And TerminalServer Then
				MsgBox("¡¡Se ha detectado que ha cambiado el nombre del ejecutable!!. " & Chr(13) & Chr(10) & "Para que su aplicación funcione correctamente tiene que renombrar " & Chr(13) & Chr(10) & "su ejecutable a " & UCase(Aplicación.Título) & ".EXE", MsgBoxStyle.Critical)
				Exit Sub
			Else
				
				ProtSoft.Aplicacion = "050" 'Identificador PERMANENTE para la aplicación
				
				lta = ProtSoft.ComprobarLlave("amaccesos.lf", "LICENSE_KEY_PLACEHOLDER", TerminalServer, MODULO, CODIGO)
				
				IdentificadorLicencia = ProtSoft.CodigoLicencia
				
				IdMaquina = ProtSoft.NumeroIDMaquina 'Identificador de la máquina (Disco duro principal)
				NumUsuariosLicencia = ProtSoft.ComputadorasAutorizadas 'Numero de terminales que me ha pagado
				
				
				
				' Results -1 and any unlisted code show the demo message. 2, 1, -2, -4 and -5 run
				' without it. -3 ends startup.
				Select Case lta
					Case -1
						MensajeProteccion(True, "VERSIÓN DEMOSTRACIÓN")
					Case 2, 1, -2, -4, -5 'Llaves Entregadas en Disco (Solo en win2000 ó WinXP)
						MensajeProteccion(False, "")
					Case -3
						Exit Sub
					Case Else
						MensajeProteccion(True, "VERSIÓN DEMOSTRACIÓN")
				End Select
			End If
			
			' Read before ProtSoft is set to Nothing below.
			NumeroTrabajadoresPermitidos = ProtSoft.NumeroPermitido
			
			
			'Las rutinas de atras cargaban dll's y asi, creo que ya no tienen que ver
			'Con el programa pero aun no lo he probado.
			'En este punto elimino ProtSoft y Aplicación, asi no necesitamos preocuparnos de ellas
			'Por ejemplo desde AmDAyudaOnline para cargarla
			
			ProtSoft = Nothing
			
			
			
			Cursor.Current = Cursors.Default
			' When False the program ends without opening frmInicio.
			ContinuarEjecucionPresencia = CargarDatos() '-> cargar todos los datos, tablas temporales y otras
			If ContinuarEjecucionPresencia Then
				Application.Run(New frmInicio)
			End If
		Catch ex As Exception
			MessageBox.Show("Error no controlado: " & ex.Message)
		Finally
			' Finally also runs on each Exit Sub, so these references are cleared on every path.
			ProtSoft = Nothing
			Aplicación = Nothing
			oFuncionesSQL = Nothing
		End Try
	End Sub
End Module
