<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ShowInputFastFDV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnShowHelp = New FontAwesome.Sharp.IconButton()
        Me.btnAplicar = New FontAwesome.Sharp.IconButton()
        Me.txtBox = New System.Windows.Forms.TextBox()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnShowHelp)
        Me.Panel1.Controls.Add(Me.btnAplicar)
        Me.Panel1.Controls.Add(Me.txtBox)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(633, 254)
        Me.Panel1.TabIndex = 0
        '
        'btnShowHelp
        '
        Me.btnShowHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnShowHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowHelp.ForeColor = System.Drawing.Color.Black
        Me.btnShowHelp.IconChar = FontAwesome.Sharp.IconChar.LifeRing
        Me.btnShowHelp.IconColor = System.Drawing.Color.Black
        Me.btnShowHelp.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnShowHelp.IconSize = 28
        Me.btnShowHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowHelp.Location = New System.Drawing.Point(3, 209)
        Me.btnShowHelp.Name = "btnShowHelp"
        Me.btnShowHelp.Size = New System.Drawing.Size(85, 40)
        Me.btnShowHelp.TabIndex = 15
        Me.btnShowHelp.Text = "Ayuda"
        Me.btnShowHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShowHelp.UseVisualStyleBackColor = True
        '
        'btnAplicar
        '
        Me.btnAplicar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAplicar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAplicar.ForeColor = System.Drawing.Color.Black
        Me.btnAplicar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnAplicar.IconColor = System.Drawing.Color.Black
        Me.btnAplicar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAplicar.IconSize = 28
        Me.btnAplicar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicar.Location = New System.Drawing.Point(534, 209)
        Me.btnAplicar.Name = "btnAplicar"
        Me.btnAplicar.Size = New System.Drawing.Size(94, 40)
        Me.btnAplicar.TabIndex = 5
        Me.btnAplicar.Text = "Guardar"
        Me.btnAplicar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAplicar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAplicar.UseVisualStyleBackColor = True
        '
        'txtBox
        '
        Me.txtBox.Location = New System.Drawing.Point(3, 28)
        Me.txtBox.Multiline = True
        Me.txtBox.Name = "txtBox"
        Me.txtBox.Size = New System.Drawing.Size(625, 175)
        Me.txtBox.TabIndex = 2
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
        Me.lblFormTitle.Text = "Título"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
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
        'ShowInputFastFDV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(633, 254)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShowInputFastFDV"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form"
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
    Friend WithEvents txtBox As TextBox
    Friend WithEvents btnAplicar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnShowHelp As FontAwesome.Sharp.IconButton
End Class
