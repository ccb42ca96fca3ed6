<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowUploadResource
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowUploadResource))
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.cboResource = New System.Windows.Forms.ComboBox()
        Me.lblRecurso = New System.Windows.Forms.Label()
        Me.btnSalir = New FontAwesome.Sharp.IconButton()
        Me.btnAceptar = New FontAwesome.Sharp.IconButton()
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.PanelTitle.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTitle
        '
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.PanelTitle, True)
        Me.RequiredValidator1.SetDisplayName(Me.PanelTitle, Global.FIn.rIn.ITCVBn)
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.PanelTitle.Name = Global.FIn.rIn.ITCVVF
        Me.RequiredValidator1.SetRequired(Me.PanelTitle, False)
        Me.PanelTitle.Size = New System.Drawing.Size(800, 27)
        Me.PanelTitle.TabIndex = 1
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = Global.FIn.rIn.ITCVVG
        Me.lblFormTitle.Size = New System.Drawing.Size(74, 13)
        Me.lblFormTitle.TabIndex = 1
        Me.lblFormTitle.Text = Global.FIn.rIn.yIn
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.AutoSize = True
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(776, 4)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.btnExit.Name = Global.FIn.rIn.ITCVvT
        Me.btnExit.Size = New System.Drawing.Size(24, 23)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = Global.FIn.rIn.IZzaZ
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'PanelBody
        '
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.cboResource)
        Me.PanelBody.Controls.Add(Me.lblRecurso)
        Me.PanelBody.Controls.Add(Me.btnSalir)
        Me.PanelBody.Controls.Add(Me.btnAceptar)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.PanelBody, True)
        Me.RequiredValidator1.SetDisplayName(Me.PanelBody, Global.FIn.rIn.ITCVBn)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBody.Location = New System.Drawing.Point(0, 27)
        Me.PanelBody.Name = Global.FIn.rIn.JII
        Me.RequiredValidator1.SetRequired(Me.PanelBody, False)
        Me.PanelBody.Size = New System.Drawing.Size(800, 507)
        Me.PanelBody.TabIndex = 2
        '
        'cboResource
        '
        Me.cboResource.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboResource.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboResource, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboResource, Global.FIn.rIn.ITCVBn)
        Me.cboResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResource.FormattingEnabled = True
        Me.cboResource.Location = New System.Drawing.Point(67, 10)
        Me.cboResource.Name = Global.FIn.rIn.IZzdU
        Me.RequiredValidator1.SetRequired(Me.cboResource, False)
        Me.cboResource.Size = New System.Drawing.Size(455, 21)
        Me.cboResource.TabIndex = 4
        '
        'lblRecurso
        '
        Me.lblRecurso.AutoSize = True
        Me.lblRecurso.Location = New System.Drawing.Point(11, 13)
        Me.lblRecurso.Name = Global.FIn.rIn.IZzdT
        Me.lblRecurso.Size = New System.Drawing.Size(50, 13)
        Me.lblRecurso.TabIndex = 3
        Me.lblRecurso.Text = Global.FIn.rIn.IZzdH
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.ForeColor = System.Drawing.Color.Black
        Me.btnSalir.IconChar = Global.FontAwesome.Sharp.IconChar.SignOutAlt
        Me.btnSalir.IconColor = System.Drawing.Color.Black
        Me.btnSalir.IconFont = Global.FontAwesome.Sharp.IconFont.Auto
        Me.btnSalir.IconSize = 28
        Me.btnSalir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.Location = New System.Drawing.Point(698, 457)
        Me.btnSalir.Name = Global.FIn.rIn.JboO
        Me.btnSalir.Size = New System.Drawing.Size(89, 40)
        Me.btnSalir.TabIndex = 6
        Me.btnSalir.Text = Global.FIn.rIn.JbpD
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAceptar.ForeColor = System.Drawing.Color.Black
        Me.btnAceptar.IconChar = Global.FontAwesome.Sharp.IconChar.Check
        Me.btnAceptar.IconColor = System.Drawing.Color.Black
        Me.btnAceptar.IconFont = Global.FontAwesome.Sharp.IconFont.Auto
        Me.btnAceptar.IconSize = 28
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(601, 457)
        Me.btnAceptar.Name = Global.FIn.rIn.IZzcO
        Me.btnAceptar.Size = New System.Drawing.Size(90, 40)
        Me.btnAceptar.TabIndex = 5
        Me.btnAceptar.Text = Global.FIn.rIn.IZzcE
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAceptar.UseVisualStyleBackColor = True
        '
        'RequiredValidator1
        '
        Me.RequiredValidator1.BlinkRate = 250
        Me.RequiredValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.RequiredValidator1.CustomValidationHolder = Nothing
        Me.RequiredValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.RequiredValidator1.TooltipProvider = Nothing
        '
        'ValidationManager1
        '
        Me.ValidationManager1.CustomValidationHolder = Nothing
        Me.ValidationManager1.CustomValidator = Nothing
        Me.ValidationManager1.RequiredValidator = Me.RequiredValidator1
        Me.ValidationManager1.TextboxValidator = Nothing
        '
        'ShowUploadResource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 534)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelTitle)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, Global.FIn.rIn.ITCVBn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject(Global.FIn.rIn.Jaio), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Global.FIn.rIn.JbpV
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = Global.FIn.rIn.yIn
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents lblFormTitle As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents btnSalir As FontAwesome.Sharp.IconButton
    Friend WithEvents btnAceptar As FontAwesome.Sharp.IconButton
    Friend WithEvents lblRecurso As System.Windows.Forms.Label
    Friend WithEvents cboResource As System.Windows.Forms.ComboBox
    Friend WithEvents lvDeclarations As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblPuestoDestino As System.Windows.Forms.Label
    Friend WithEvents cboPuestoDestino As System.Windows.Forms.ComboBox
    Friend WithEvents txtInfoAdic As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoAdic As System.Windows.Forms.Label
    Friend WithEvents RequiredValidator1 As WelbeTo.RequiredValidator
    Friend WithEvents ValidationManager1 As WelbeTo.ValidationManager
End Class
