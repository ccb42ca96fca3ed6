<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewReport))
        Me.lblImportador = New System.Windows.Forms.Label()
        Me.lblAduana = New System.Windows.Forms.Label()
        Me.lblCuitImp = New System.Windows.Forms.Label()
        Me.lblCodAdu = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnExportValidDeclarations = New FontAwesome.Sharp.IconButton()
        Me.txtFilterValid = New System.Windows.Forms.TextBox()
        Me.lblFilterValid = New System.Windows.Forms.Label()
        Me.lvDeclarationVal = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnExportInvalidDeclarations = New FontAwesome.Sharp.IconButton()
        Me.lblFilterInvalid = New System.Windows.Forms.Label()
        Me.txtFilterInValid = New System.Windows.Forms.TextBox()
        Me.lvDeclarationInVal = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnBorrar = New FontAwesome.Sharp.IconButton()
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.SuspendLayout
        '
        'lblImportador
        '
        Me.lblImportador.AutoSize = true
        Me.lblImportador.ForeColor = System.Drawing.Color.Black
        Me.lblImportador.Location = New System.Drawing.Point(9, 15)
        Me.lblImportador.Name = "lblImportador"
        Me.lblImportador.Size = New System.Drawing.Size(95, 13)
        Me.lblImportador.TabIndex = 0
        Me.lblImportador.Text = "Nombre aduana:"
        '
        'lblAduana
        '
        Me.lblAduana.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblAduana.AutoSize = true
        Me.lblAduana.ForeColor = System.Drawing.Color.Black
        Me.lblAduana.Location = New System.Drawing.Point(617, 15)
        Me.lblAduana.Name = "lblAduana"
        Me.lblAduana.Size = New System.Drawing.Size(47, 13)
        Me.lblAduana.TabIndex = 2
        Me.lblAduana.Text = "Aduana:"
        '
        'lblCuitImp
        '
        Me.lblCuitImp.AutoSize = true
        Me.lblCuitImp.ForeColor = System.Drawing.Color.Black
        Me.lblCuitImp.Location = New System.Drawing.Point(142, 15)
        Me.lblCuitImp.Name = "lblCuitImp"
        Me.lblCuitImp.Size = New System.Drawing.Size(23, 13)
        Me.lblCuitImp.TabIndex = 1
        Me.lblCuitImp.Text = "CUIT"
        '
        'lblCodAdu
        '
        Me.lblCodAdu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblCodAdu.AutoSize = true
        Me.lblCodAdu.ForeColor = System.Drawing.Color.Black
        Me.lblCodAdu.Location = New System.Drawing.Point(688, 15)
        Me.lblCodAdu.Name = "lblCodAdu"
        Me.lblCodAdu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodAdu.Size = New System.Drawing.Size(25, 13)
        Me.lblCodAdu.TabIndex = 3
        Me.lblCodAdu.Text = "116"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 35)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 494)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.btnExportValidDeclarations)
        Me.TabPage1.Controls.Add(Me.txtFilterValid)
        Me.TabPage1.Controls.Add(Me.lblFilterValid)
        Me.TabPage1.Controls.Add(Me.lvDeclarationVal)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(718, 468)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Válidas"
        '
        'btnExportValidDeclarations
        '
        Me.btnExportValidDeclarations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportValidDeclarations.ForeColor = System.Drawing.Color.Black
        Me.btnExportValidDeclarations.IconChar = FontAwesome.Sharp.IconChar.FileExcel
        Me.btnExportValidDeclarations.IconColor = System.Drawing.Color.Black
        Me.btnExportValidDeclarations.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnExportValidDeclarations.IconSize = 28
        Me.btnExportValidDeclarations.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportValidDeclarations.Location = New System.Drawing.Point(6, 3)
        Me.btnExportValidDeclarations.Name = "btnExportValidDeclarations"
        Me.btnExportValidDeclarations.Size = New System.Drawing.Size(47, 36)
        Me.btnExportValidDeclarations.TabIndex = 5
        Me.btnExportValidDeclarations.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportValidDeclarations.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportValidDeclarations.UseVisualStyleBackColor = true
        '
        'txtFilterValid
        '
        Me.txtFilterValid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtFilterValid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFilterValid.Location = New System.Drawing.Point(569, 12)
        Me.txtFilterValid.MaxLength = 30
        Me.txtFilterValid.Name = "txtFilterValid"
        Me.txtFilterValid.Size = New System.Drawing.Size(143, 20)
        Me.txtFilterValid.TabIndex = 7
        '
        'lblFilterValid
        '
        Me.lblFilterValid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblFilterValid.AutoSize = true
        Me.lblFilterValid.ForeColor = System.Drawing.Color.Black
        Me.lblFilterValid.Location = New System.Drawing.Point(510, 14)
        Me.lblFilterValid.Name = "lblFilterValid"
        Me.lblFilterValid.Size = New System.Drawing.Size(35, 13)
        Me.lblFilterValid.TabIndex = 6
        Me.lblFilterValid.Text = "Filtro:"
        '
        'lvDeclarationVal
        '
        Me.lvDeclarationVal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.lvDeclarationVal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader17, Me.ColumnHeader1, Me.ColumnHeader7, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvDeclarationVal.FullRowSelect = true
        Me.lvDeclarationVal.HideSelection = false
        Me.lvDeclarationVal.Location = New System.Drawing.Point(3, 45)
        Me.lvDeclarationVal.MultiSelect = false
        Me.lvDeclarationVal.Name = "lvDeclarationVal"
        Me.lvDeclarationVal.Size = New System.Drawing.Size(715, 420)
        Me.lvDeclarationVal.TabIndex = 8
        Me.lvDeclarationVal.UseCompatibleStateImageBehavior = false
        Me.lvDeclarationVal.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "CDD`GR"
        Me.ColumnHeader8.Width = 73
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "CDD`BUR"
        Me.ColumnHeader17.Width = 130
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Importador"
        Me.ColumnHeader1.Width = 149
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Fec. Oficializ."
        Me.ColumnHeader7.Width = 86
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Estado"
        Me.ColumnHeader2.Width = 85
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Estado BUL"
        Me.ColumnHeader3.Width = 69
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Descripción"
        Me.ColumnHeader4.Width = 94
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.btnExportInvalidDeclarations)
        Me.TabPage2.Controls.Add(Me.lblFilterInvalid)
        Me.TabPage2.Controls.Add(Me.txtFilterInValid)
        Me.TabPage2.Controls.Add(Me.lvDeclarationInVal)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(718, 468)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Inválidas"
        '
        'btnExportInvalidDeclarations
        '
        Me.btnExportInvalidDeclarations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportInvalidDeclarations.ForeColor = System.Drawing.Color.Black
        Me.btnExportInvalidDeclarations.IconChar = FontAwesome.Sharp.IconChar.FileExcel
        Me.btnExportInvalidDeclarations.IconColor = System.Drawing.Color.Black
        Me.btnExportInvalidDeclarations.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnExportInvalidDeclarations.IconSize = 28
        Me.btnExportInvalidDeclarations.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportInvalidDeclarations.Location = New System.Drawing.Point(6, 3)
        Me.btnExportInvalidDeclarations.Name = "btnExportInvalidDeclarations"
        Me.btnExportInvalidDeclarations.Size = New System.Drawing.Size(47, 36)
        Me.btnExportInvalidDeclarations.TabIndex = 9
        Me.btnExportInvalidDeclarations.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportInvalidDeclarations.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportInvalidDeclarations.UseVisualStyleBackColor = true
        '
        'lblFilterInvalid
        '
        Me.lblFilterInvalid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblFilterInvalid.AutoSize = true
        Me.lblFilterInvalid.ForeColor = System.Drawing.Color.Black
        Me.lblFilterInvalid.Location = New System.Drawing.Point(510, 14)
        Me.lblFilterInvalid.Name = "lblFilterInvalid"
        Me.lblFilterInvalid.Size = New System.Drawing.Size(35, 13)
        Me.lblFilterInvalid.TabIndex = 10
        Me.lblFilterInvalid.Text = "Filtro:"
        '
        'txtFilterInValid
        '
        Me.txtFilterInValid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtFilterInValid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFilterInValid.ForeColor = System.Drawing.Color.Black
        Me.txtFilterInValid.Location = New System.Drawing.Point(569, 12)
        Me.txtFilterInValid.MaxLength = 30
        Me.txtFilterInValid.Name = "txtFilterInValid"
        Me.txtFilterInValid.Size = New System.Drawing.Size(143, 20)
        Me.txtFilterInValid.TabIndex = 11
        '
        'lvDeclarationInVal
        '
        Me.lvDeclarationInVal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.lvDeclarationInVal.CheckBoxes = true
        Me.lvDeclarationInVal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader18, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader5})
        Me.lvDeclarationInVal.FullRowSelect = true
        Me.lvDeclarationInVal.HideSelection = false
        Me.lvDeclarationInVal.Location = New System.Drawing.Point(3, 45)
        Me.lvDeclarationInVal.MultiSelect = false
        Me.lvDeclarationInVal.Name = "lvDeclarationInVal"
        Me.lvDeclarationInVal.Size = New System.Drawing.Size(712, 420)
        Me.lvDeclarationInVal.TabIndex = 12
        Me.lvDeclarationInVal.UseCompatibleStateImageBehavior = false
        Me.lvDeclarationInVal.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "CDD`GR"
        Me.ColumnHeader9.Width = 79
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "CDD`BUR"
        Me.ColumnHeader18.Width = 132
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Importador"
        Me.ColumnHeader10.Width = 111
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Fec. Oficializ."
        Me.ColumnHeader11.Width = 88
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Estado"
        Me.ColumnHeader12.Width = 85
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Estado BUL"
        Me.ColumnHeader13.Width = 69
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "# Items"
        Me.ColumnHeader14.Width = 53
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "# Items válidos"
        Me.ColumnHeader15.Width = 73
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "# Items inválidos"
        Me.ColumnHeader16.Width = 74
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Descripción"
        Me.ColumnHeader5.Width = 89
        '
        'btnBorrar
        '
        Me.btnBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrar.ForeColor = System.Drawing.Color.Black
        Me.btnBorrar.IconChar = FontAwesome.Sharp.IconChar.TrashAlt
        Me.btnBorrar.IconColor = System.Drawing.Color.Black
        Me.btnBorrar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnBorrar.IconSize = 28
        Me.btnBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrar.Location = New System.Drawing.Point(637, 533)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(89, 36)
        Me.btnBorrar.TabIndex = 13
        Me.btnBorrar.Text = "Borrar"
        Me.btnBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBorrar.UseVisualStyleBackColor = true
        '
        'ViewReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnBorrar)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblCodAdu)
        Me.Controls.Add(Me.lblCuitImp)
        Me.Controls.Add(Me.lblAduana)
        Me.Controls.Add(Me.lblImportador)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "ViewReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vista Previa Reporte"
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents lblImportador As Label
    Friend WithEvents lblAduana As Label
    Friend WithEvents lblCuitImp As Label
    Friend WithEvents lblCodAdu As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents lvDeclarationVal As ListView
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents lvDeclarationInVal As ListView
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents btnBorrar As FontAwesome.Sharp.IconButton
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents btnExportInvalidDeclarations As FontAwesome.Sharp.IconButton
    Friend WithEvents lblFilterInvalid As Label
    Friend WithEvents txtFilterInValid As TextBox
    Friend WithEvents lblFilterValid As Label
    Friend WithEvents txtFilterValid As TextBox
    Friend WithEvents btnExportValidDeclarations As FontAwesome.Sharp.IconButton
End Class
