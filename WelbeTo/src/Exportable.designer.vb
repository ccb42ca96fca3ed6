<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exportable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exportable))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblInforme = New System.Windows.Forms.Label()
        Me.cboInforme = New System.Windows.Forms.ComboBox()
        Me.btnSelectExportar = New System.Windows.Forms.Button()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.lblExportar = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnModificar = New FontAwesome.Sharp.IconButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.lblInforme)
        Me.GroupBox1.Controls.Add(Me.cboInforme)
        Me.GroupBox1.Controls.Add(Me.btnSelectExportar)
        Me.GroupBox1.Controls.Add(Me.txtDir)
        Me.GroupBox1.Controls.Add(Me.lblExportar)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(62, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(608, 114)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblInforme
        '
        Me.lblInforme.AutoSize = True
        Me.lblInforme.Location = New System.Drawing.Point(6, 28)
        Me.lblInforme.Name = "lblInforme"
        Me.lblInforme.Size = New System.Drawing.Size(45, 13)
        Me.lblInforme.TabIndex = 5
        Me.lblInforme.Text = "Informe:"
        '
        'cboInforme
        '
        Me.cboInforme.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboInforme.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboInforme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInforme.FormattingEnabled = True
        Me.cboInforme.Location = New System.Drawing.Point(104, 25)
        Me.cboInforme.Name = "cboInforme"
        Me.cboInforme.Size = New System.Drawing.Size(455, 21)
        Me.cboInforme.TabIndex = 0
        '
        'btnSelectExportar
        '
        Me.btnSelectExportar.AutoSize = True
        Me.btnSelectExportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectExportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectExportar.Location = New System.Drawing.Point(565, 68)
        Me.btnSelectExportar.Name = "btnSelectExportar"
        Me.btnSelectExportar.Size = New System.Drawing.Size(29, 27)
        Me.btnSelectExportar.TabIndex = 1
        Me.btnSelectExportar.Text = ":"
        Me.btnSelectExportar.UseVisualStyleBackColor = True
        '
        'txtDir
        '
        Me.txtDir.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDir.Enabled = False
        Me.txtDir.Location = New System.Drawing.Point(104, 69)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(455, 20)
        Me.txtDir.TabIndex = 4
        '
        'lblExportar
        '
        Me.lblExportar.AutoSize = True
        Me.lblExportar.Location = New System.Drawing.Point(6, 72)
        Me.lblExportar.Name = "lblExportar"
        Me.lblExportar.Size = New System.Drawing.Size(64, 13)
        Me.lblExportar.TabIndex = 6
        Me.lblExportar.Text = "Exportar en:"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "csv"
        Me.SaveFileDialog1.Filter = "Archivos CSV |*.csv"
        '
        'btnModificar
        '
        Me.btnModificar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnModificar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModificar.ForeColor = System.Drawing.Color.Black
        Me.btnModificar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnModificar.IconColor = System.Drawing.Color.Black
        Me.btnModificar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnModificar.IconSize = 28
        Me.btnModificar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificar.Location = New System.Drawing.Point(580, 316)
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(90, 40)
        Me.btnModificar.TabIndex = 37
        Me.btnModificar.Text = "Exportar"
        Me.btnModificar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnModificar.UseVisualStyleBackColor = True
        '
        'Exportable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnModificar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Exportable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reportes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectExportar As System.Windows.Forms.Button
    Friend WithEvents txtDir As TextBox
    Friend WithEvents lblExportar As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents lblInforme As Label
    Friend WithEvents cboInforme As ComboBox
    Friend WithEvents btnModificar As FontAwesome.Sharp.IconButton
End Class
