<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowErrors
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtItemsInval = New System.Windows.Forms.TextBox()
        Me.lblItemsInv = New System.Windows.Forms.Label()
        Me.txtItemsVal = New System.Windows.Forms.TextBox()
        Me.lblItemsVal = New System.Windows.Forms.Label()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lvShowErrors = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtItemsInval)
        Me.Panel1.Controls.Add(Me.lblItemsInv)
        Me.Panel1.Controls.Add(Me.txtItemsVal)
        Me.Panel1.Controls.Add(Me.lblItemsVal)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Controls.Add(Me.lvShowErrors)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(633, 429)
        Me.Panel1.TabIndex = 0
        '
        'txtItemsInval
        '
        Me.txtItemsInval.Location = New System.Drawing.Point(126, 350)
        Me.txtItemsInval.Multiline = True
        Me.txtItemsInval.Name = "txtItemsInval"
        Me.txtItemsInval.ReadOnly = True
        Me.txtItemsInval.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtItemsInval.Size = New System.Drawing.Size(494, 71)
        Me.txtItemsInval.TabIndex = 8
        '
        'lblItemsInv
        '
        Me.lblItemsInv.AutoSize = True
        Me.lblItemsInv.Location = New System.Drawing.Point(21, 375)
        Me.lblItemsInv.Name = "lblItemsInv"
        Me.lblItemsInv.Size = New System.Drawing.Size(93, 13)
        Me.lblItemsInv.TabIndex = 7
        Me.lblItemsInv.Text = "Artículos inválidos"
        '
        'txtItemsVal
        '
        Me.txtItemsVal.Location = New System.Drawing.Point(126, 273)
        Me.txtItemsVal.Multiline = True
        Me.txtItemsVal.Name = "txtItemsVal"
        Me.txtItemsVal.ReadOnly = True
        Me.txtItemsVal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtItemsVal.Size = New System.Drawing.Size(494, 71)
        Me.txtItemsVal.TabIndex = 6
        '
        'lblItemsVal
        '
        Me.lblItemsVal.AutoSize = True
        Me.lblItemsVal.Location = New System.Drawing.Point(21, 298)
        Me.lblItemsVal.Name = "lblItemsVal"
        Me.lblItemsVal.Size = New System.Drawing.Size(85, 13)
        Me.lblItemsVal.TabIndex = 5
        Me.lblItemsVal.Text = "Artículos válidos"
        '
        'PanelTitle
        '
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.PanelTitle.Name = "PanelTitle"
        Me.PanelTitle.Size = New System.Drawing.Size(631, 27)
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblFormTitle.TabIndex = 2
        Me.lblFormTitle.Text = "label1"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(607, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lvShowErrors
        '
        Me.lvShowErrors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvShowErrors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvShowErrors.FullRowSelect = True
        Me.lvShowErrors.HideSelection = False
        Me.lvShowErrors.Location = New System.Drawing.Point(-2, 27)
        Me.lvShowErrors.MultiSelect = False
        Me.lvShowErrors.Name = "lvShowErrors"
        Me.lvShowErrors.Size = New System.Drawing.Size(634, 240)
        Me.lvShowErrors.TabIndex = 4
        Me.lvShowErrors.UseCompatibleStateImageBehavior = False
        Me.lvShowErrors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Causante"
        Me.ColumnHeader1.Width = 105
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Artículo"
        Me.ColumnHeader2.Width = 88
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Número"
        Me.ColumnHeader3.Width = 66
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Descripción"
        Me.ColumnHeader4.Width = 345
        '
        'ShowErrors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(633, 429)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShowErrors"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ShowErrors"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanelTitle As Panel
    Friend WithEvents lblFormTitle As Label
    Friend WithEvents btnExit As Button
    Friend WithEvents lvShowErrors As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents txtItemsInval As TextBox
    Friend WithEvents lblItemsInv As Label
    Friend WithEvents txtItemsVal As TextBox
    Friend WithEvents lblItemsVal As Label
End Class
