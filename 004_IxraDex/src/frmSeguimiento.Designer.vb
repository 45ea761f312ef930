<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeguimiento
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim jgVisor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeguimiento))
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.JanusSuperTip1 = New Janus.Windows.Common.JanusSuperTip(Me.components)
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.btnSalir = New Janus.Windows.EditControls.UIButton()
        Me.btnReset = New Janus.Windows.EditControls.UIButton()
        Me.gbOpciones = New Janus.Windows.EditControls.UIGroupBox()
        Me.dtFechaReferencia = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbSalida = New System.Windows.Forms.RadioButton()
        Me.rbEntrada = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gdDatos = New Janus.Windows.EditControls.UIGroupBox()
        Me.jgVisor = New Janus.Windows.GridEX.GridEX()
        Me.btnActualizar = New Janus.Windows.EditControls.UIButton()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbOpciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbOpciones.SuspendLayout()
        CType(Me.gdDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gdDatos.SuspendLayout()
        CType(Me.jgVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'JanusSuperTip1
        '
        Me.JanusSuperTip1.AutoPopDelay = 2000
        Me.JanusSuperTip1.ImageList = Nothing
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.Icon = CType(resources.GetObject("btnSalir.Icon"), System.Drawing.Icon)
        Me.btnSalir.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnSalir.Location = New System.Drawing.Point(596, 442)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(118, 52)
        Me.btnSalir.TabIndex = 8
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnSalir.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.Icon = CType(resources.GetObject("btnReset.Icon"), System.Drawing.Icon)
        Me.btnReset.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnReset.Location = New System.Drawing.Point(348, 442)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(118, 52)
        Me.btnReset.TabIndex = 7
        Me.btnReset.Text = "Resetear AntiPassBack"
        Me.btnReset.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnReset.VisualStyleManager = Me.VisualStyleManager1
        '
        'gbOpciones
        '
        Me.gbOpciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOpciones.Controls.Add(Me.dtFechaReferencia)
        Me.gbOpciones.Controls.Add(Me.Label2)
        Me.gbOpciones.Controls.Add(Me.rbSalida)
        Me.gbOpciones.Controls.Add(Me.rbEntrada)
        Me.gbOpciones.Controls.Add(Me.Label1)
        Me.gbOpciones.Location = New System.Drawing.Point(1, 1)
        Me.gbOpciones.Name = "gbOpciones"
        Me.gbOpciones.Size = New System.Drawing.Size(713, 117)
        Me.gbOpciones.TabIndex = 9
        Me.gbOpciones.Text = "Opciones"
        Me.gbOpciones.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        Me.gbOpciones.VisualStyleManager = Me.VisualStyleManager1
        '
        'dtFechaReferencia
        '
        Me.dtFechaReferencia.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFechaReferencia.Location = New System.Drawing.Point(344, 14)
        Me.dtFechaReferencia.Name = "dtFechaReferencia"
        Me.dtFechaReferencia.Size = New System.Drawing.Size(107, 20)
        Me.dtFechaReferencia.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(243, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Fecha Referencia:"
        '
        'rbSalida
        '
        Me.rbSalida.AutoSize = True
        Me.rbSalida.Location = New System.Drawing.Point(171, 17)
        Me.rbSalida.Name = "rbSalida"
        Me.rbSalida.Size = New System.Drawing.Size(54, 17)
        Me.rbSalida.TabIndex = 2
        Me.rbSalida.Text = "Salida"
        Me.rbSalida.UseVisualStyleBackColor = True
        '
        'rbEntrada
        '
        Me.rbEntrada.AutoSize = True
        Me.rbEntrada.Checked = True
        Me.rbEntrada.Location = New System.Drawing.Point(103, 17)
        Me.rbEntrada.Name = "rbEntrada"
        Me.rbEntrada.Size = New System.Drawing.Size(62, 17)
        Me.rbEntrada.TabIndex = 1
        Me.rbEntrada.TabStop = True
        Me.rbEntrada.Text = "Entrada"
        Me.rbEntrada.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Disponible como:"
        '
        'gdDatos
        '
        Me.gdDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gdDatos.Controls.Add(Me.jgVisor)
        Me.gdDatos.Location = New System.Drawing.Point(1, 47)
        Me.gdDatos.Name = "gdDatos"
        Me.gdDatos.Size = New System.Drawing.Size(713, 389)
        Me.gdDatos.TabIndex = 10
        Me.gdDatos.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        Me.gdDatos.VisualStyleManager = Me.VisualStyleManager1
        '
        'jgVisor
        '
        Me.jgVisor.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jgVisor.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Me.jgVisor.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><GroupByBoxInfo>Arras" & _
            "tre una columna del listado para agrupar los datos</GroupByBoxInfo></LocalizableD" & _
            "ata>"
        jgVisor_DesignTimeLayout.LayoutString = resources.GetString("jgVisor_DesignTimeLayout.LayoutString")
        Me.jgVisor.DesignTimeLayout = jgVisor_DesignTimeLayout
        Me.jgVisor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jgVisor.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.jgVisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.jgVisor.GroupByBoxVisible = False
        Me.jgVisor.Location = New System.Drawing.Point(3, 8)
        Me.jgVisor.Name = "jgVisor"
        Me.jgVisor.Size = New System.Drawing.Size(707, 378)
        Me.jgVisor.TabIndex = 2
        Me.jgVisor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'btnActualizar
        '
        Me.btnActualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActualizar.Icon = CType(resources.GetObject("btnActualizar.Icon"), System.Drawing.Icon)
        Me.btnActualizar.ImageSize = New System.Drawing.Size(32, 32)
        Me.btnActualizar.Location = New System.Drawing.Point(472, 442)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(118, 52)
        Me.btnActualizar.TabIndex = 11
        Me.btnActualizar.Text = "Actualizar"
        Me.btnActualizar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        Me.btnActualizar.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmSeguimiento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(719, 497)
        Me.Controls.Add(Me.btnActualizar)
        Me.Controls.Add(Me.gdDatos)
        Me.Controls.Add(Me.gbOpciones)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnReset)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSeguimiento"
        Me.Text = "Seguimiento"
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbOpciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbOpciones.ResumeLayout(False)
        Me.gbOpciones.PerformLayout()
        CType(Me.gdDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gdDatos.ResumeLayout(False)
        CType(Me.jgVisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents JanusSuperTip1 As Janus.Windows.Common.JanusSuperTip
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents btnSalir As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnReset As Janus.Windows.EditControls.UIButton
    Friend WithEvents gdDatos As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents jgVisor As Janus.Windows.GridEX.GridEX
    Friend WithEvents gbOpciones As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents rbSalida As System.Windows.Forms.RadioButton
    Friend WithEvents rbEntrada As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtFechaReferencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnActualizar As Janus.Windows.EditControls.UIButton
End Class
