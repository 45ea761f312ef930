' Part of the AMHerramientasBD stand-in: the small dialog in which the tools ask for a value
' (a text, a path, or one of a list).
Friend Class Pregunta
    Inherits Form

    Private ReadOnly m_Campo As Control

    Private Sub New(ByVal Titulo As String, ByVal Etiqueta As String, ByVal Valor As String, ByVal Opciones() As String)
        Text = Titulo
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Drawing.Size(420, 100)
        Controls.Add(New Label With {.Text = Etiqueta, .Left = 10, .Top = 10, .Width = 400})
        If Opciones Is Nothing Then
            m_Campo = New TextBox With {.Text = Valor}
        Else
            Dim Lista As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
            Lista.Items.AddRange(Opciones)
            If Lista.Items.Count > 0 Then Lista.SelectedIndex = 0
            m_Campo = Lista
        End If
        m_Campo.SetBounds(10, 32, 400, 22)
        Controls.Add(m_Campo)
        Dim Aceptar As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Left = 250, .Top = 65}
        Dim Cancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Left = 335, .Top = 65}
        Controls.AddRange({Aceptar, Cancelar})
        AcceptButton = Aceptar
        CancelButton = Cancelar
    End Sub

    ''' <summary>Asks for a value; Nothing when the user cancels.</summary>
    Public Shared Function Pedir(ByVal Titulo As String, ByVal Etiqueta As String, ByVal Valor As String, Optional ByVal Opciones() As String = Nothing) As String
        Using Dialogo As New Pregunta(Titulo, Etiqueta, Valor, Opciones)
            If Dialogo.ShowDialog() = DialogResult.OK Then Return Dialogo.m_Campo.Text
            Return Nothing
        End Using
    End Function

End Class
