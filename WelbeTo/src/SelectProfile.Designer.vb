<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectProfile
    Inherits CustomDialog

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectProfile))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnNewProfile = New FontAwesome.Sharp.IconButton()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnCancel = New FontAwesome.Sharp.IconButton()
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.lvPerfiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnNewProfile)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Controls.Add(Me.lvPerfiles)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = Global.WelbeTo.My.Resources.strings.Panel1
        Me.Panel1.Size = New System.Drawing.Size(392, 418)
        Me.Panel1.TabIndex = 0
        '
        'btnNewProfile
        '
        Me.btnNewProfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewProfile.ForeColor = System.Drawing.Color.Black
        Me.btnNewProfile.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnNewProfile.IconColor = System.Drawing.Color.Black
        Me.btnNewProfile.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnNewProfile.IconSize = 28
        Me.btnNewProfile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewProfile.Location = New System.Drawing.Point(3, 372)
        Me.btnNewProfile.Name = Global.WelbeTo.My.Resources.strings.btnNewProfile
        Me.btnNewProfile.Size = New System.Drawing.Size(106, 40)
        Me.btnNewProfile.TabIndex = 5
        Me.btnNewProfile.Text = Global.WelbeTo.My.Resources.strings.btnNewProfile1
        Me.btnNewProfile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewProfile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNewProfile.UseVisualStyleBackColor = True
        Me.btnNewProfile.Visible = False
        '
        'PanelTitle
        '
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.PanelTitle.Name = Global.WelbeTo.My.Resources.strings.PanelTitle
        Me.PanelTitle.Size = New System.Drawing.Size(390, 27)
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 9)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = Global.WelbeTo.My.Resources.strings.lblFormTitle
        Me.lblFormTitle.Size = New System.Drawing.Size(101, 13)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = Global.WelbeTo.My.Resources.strings.lblFormTitle2
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(366, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = Global.WelbeTo.My.Resources.strings.btnExit
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = Global.WelbeTo.My.Resources.strings.btnExit1
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.IconChar = FontAwesome.Sharp.IconChar.TimesCircle
        Me.btnCancel.IconColor = System.Drawing.Color.Black
        Me.btnCancel.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCancel.IconSize = 28
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(294, 372)
        Me.btnCancel.Name = Global.WelbeTo.My.Resources.strings.btCancelar
        Me.btnCancel.Size = New System.Drawing.Size(93, 40)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = Global.WelbeTo.My.Resources.strings.btCancelar3
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptar.ForeColor = System.Drawing.Color.Black
        Me.btnAceptar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAceptar.IconColor = System.Drawing.Color.Black
        Me.btnAceptar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAceptar.IconSize = 28
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(192, 372)
        Me.btnAceptar.Name = Global.WelbeTo.My.Resources.strings.btLogin
        Me.btnAceptar.Size = New System.Drawing.Size(90, 40)
        Me.btnAceptar.TabIndex = 6
        Me.btnAceptar.Text = Global.WelbeTo.My.Resources.strings.btLogin1
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'lvPerfiles
        '
        Me.lvPerfiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvPerfiles.FullRowSelect = True
        Me.lvPerfiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvPerfiles.HideSelection = False
        Me.lvPerfiles.Location = New System.Drawing.Point(-1, 27)
        Me.lvPerfiles.MultiSelect = False
        Me.lvPerfiles.Name = Global.WelbeTo.My.Resources.strings.lvPerfiles
        Me.lvPerfiles.Size = New System.Drawing.Size(392, 340)
        Me.lvPerfiles.TabIndex = 4
        Me.lvPerfiles.UseCompatibleStateImageBehavior = False
        Me.lvPerfiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = Global.WelbeTo.My.Resources.strings.ColumnHeader11
        Me.ColumnHeader1.Width = 366
        '
        'SelectProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(392, 418)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.strings.DefaultFontName, 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject(Global.WelbeTo.My.Resources.strings.Icono), System.Drawing.Icon)
        Me.Name = Global.WelbeTo.My.Resources.strings.SelectProfile
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.WelbeTo.My.Resources.strings.lblFormTitle2
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
    Friend WithEvents lvPerfiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnNewProfile As FontAwesome.Sharp.IconButton
End Class
