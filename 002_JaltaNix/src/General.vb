' Holds application-wide constants (database names, titles, executable name, numeric settings) and
' shared mutable state such as the Terminal Server and SQL Server flags, licence fields and the
' database-type name table. Two helpers work on that state: one checks for a marker file in the
' working directory, the other fills the five-slot name table.
Imports Microsoft.Win32
Imports System.Windows.Forms

Public Module General

    Public Const CFECHABASESDATOS As String = "001231"
    Public Const cteMaxRegs As Integer = 1000
    Public Const CNUMEROPROGRAMA As String = "050"
    Public Const CFECHAVERSION As String = "980920"

    Public Const DB_PATRON As String = "ACCTABLA"                'nombre de la base de datos patrón
    Public Const DB_GENERAL As String = "AMACCESO"               'nombre de la base de datos general

    Public Const DB_INFORMES As String = "RPACCESO"
    Public Const DB_SISTEMA As String = "JALTANIX"               'nombre de la base de datos del sistema

    Public Const DB_ABREVIADO As String = "ACC"
    Public Const DB_APLICACIÓN As String = "ACCESOS"
    Public Const TITULOAPLICACION As String = "AMACCESO"
    Public Const TITULOREGISTRO As String = "AM-Accesos"
    Public Const NOMBREEJECUTABLE As String = "AmAccesos.exe"
    Public Const PASSWORDPROTSOFT As String = "PASSWORD_PLACEHOLDER"
    Public Const SEMILLA As Long = 4050
    Public Const SEMILLAORD As Long = 150
    Public Const FICHPROTSOFT As String = "amaccesos.lf"
    Public TerminalServer As Boolean
    Public SQLServer As Boolean
    Public IdentificadorLicencia As String
    Public IdMaquina As String
    Public NumUsuariosLicencia As Long
    Public NumeroTrabajadoresPermitidos As Long
    Public TiposBasesDatos(4) As String
    ''' <summary>
    ''' Dir returns an empty string when nothing matches the path, so the result is True only if
    ''' "TerminalAM.cnt" exists in the current directory; on an exception the message is shown and
    ''' the function falls through, returning the default False.
    ''' </summary>
    Public Function ExisteFicheroTerminalServer() As Boolean
        Try

            If Dir(System.IO.Path.Combine(System.Environment.CurrentDirectory, "TerminalAM.cnt")) <> "" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "ExisteFicheroTerminalServer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' TiposBasesDatos is declared with upper bound 4, so the five assignments fill indexes 0
    ''' through 4; until this runs every slot holds Nothing.
    ''' </summary>
    Public Sub RellenarTiposBasesDatos()
        Try
            TiposBasesDatos(0) = "Patrón"
            TiposBasesDatos(1) = "General"
            TiposBasesDatos(2) = "Informes"
            TiposBasesDatos(3) = "Local"
            TiposBasesDatos(4) = "InformesAuxiliar"
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "RellenarTiposBasesDatos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Module
