<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SharedResources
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SharedResources))
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.lvResources = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DescargarRecursoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarInformaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarRecursoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEliminar = New FontAwesome.Sharp.IconButton()
        Me.btnSubirNuevo = New FontAwesome.Sharp.IconButton()
        Me.btnDownload = New FontAwesome.Sharp.IconButton()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.AutoSize = True
        Me.lblFilter.ForeColor = System.Drawing.Color.Black
        Me.lblFilter.Location = New System.Drawing.Point(519, 24)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(35, 13)
        Me.lblFilter.TabIndex = 0
        Me.lblFilter.Text = "Filtro:"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFilter.ForeColor = System.Drawing.Color.Black
        Me.txtFilter.Location = New System.Drawing.Point(578, 22)
        Me.txtFilter.MaxLength = 30
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(143, 20)
        Me.txtFilter.TabIndex = 1
        '
        'lvResources
        '
        Me.lvResources.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvResources.CheckBoxes = True
        Me.lvResources.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvResources.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvResources.FullRowSelect = True
        Me.lvResources.HideSelection = False
        Me.lvResources.Location = New System.Drawing.Point(0, 55)
        Me.lvResources.MultiSelect = False
        Me.lvResources.Name = "lvResources"
        Me.lvResources.Size = New System.Drawing.Size(733, 464)
        Me.lvResources.TabIndex = 2
        Me.lvResources.UseCompatibleStateImageBehavior = False
        Me.lvResources.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Recurso"
        Me.ColumnHeader1.Width = 71
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "IdentificadorExt"
        Me.ColumnHeader2.Width = 99
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Gape Alta"
        Me.ColumnHeader4.Width = 106
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nombre Recurso"
        Me.ColumnHeader3.Width = 154
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Fecha de Alta"
        Me.ColumnHeader5.Width = 140
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Cuit Importador"
        Me.ColumnHeader6.Width = 120
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Nombre Importador"
        Me.ColumnHeader7.Width = 158
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DescargarRecursoToolStripMenuItem, Me.ActualizarInformaciónToolStripMenuItem, Me.EliminarRecursoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 70)
        '
        'DescargarRecursoToolStripMenuItem
        '
        Me.DescargarRecursoToolStripMenuItem.Name = "DescargarRecursoToolStripMenuItem"
        Me.DescargarRecursoToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DescargarRecursoToolStripMenuItem.Text = "Descargar Recurso"
        '
        'ActualizarInformaciónToolStripMenuItem
        '
        Me.ActualizarInformaciónToolStripMenuItem.Name = "ActualizarInformaciónToolStripMenuItem"
        Me.ActualizarInformaciónToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ActualizarInformaciónToolStripMenuItem.Text = "Actualizar Información"
        '
        'EliminarRecursoToolStripMenuItem
        '
        Me.EliminarRecursoToolStripMenuItem.Name = "EliminarRecursoToolStripMenuItem"
        Me.EliminarRecursoToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.EliminarRecursoToolStripMenuItem.Text = "Eliminar Recurso"
        '
        'btnEliminar
        '
        Me.btnEliminar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminar.ForeColor = System.Drawing.Color.Black
        Me.btnEliminar.IconChar = FontAwesome.Sharp.IconChar.MinusCircle
        Me.btnEliminar.IconColor = System.Drawing.Color.Black
        Me.btnEliminar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnEliminar.IconSize = 28
        Me.btnEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminar.Location = New System.Drawing.Point(623, 527)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(95, 36)
        Me.btnEliminar.TabIndex = 5
        Me.btnEliminar.Text = "Borrar"
        Me.btnEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'btnSubirNuevo
        '
        Me.btnSubirNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubirNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubirNuevo.ForeColor = System.Drawing.Color.Black
        Me.btnSubirNuevo.IconChar = FontAwesome.Sharp.IconChar.CloudUploadAlt
        Me.btnSubirNuevo.IconColor = System.Drawing.Color.Black
        Me.btnSubirNuevo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSubirNuevo.IconSize = 28
        Me.btnSubirNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubirNuevo.Location = New System.Drawing.Point(503, 527)
        Me.btnSubirNuevo.Name = "btnSubirNuevo"
        Me.btnSubirNuevo.Size = New System.Drawing.Size(114, 36)
        Me.btnSubirNuevo.TabIndex = 4
        Me.btnSubirNuevo.Text = "Subir Nuevo"
        Me.btnSubirNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubirNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSubirNuevo.UseVisualStyleBackColor = True
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownload.ForeColor = System.Drawing.Color.Black
        Me.btnDownload.IconChar = FontAwesome.Sharp.IconChar.CloudDownloadAlt
        Me.btnDownload.IconColor = System.Drawing.Color.Black
        Me.btnDownload.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDownload.IconSize = 28
        Me.btnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.Location = New System.Drawing.Point(383, 527)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(114, 36)
        Me.btnDownload.TabIndex = 3
        Me.btnDownload.Text = "Descargar"
        Me.btnDownload.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'SharedResources
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.btnEliminar)
        Me.Controls.Add(Me.btnSubirNuevo)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.lvResources)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SharedResources"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Administracion Resources"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents lvResources As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnEliminar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnSubirNuevo As FontAwesome.Sharp.IconButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DescargarRecursoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarInformaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDownload As FontAwesome.Sharp.IconButton
    Friend WithEvents EliminarRecursoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
End Class
