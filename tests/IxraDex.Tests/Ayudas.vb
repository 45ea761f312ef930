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
            If Responder Is Nothing OrElse Not Responder(Ventana) Then Ventana.Close()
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

    ''' <summary>Gives up the shared connection a test left open.</summary>
    Public Sub CerrarConexiones()
        UtilidadesAccesos.CerrarConexion(General.oConexion, True, "")
    End Sub

End Module
