' Stand-in for the maker's AmCombo record picker: a modal list of the rows of a table (or of a
' query) with a search box; Valor(n) gives the n-th field of the chosen row.
Imports System.Data.Common
Imports JaltaNix.AmAccesos

Public Class AmCombo

    ''' <summary>The picker window: Enter chooses the current row, wherever the focus is.</summary>
    Private Class Ventana
        Inherits Form

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                DialogResult = DialogResult.OK
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Private Class CampoPicker
        Public Nombre As String
        Public Titulo As String
        Public Ancho As Integer
    End Class

    Private Cadena As String = String.Empty
    Private Tabla As String = String.Empty
    Private Consulta As String = String.Empty
    Private Titulo As String = String.Empty
    Private Campos As New SortedDictionary(Of Integer, CampoPicker)
    Private Inicial As Integer
    Private Elegida As DataRow

    Public Sub Inicializar()
        Campos.Clear()
        Elegida = Nothing
        Inicial = 0
    End Sub

    Public Sub CadenaConexion(ByVal Cadena As String)
        Me.Cadena = Cadena
    End Sub

    Public Sub TablaDatos(ByVal Tabla As String)
        Me.Tabla = Tabla
    End Sub

    Public Sub Sql(ByVal Sql As String)
        Consulta = Sql
    End Sub

    Public Sub TituloSelector(ByVal Titulo As String)
        Me.Titulo = Titulo
    End Sub

    Public Sub Campo(ByVal Indice As Integer, ByVal Nombre As String, ByVal Titulo As String, ByVal Ancho As Integer, ByVal Tipo As Type)
        Campos(Indice) = New CampoPicker With {.Nombre = Nombre, .Titulo = Titulo, .Ancho = Ancho}
    End Sub

    Public Sub CampoSeleccionable(ByVal Indice As Integer, ByVal Titulo As String)
        If Campos.ContainsKey(Indice) Then Campos(Indice).Titulo = Titulo
    End Sub

    Public Sub CampoInicial(ByVal Indice As Integer)
        Inicial = Indice
    End Sub

    ''' <summary>Shows the rows; the chosen one is kept for Valor (none when cancelled).</summary>
    Public Sub Seleccionar()
        Elegida = Nothing
        Dim datos As DataTable = LeerDatos()
        If datos Is Nothing Then
            MessageBox.Show("No se han podido leer los datos", Titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Using formulario As New Ventana, buscar As New TextBox, rejilla As New DataGridView, aceptar As New Button, cancelar As New Button
            formulario.Text = Titulo
            formulario.Size = New Size(480, 400)
            formulario.StartPosition = FormStartPosition.CenterParent
            buscar.Dock = DockStyle.Top
            rejilla.Dock = DockStyle.Fill
            rejilla.ReadOnly = True
            rejilla.AllowUserToAddRows = False
            rejilla.RowHeadersVisible = False
            rejilla.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            rejilla.AutoGenerateColumns = False
            For Each c As CampoPicker In Campos.Values
                Dim columna As New DataGridViewTextBoxColumn With {.DataPropertyName = c.Nombre, .HeaderText = c.Titulo, .Visible = c.Ancho > 0}
                If c.Ancho > 0 Then columna.Width = c.Ancho
                rejilla.Columns.Add(columna)
            Next
            Dim vista As New DataView(datos)
            rejilla.DataSource = vista
            AddHandler buscar.TextChanged, Sub()
                                               If Campos.ContainsKey(Inicial) AndAlso buscar.Text <> String.Empty Then
                                                   vista.RowFilter = String.Format("Convert([{0}], 'System.String') LIKE '%{1}%'", Campos(Inicial).Nombre, buscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]"))
                                               Else
                                                   vista.RowFilter = String.Empty
                                               End If
                                           End Sub
            aceptar.Text = "Aceptar"
            aceptar.DialogResult = DialogResult.OK
            cancelar.Text = "Cancelar"
            cancelar.DialogResult = DialogResult.Cancel
            Dim botones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 34}
            botones.Controls.Add(cancelar)
            botones.Controls.Add(aceptar)
            formulario.Controls.Add(rejilla)
            formulario.Controls.Add(buscar)
            formulario.Controls.Add(botones)
            formulario.AcceptButton = aceptar
            formulario.CancelButton = cancelar
            AddHandler rejilla.CellDoubleClick, Sub() formulario.DialogResult = DialogResult.OK
            If formulario.ShowDialog() = DialogResult.OK AndAlso rejilla.CurrentRow IsNot Nothing Then
                Elegida = CType(rejilla.CurrentRow.DataBoundItem, DataRowView).Row
            End If
        End Using
    End Sub

    ''' <summary>Field n of the chosen row as text; "" when nothing was chosen.</summary>
    Public Function Valor(ByVal Indice As Integer) As String
        If Elegida Is Nothing OrElse Not Campos.ContainsKey(Indice) Then Return String.Empty
        Return Elegida(Campos(Indice).Nombre).ToString
    End Function

    ''' <summary>Reads the table or the query through the database that the OLE DB string names.</summary>
    Private Function LeerDatos() As DataTable
        Dim partes As New DbConnectionStringBuilder
        partes.ConnectionString = Cadena
        Dim valor As Func(Of String, String) = Function(k) If(partes.ContainsKey(k), partes(k).ToString, String.Empty)
        Dim tipo As Integer = If(valor("Provider").ToUpperInvariant.StartsWith("SQLOLEDB"), 1, 0)
        Dim conexion As IDbConnection = Nothing
        If Not UtilidadesAccesos.AbrirConexion(conexion, tipo, valor("Data Source"), valor("Data Source"), valor("User ID"), valor("Password"), valor("Initial Catalog")) Then Return Nothing
        Try
            Dim texto As String = If(Consulta <> String.Empty, Consulta, "Select * from " & Tabla)
            Return UtilidadesAccesos.ObtenerTablaDatos(conexion, tipo, texto, Nothing, String.Empty)
        Finally
            UtilidadesAccesos.CerrarConexion(conexion, True, String.Empty)
        End Try
    End Function

End Class
