<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ProcessFile
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProcessFile))
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lvFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblDescDirectorio = New System.Windows.Forms.Label()
        Me.lblDirectorio = New System.Windows.Forms.Label()
        Me.btnSelectDespacho = New FontAwesome.Sharp.IconButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.lblProgressBar = New System.Windows.Forms.Label()
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.btnCancel = New FontAwesome.Sharp.IconButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.Location = New System.Drawing.Point(10, 486)
        Me.ProgressBar.MarqueeAnimationSpeed = 10
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(713, 30)
        Me.ProgressBar.Step = 25
        Me.ProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar.TabIndex = 14
        Me.ProgressBar.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lvFiles)
        Me.GroupBox1.Controls.Add(Me.lblDescDirectorio)
        Me.GroupBox1.Controls.Add(Me.lblDirectorio)
        Me.GroupBox1.Controls.Add(Me.btnSelectDespacho)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(713, 445)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'lvFiles
        '
        Me.lvFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvFiles.FullRowSelect = True
        Me.lvFiles.HideSelection = False
        Me.lvFiles.Location = New System.Drawing.Point(38, 42)
        Me.lvFiles.MultiSelect = False
        Me.lvFiles.Name = "lvFiles"
        Me.lvFiles.Size = New System.Drawing.Size(638, 343)
        Me.lvFiles.TabIndex = 22
        Me.lvFiles.UseCompatibleStateImageBehavior = False
        Me.lvFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nombre_Archivo"
        Me.ColumnHeader1.Width = 357
        '
        'lblDescDirectorio
        '
        Me.lblDescDirectorio.AutoSize = True
        Me.lblDescDirectorio.ForeColor = System.Drawing.Color.Black
        Me.lblDescDirectorio.Location = New System.Drawing.Point(151, 16)
        Me.lblDescDirectorio.Name = "lblDescDirectorio"
        Me.lblDescDirectorio.Size = New System.Drawing.Size(62, 13)
        Me.lblDescDirectorio.TabIndex = 21
        Me.lblDescDirectorio.Text = "Directorio..."
        '
        'lblDirectorio
        '
        Me.lblDirectorio.ForeColor = System.Drawing.Color.Black
        Me.lblDirectorio.Location = New System.Drawing.Point(35, 16)
        Me.lblDirectorio.Name = "lblDirectorio"
        Me.lblDirectorio.Size = New System.Drawing.Size(87, 13)
        Me.lblDirectorio.TabIndex = 20
        Me.lblDirectorio.Text = "Seleccione Archivo a procesar"
        '
        'btnSelectDespacho
        '
        Me.btnSelectDespacho.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSelectDespacho.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectDespacho.ForeColor = System.Drawing.Color.Black
        Me.btnSelectDespacho.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnSelectDespacho.IconColor = System.Drawing.Color.Black
        Me.btnSelectDespacho.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSelectDespacho.IconSize = 28
        Me.btnSelectDespacho.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectDespacho.Location = New System.Drawing.Point(290, 393)
        Me.btnSelectDespacho.Name = "btnSelectDespacho"
        Me.btnSelectDespacho.Size = New System.Drawing.Size(143, 40)
        Me.btnSelectDespacho.TabIndex = 19
        Me.btnSelectDespacho.Text = "   Seleccionar"
        Me.btnSelectDespacho.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelectDespacho.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelectDespacho.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Multiselect = True
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
        '
        'ValidationManager1
        '
        Me.ValidationManager1.CustomValidationHolder = Nothing
        Me.ValidationManager1.CustomValidator = Nothing
        Me.ValidationManager1.RequiredValidator = Nothing
        Me.ValidationManager1.TextboxValidator = Me.TextboxValidator1
        '
        'lblProgressBar
        '
        Me.lblProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProgressBar.AutoSize = True
        Me.lblProgressBar.ForeColor = System.Drawing.Color.Black
        Me.lblProgressBar.Location = New System.Drawing.Point(13, 466)
        Me.lblProgressBar.Name = "lblProgressBar"
        Me.lblProgressBar.Size = New System.Drawing.Size(0, 13)
        Me.lblProgressBar.TabIndex = 17
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptar.ForeColor = System.Drawing.Color.Black
        Me.btnAceptar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAceptar.IconColor = System.Drawing.Color.Black
        Me.btnAceptar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAceptar.IconSize = 28
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(617, 527)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(106, 36)
        Me.btnAceptar.TabIndex = 17
        Me.btnAceptar.Text = "   Aceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.IconChar = FontAwesome.Sharp.IconChar.TimesCircle
        Me.btnCancel.IconColor = System.Drawing.Color.Black
        Me.btnCancel.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCancel.IconSize = 28
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(10, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(98, 36)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "   Cancelar"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'ProcessFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.lblProgressBar)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ProcessFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Procesar Archivos"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents lblProgressBar As Label
    Friend WithEvents btnSelectDespacho As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnCancel As FontAwesome.Sharp.IconButton
    Friend WithEvents lvFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDescDirectorio As Label
    Friend WithEvents lblDirectorio As Label
End Class
