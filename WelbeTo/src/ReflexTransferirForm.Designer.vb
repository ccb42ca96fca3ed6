<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReflexTransferirForm
    Inherits System.Windows.Forms.Form
    Friend WithEvents RequiredValidator1 As WelbeTo.RequiredValidator
    Friend WithEvents ValidationManager1 As WelbeTo.ValidationManager
    Friend WithEvents btnConfirmar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnIDDT As System.Windows.Forms.Button
    Friend WithEvents txtIDDT As System.Windows.Forms.TextBox
    Friend WithEvents cboAduana As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextboxValidator1 As WelbeTo.TextboxValidator
    Friend WithEvents txtCuit As System.Windows.Forms.TextBox
    Friend WithEvents lblCuit As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReflexTransferirForm))
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.btnConfirmar = New FontAwesome.Sharp.IconButton()
        Me.lblIddt = New System.Windows.Forms.Label()
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.txtCuit = New System.Windows.Forms.TextBox()
        Me.lblCuit = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, My.Resources.strAduana)
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(301, 215)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = Global.WelbeTo.My.Resources.cboAduana
        Me.RequiredValidator1.SetRequired(Me.cboAduana, True)
        Me.cboAduana.Size = New System.Drawing.Size(215, 21)
        Me.cboAduana.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(171, 218)
        Me.Label1.Name = Global.WelbeTo.My.Resources.Label1
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = Global.WelbeTo.My.Resources.strAduana
        '
        'btnIDDT
        '
        Me.btnIDDT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnIDDT.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.strFontName, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(490, 253)
        Me.btnIDDT.Name = Global.WelbeTo.My.Resources.btnIDDT
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 5
        Me.btnIDDT.Text = Global.WelbeTo.My.Resources.btnIDDT_Text
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'txtIDDT
        '
        Me.txtIDDT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, My.Resources.strNroIDDT)
        Me.txtIDDT.Location = New System.Drawing.Point(301, 253)
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, My.Resources.zero)
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, My.Resources.zero)
        Me.txtIDDT.Name = Global.WelbeTo.My.Resources.txtIDDT
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, My.Resources.strMsgErrorIDDT)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, My.Resources.strRegExIDDT)
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, True)
        Me.txtIDDT.Size = New System.Drawing.Size(183, 20)
        Me.txtIDDT.TabIndex = 4
        '
        'btnConfirmar
        '
        Me.btnConfirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirmar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfirmar.ForeColor = System.Drawing.Color.Black
        Me.btnConfirmar.IconChar = FontAwesome.Sharp.IconChar.Check
        Me.btnConfirmar.IconColor = System.Drawing.Color.Black
        Me.btnConfirmar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnConfirmar.IconSize = 28
        Me.btnConfirmar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirmar.Location = New System.Drawing.Point(630, 525)
        Me.btnConfirmar.Name = Global.WelbeTo.My.Resources.btnConfirmar
        Me.btnConfirmar.Size = New System.Drawing.Size(91, 36)
        Me.btnConfirmar.TabIndex = 8
        Me.btnConfirmar.Text = Global.WelbeTo.My.Resources.btnConfirmar_Text
        Me.btnConfirmar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirmar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfirmar.UseVisualStyleBackColor = True
        Me.btnConfirmar.Visible = False
        '
        'lblIddt
        '
        Me.lblIddt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIddt.AutoSize = True
        Me.lblIddt.ForeColor = System.Drawing.Color.Black
        Me.lblIddt.Location = New System.Drawing.Point(171, 256)
        Me.lblIddt.Name = Global.WelbeTo.My.Resources.lblIddt
        Me.lblIddt.Size = New System.Drawing.Size(67, 13)
        Me.lblIddt.TabIndex = 3
        Me.lblIddt.Text = Global.WelbeTo.My.Resources.strNroIDDT
        '
        'ValidationManager1
        '
        Me.ValidationManager1.CustomValidationHolder = Nothing
        Me.ValidationManager1.CustomValidator = Nothing
        Me.ValidationManager1.RequiredValidator = Me.RequiredValidator1
        Me.ValidationManager1.TextboxValidator = Me.TextboxValidator1
        '
        'RequiredValidator1
        '
        Me.RequiredValidator1.BlinkRate = 250
        Me.RequiredValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.RequiredValidator1.CustomValidationHolder = Nothing
        Me.RequiredValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.RequiredValidator1.TooltipProvider = Nothing
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
        '
        'txtCuit
        '
        Me.txtCuit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtCuit, True)
        Me.TextboxValidator1.SetDataType(Me.txtCuit, WelbeTo.DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtCuit, My.Resources.lblCuit)
        Me.txtCuit.ForeColor = System.Drawing.Color.Black
        Me.txtCuit.Location = New System.Drawing.Point(301, 289)
        Me.TextboxValidator1.SetMaxValue(Me.txtCuit, My.Resources.zero)
        Me.TextboxValidator1.SetMinValue(Me.txtCuit, My.Resources.zero)
        Me.txtCuit.Name = Global.WelbeTo.My.Resources.txtCuit
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtCuit, My.Resources.strMsgErrorCuit)
        Me.TextboxValidator1.SetRegularExpression(Me.txtCuit, My.Resources.strRegExCuit)
        Me.TextboxValidator1.SetRequired(Me.txtCuit, False)
        Me.txtCuit.Size = New System.Drawing.Size(87, 20)
        Me.txtCuit.TabIndex = 7
        '
        'lblCuit
        '
        Me.lblCuit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCuit.AutoSize = True
        Me.lblCuit.ForeColor = System.Drawing.Color.Black
        Me.lblCuit.Location = New System.Drawing.Point(171, 296)
        Me.lblCuit.Name = Global.WelbeTo.My.Resources.lblCuit_Name
        Me.lblCuit.Size = New System.Drawing.Size(76, 13)
        Me.lblCuit.TabIndex = 6
        Me.lblCuit.Text = Global.WelbeTo.My.Resources.lblCuit
        '
        'ReflexTransferirForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.txtCuit)
        Me.Controls.Add(Me.lblCuit)
        Me.Controls.Add(Me.cboAduana)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnConfirmar)
        Me.Controls.Add(Me.lblIddt)
        Me.Controls.Add(Me.txtIDDT)
        Me.Controls.Add(Me.btnIDDT)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, My.Resources.zero)
        Me.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.strFontName, 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(My.Resources.strFormICO), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = Global.WelbeTo.My.Resources.ReflexTransferirForm_Name
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.WelbeTo.My.Resources.ReflexTransferirForm_Text
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblIddt As System.Windows.Forms.Label
End Class
