<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValidateDDT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ValidateDDT))
        Me.lvDeclaration = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SeleccionarPerfilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarPerilSeleccionadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnValidar = New FontAwesome.Sharp.IconButton()
        Me.btnPerfiles = New FontAwesome.Sharp.IconButton()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvDeclaration
        '
        Me.lvDeclaration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvDeclaration.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader2, Me.ColumnHeader6, Me.ColumnHeader9})
        Me.lvDeclaration.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvDeclaration.FullRowSelect = True
        Me.lvDeclaration.HideSelection = False
        Me.lvDeclaration.Location = New System.Drawing.Point(3, 4)
        Me.lvDeclaration.Name = "lvDeclaration"
        Me.lvDeclaration.Size = New System.Drawing.Size(726, 524)
        Me.lvDeclaration.TabIndex = 0
        Me.lvDeclaration.UseCompatibleStateImageBehavior = False
        Me.lvDeclaration.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "IEXT"
        Me.ColumnHeader8.Width = 92
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "IDDT"
        Me.ColumnHeader1.Width = 119
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "NIF Declarante"
        Me.ColumnHeader3.Width = 152
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Declarante"
        Me.ColumnHeader4.Width = 183
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Estado"
        Me.ColumnHeader2.Width = 83
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Items"
        Me.ColumnHeader6.Width = 77
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Observaciones"
        Me.ColumnHeader9.Width = 173
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarPerfilToolStripMenuItem, Me.BorrarPerilSeleccionadoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(210, 48)
        '
        'SeleccionarPerfilToolStripMenuItem
        '
        Me.SeleccionarPerfilToolStripMenuItem.Name = "SeleccionarPerfilToolStripMenuItem"
        Me.SeleccionarPerfilToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.SeleccionarPerfilToolStripMenuItem.Text = "Seleccionar Perfil"
        '
        'BorrarPerilSeleccionadoToolStripMenuItem
        '
        Me.BorrarPerilSeleccionadoToolStripMenuItem.Name = "BorrarPerilSeleccionadoToolStripMenuItem"
        Me.BorrarPerilSeleccionadoToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.BorrarPerilSeleccionadoToolStripMenuItem.Text = "Borrar Perfil Seleccionado"
        '
        'btnValidar
        '
        Me.btnValidar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnValidar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidar.ForeColor = System.Drawing.Color.Black
        Me.btnValidar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnValidar.IconColor = System.Drawing.Color.Black
        Me.btnValidar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnValidar.IconSize = 28
        Me.btnValidar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValidar.Location = New System.Drawing.Point(640, 533)
        Me.btnValidar.Name = "btnValidar"
        Me.btnValidar.Size = New System.Drawing.Size(89, 36)
        Me.btnValidar.TabIndex = 12
        Me.btnValidar.Text = "Validar"
        Me.btnValidar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValidar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnValidar.UseVisualStyleBackColor = True
        '
        'btnPerfiles
        '
        Me.btnPerfiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPerfiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPerfiles.ForeColor = System.Drawing.Color.Black
        Me.btnPerfiles.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnPerfiles.IconColor = System.Drawing.Color.Black
        Me.btnPerfiles.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnPerfiles.IconSize = 28
        Me.btnPerfiles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPerfiles.Location = New System.Drawing.Point(481, 533)
        Me.btnPerfiles.Name = "btnPerfiles"
        Me.btnPerfiles.Size = New System.Drawing.Size(143, 36)
        Me.btnPerfiles.TabIndex = 13
        Me.btnPerfiles.Text = "Crear perfil AR"
        Me.btnPerfiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPerfiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPerfiles.UseVisualStyleBackColor = True
        '
        'ValidateDDT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnPerfiles)
        Me.Controls.Add(Me.btnValidar)
        Me.Controls.Add(Me.lvDeclaration)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ValidateDDT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Validar DDT en AR"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvDeclaration As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SeleccionarPerfilToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarPerilSeleccionadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnValidar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnPerfiles As FontAwesome.Sharp.IconButton
End Class
