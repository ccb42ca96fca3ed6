<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GARConsulta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GARConsulta))
        Me.lblCuitDesp = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.lblCodAdu = New System.Windows.Forms.Label()
        Me.lblAduana = New System.Windows.Forms.Label()
        Me.txtImpoCuit = New System.Windows.Forms.TextBox()
        Me.lblImpo = New System.Windows.Forms.Label()
        Me.lvGAR = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ValidationManager1 = New Global.WelbeTo.ValidationManager(Me.components)
        Me.TextboxValidator1 = New Global.WelbeTo.TextboxValidator(Me.components)
        Me.txtImpoDesc = New System.Windows.Forms.TextBox()
        Me.btnConsultar = New FontAwesome.Sharp.IconButton()
        Me.SuspendLayout()
        '
        'lblCuitDesp
        '
        Me.lblCuitDesp.AutoSize = true
        Me.lblCuitDesp.ForeColor = System.Drawing.Color.Black
        Me.lblCuitDesp.Location = New System.Drawing.Point(152, 9)
        Me.lblCuitDesp.Name = "lblCuitDesp"
        Me.lblCuitDesp.Size = New System.Drawing.Size(23, 13)
        Me.lblCuitDesp.TabIndex = 1
        Me.lblCuitDesp.Text = "---"
        Me.lblCuitDesp.Visible = false
        '
        'lblDesp
        '
        Me.lblDesp.AutoSize = true
        Me.lblDesp.ForeColor = System.Drawing.Color.Black
        Me.lblDesp.Location = New System.Drawing.Point(12, 9)
        Me.lblDesp.Name = "lblDesp"
        Me.lblDesp.Size = New System.Drawing.Size(95, 13)
        Me.lblDesp.TabIndex = 0
        Me.lblDesp.Text = "CUIT del despachante:"
        '
        'lblCodAdu
        '
        Me.lblCodAdu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblCodAdu.AutoSize = true
        Me.lblCodAdu.ForeColor = System.Drawing.Color.Black
        Me.lblCodAdu.Location = New System.Drawing.Point(699, 9)
        Me.lblCodAdu.Name = "lblCodAdu"
        Me.lblCodAdu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodAdu.Size = New System.Drawing.Size(25, 13)
        Me.lblCodAdu.TabIndex = 3
        Me.lblCodAdu.Text = "-----"
        '
        'lblAduana
        '
        Me.lblAduana.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblAduana.AutoSize = true
        Me.lblAduana.ForeColor = System.Drawing.Color.Black
        Me.lblAduana.Location = New System.Drawing.Point(628, 9)
        Me.lblAduana.Name = "lblAduana"
        Me.lblAduana.Size = New System.Drawing.Size(47, 13)
        Me.lblAduana.TabIndex = 2
        Me.lblAduana.Text = "Aduana:"
        '
        'txtImpoCuit
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImpoCuit, true)
        Me.TextboxValidator1.SetDataType(Me.txtImpoCuit, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtImpoCuit, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_IMPORTER)
        Me.txtImpoCuit.ForeColor = System.Drawing.Color.Black
        Me.txtImpoCuit.Location = New System.Drawing.Point(102, 39)
        Me.TextboxValidator1.SetMaxValue(Me.txtImpoCuit, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_MAX_VALUE_CUIT)
        Me.TextboxValidator1.SetMinValue(Me.txtImpoCuit, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_MIN_VALUE_CUIT)
        Me.txtImpoCuit.Name = "txtImpoCuit"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImpoCuit, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_ERROR_EXP_REG_CUIT)
        Me.TextboxValidator1.SetRegularExpression(Me.txtImpoCuit, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_EXP_REG_CUIT)
        Me.TextboxValidator1.SetRequired(Me.txtImpoCuit, false)
        Me.txtImpoCuit.Size = New System.Drawing.Size(87, 20)
        Me.txtImpoCuit.TabIndex = 5
        '
        'lblImpo
        '
        Me.lblImpo.AutoSize = true
        Me.lblImpo.ForeColor = System.Drawing.Color.Black
        Me.lblImpo.Location = New System.Drawing.Point(13, 42)
        Me.lblImpo.Name = "lblImpo"
        Me.lblImpo.Size = New System.Drawing.Size(60, 13)
        Me.lblImpo.TabIndex = 4
        Me.lblImpo.Text = "Importador"
        '
        'lvGAR
        '
        Me.lvGAR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lvGAR.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvGAR.ForeColor = System.Drawing.Color.Black
        Me.lvGAR.FullRowSelect = true
        Me.lvGAR.HideSelection = false
        Me.lvGAR.Location = New System.Drawing.Point(10, 74)
        Me.lvGAR.MultiSelect = false
        Me.lvGAR.Name = "lvGAR"
        Me.lvGAR.Size = New System.Drawing.Size(713, 445)
        Me.lvGAR.TabIndex = 7
        Me.lvGAR.UseCompatibleStateImageBehavior = false
        Me.lvGAR.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        Me.ColumnHeader1.Width = 85
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nro. Póliza"
        Me.ColumnHeader2.Width = 84
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Fecha creación"
        Me.ColumnHeader3.Width = 119
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Importe"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 101
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Total disponible"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 95
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Motivo"
        Me.ColumnHeader6.Width = 213
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Estado"
        Me.ColumnHeader7.Width = 58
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
        'txtImpoDesc
        '
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImpoDesc, true)
        Me.TextboxValidator1.SetDataType(Me.txtImpoDesc, DataTypeConstants.[String])
        Me.TextboxValidator1.SetDisplayName(Me.txtImpoDesc, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_MAX_VALUE_CUIT)
        Me.txtImpoDesc.ForeColor = System.Drawing.Color.Black
        Me.txtImpoDesc.Location = New System.Drawing.Point(217, 39)
        Me.TextboxValidator1.SetMaxValue(Me.txtImpoDesc, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_MAX_VALUE_CUIT)
        Me.TextboxValidator1.SetMinValue(Me.txtImpoDesc, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_MAX_VALUE_CUIT)
        Me.txtImpoDesc.Name = "txtImpoDesc"
        Me.txtImpoDesc.ReadOnly = true
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImpoDesc, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_MAX_VALUE_CUIT)
        Me.TextboxValidator1.SetRegularExpression(Me.txtImpoDesc, Global.WelbeTo.My.Resources.ConstantesIdioma.Mensajeria_MAX_VALUE_CUIT)
        Me.TextboxValidator1.SetRequired(Me.txtImpoDesc, false)
        Me.txtImpoDesc.Size = New System.Drawing.Size(506, 20)
        Me.txtImpoDesc.TabIndex = 6
        Me.txtImpoDesc.Visible = false
        '
        'btnConsultar
        '
        Me.btnConsultar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnConsultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultar.ForeColor = System.Drawing.Color.Black
        Me.btnConsultar.IconChar = FontAwesome.Sharp.IconChar.Eye
        Me.btnConsultar.IconColor = System.Drawing.Color.Black
        Me.btnConsultar.IconFont = FontAwesome.Sharp.IconFont.Solid
        Me.btnConsultar.IconSize = 28
        Me.btnConsultar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.Location = New System.Drawing.Point(624, 526)
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(99, 40)
        Me.btnConsultar.TabIndex = 21
        Me.btnConsultar.Text = "Consultar"
        Me.btnConsultar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultar.UseVisualStyleBackColor = true
        '
        'GARConsulta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnConsultar)
        Me.Controls.Add(Me.txtImpoDesc)
        Me.Controls.Add(Me.lvGAR)
        Me.Controls.Add(Me.txtImpoCuit)
        Me.Controls.Add(Me.lblImpo)
        Me.Controls.Add(Me.lblCodAdu)
        Me.Controls.Add(Me.lblAduana)
        Me.Controls.Add(Me.lblCuitDesp)
        Me.Controls.Add(Me.lblDesp)
        Me.Font = New System.Drawing.Font(Global.WelbeTo.My.Resources.ConstantesIdioma.Font, 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "GARConsulta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Garantías"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents lblCuitDesp As Label
    Friend WithEvents lblDesp As Label
    Friend WithEvents lblCodAdu As Label
    Friend WithEvents lblAduana As Label
    Friend WithEvents txtImpoCuit As TextBox
    Friend WithEvents lblImpo As Label
    Friend WithEvents lvGAR As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents txtImpoDesc As TextBox
    Friend WithEvents btnConsultar As FontAwesome.Sharp.IconButton
End Class
