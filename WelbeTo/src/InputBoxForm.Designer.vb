<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputBoxForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputBoxForm))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSalir = New FontAwesome.Sharp.IconButton()
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.txtInput = New System.Windows.Forms.TextBox()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.Panel1.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.Panel1.Controls.Add(Me.btnAceptar)
        Me.Panel1.Controls.Add(Me.txtInput)
        Me.Panel1.Controls.Add(Me.PanelTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 138)
        Me.Panel1.TabIndex = 1
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.IconChar = CType(62197, FontAwesome.Sharp.IconChar)
        Me.btnSalir.IconColor = System.Drawing.Color.Black
        Me.btnSalir.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSalir.IconSize = 28
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.Location = New System.Drawing.Point(461, 87)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(89, 40)
        Me.btnSalir.TabIndex = 46
        Me.btnSalir.Text = "&Salir"
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptar.ForeColor = System.Drawing.Color.Black
        Me.btnAceptar.IconChar = CType(61452, FontAwesome.Sharp.IconChar)
        Me.btnAceptar.IconColor = System.Drawing.Color.Black
        Me.btnAceptar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAceptar.IconSize = 28
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(364, 87)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 40)
        Me.btnAceptar.TabIndex = 45
        Me.btnAceptar.Text = "&Aceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'txtInput
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtInput, True)
        Me.TextboxValidator1.SetDataType(Me.txtInput, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtInput, "")
        Me.txtInput.Location = New System.Drawing.Point(45, 48)
        Me.TextboxValidator1.SetMaxValue(Me.txtInput, "")
        Me.TextboxValidator1.SetMinValue(Me.txtInput, "")
        Me.txtInput.Name = "txtInput"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtInput, "")
        Me.TextboxValidator1.SetRegularExpression(Me.txtInput, "")
        Me.TextboxValidator1.SetRequired(Me.txtInput, False)
        Me.txtInput.Size = New System.Drawing.Size(476, 20)
        Me.txtInput.TabIndex = 44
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
        Me.PanelTitle.Size = New System.Drawing.Size(561, 27)
        Me.PanelTitle.TabIndex = 43
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 9)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(33, 13)
        Me.lblFormTitle.TabIndex = 3
        Me.lblFormTitle.Text = "Label"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(537, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'ValidationManager1
        '
        Me.ValidationManager1.CustomValidationHolder = Nothing
        Me.ValidationManager1.CustomValidator = Nothing
        Me.ValidationManager1.RequiredValidator = Nothing
        Me.ValidationManager1.TextboxValidator = Me.TextboxValidator1
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
        '
        'InputBoxForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(563, 138)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputBoxForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "InputBoxForm"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSalir As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
End Class
