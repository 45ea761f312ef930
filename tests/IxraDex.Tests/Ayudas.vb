Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that the program opens while a test drives it: a WinForms timer
''' (it ticks inside modal loops too) notes each one's title and text and hands it to Responder,
''' which closes it unless it says otherwise.
''' </summary>
Friend Class Vigilante
    Implements IDisposable

    Private WithEvents Reloj As New Timer With {.Interval = 100}
    Public ReadOnly Vistos As New List(Of String)
    Public Responder As Func(Of Form, Boolean)

    Public Sub New(Optional Responder As Func(Of Form, Boolean) = Nothing)
        Me.Responder = Responder
        Reloj.Start()
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each Ventana As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not (Ventana.Modal AndAlso Ventana.Visible) OrElse Ventana.Tag Is Me Then Continue For
            Ventana.Tag = Me
            Vistos.Add(Ventana.Text & ": " & TextoDe(Ventana))
            Dim Atendida As Boolean = False
            Try
                Atendida = Responder IsNot Nothing AndAlso Responder(Ventana)
            Catch ex As Exception
                Vistos.Add("Error al responder: " & ex.Message)
            End Try
            If Not Atendida Then Ventana.Close()
        Next
    End Sub

    Private Shared Function TextoDe(Ventana As Form) As String
        Dim Campo As FieldInfo = Ventana.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Campo IsNot Nothing Then Return CStr(Campo.GetValue(Ventana))
        Return Ventana.GetType.Name
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
    End Sub
End Class

Friend Module Ayudas

    ''' <summary>controlador.ini beside the program, where it reads its settings.</summary>
    Public ReadOnly Property FicheroIni As String
        Get
            Return Path.Combine(Path.GetDirectoryName(GetType(frmPrincipal).Assembly.Location), "controlador.ini")
        End Get
    End Property

    ''' <summary>Form.Activated is raised by the window manager, which the tests run without: raise it as it would.</summary>
    Public Sub Activar(Ventana As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ventana, {EventArgs.Empty})
    End Sub

    ''' <summary>A click on the control, as the mouse gives it.</summary>
    Public Sub Clic(Control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Control, {EventArgs.Empty})
    End Sub

    ''' <summary>A new access database (SQLite, schema applied) holding the given rows; its path.</summary>
    Public Function BaseNueva(ParamArray Filas() As String) As String
        Dim Fichero As String = Path.Combine(Path.GetTempPath, "acc" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim Conexion As IDbConnection = Nothing
        Assert.True(UtilidadesAccesos.AbrirConexion(Conexion, 0, Fichero, "", "", ""))
        For Each Sql As String In Filas
            Assert.Equal(1, UtilidadesAccesos.EjecutarConsultaSinResultados(Conexion, 0, Sql, Nothing, "", 0))
        Next
        UtilidadesAccesos.CerrarConexion(Conexion, True, "")
        Return Fichero
    End Function

    ''' <summary>Writes controlador.ini with an Access database and the extra "Seccion|Clave=Valor" keys.</summary>
    Public Sub Configurado(BaseDatos As String, ParamArray Claves() As String)
        Dim Ini As New JaltaNix.Utilidades.Sistema.Ini
        File.Delete(FicheroIni)
        Ini.IniWrite(FicheroIni, "Ubicacion", "UbicacionAccess", BaseDatos)
        Ini.IniWrite(FicheroIni, "Ubicacion", "TipoBaseDatos", "0")
        For Each Clave As String In Claves
            Dim Partes() As String = Clave.Split("|"c, "="c)
            Ini.IniWrite(FicheroIni, Partes(0), Partes(1), Partes(2))
        Next
    End Sub

    ''' <summary>Lets the program handle its pending messages (posted events, timers) for a while.</summary>
    Public Sub Esperar(Milisegundos As Integer)
        Dim Hasta As Date = Now.AddMilliseconds(Milisegundos)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < Hasta
    End Sub

    ''' <summary>The rows of the standard test database: three control points of three kinds, their readers, three cards.</summary>
    Public ReadOnly DatosBase As String() = {
        "INSERT INTO Terminales VALUES (1,'Puerta principal',1,13)",
        "INSERT INTO Terminales VALUES (2,'Torno parking',1,14)",
        "INSERT INTO Terminales VALUES (3,'Recepción',1,15)",
        "INSERT INTO Lectores VALUES (1,1,'Entrada',1,'A1')",
        "INSERT INTO Lectores VALUES (1,2,'Salida',2,'A2')",
        "INSERT INTO Lectores VALUES (2,1,'Torno',1,'')",
        "INSERT INTO Lectores VALUES (3,1,'Teclado',1,'')",
        "INSERT INTO Tarjetas VALUES (1001,10,'Ana García',0,1,NULL)",
        "INSERT INTO Tarjetas VALUES (1002,11,'Luis Pérez',0,0,NULL)",
        "INSERT INTO Tarjetas VALUES (1003,12,'Eva Ruiz',0,1,'2020-01-01 00:00:00')"}

    ''' <summary>Starts the program over the standard database plus Filas, with the ini keys given.</summary>
    Public Function Arrancar(Filas As String(), ParamArray Claves() As String) As frmPrincipal
        Configurado(BaseNueva(DatosBase.Concat(Filas).ToArray), Claves)
        Dim Principal As New frmPrincipal
        Principal.Show()
        Activar(Principal)
        Esperar(100)
        Return Principal
    End Function

    ''' <summary>Types the text on the keyboard (the form previews the keys), then Enter.</summary>
    Public Sub Teclear(Ventana As Form, Texto As String)
        Dim Pulsar As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each Tecla As Keys In Texto.Select(Function(c) CType(AscW(c), Keys)).Concat({Keys.Enter})
            Pulsar.Invoke(Ventana, {New KeyEventArgs(Tecla)})
        Next
    End Sub

    ''' <summary>One value read from the program's open database.</summary>
    Public Function Consultar(Sql As String) As Object
        Return UtilidadesAccesos.EjecutarConsultaPrimeraColumna(General.oConexion, 0, Sql)
    End Function

    ''' <summary>Gives up the shared connection a test left open.</summary>
    Public Sub CerrarConexiones()
        UtilidadesAccesos.CerrarConexion(General.oConexion, True, "")
    End Sub

End Module
