<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CloneDeclaration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CloneDeclaration))
        Me.btnInsertar = New FontAwesome.Sharp.IconButton()
        Me.btnCreate = New FontAwesome.Sharp.IconButton()
        Me.lblIdentificador = New System.Windows.Forms.Label()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.lvDecAProc = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvDec = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblCopys = New System.Windows.Forms.Label()
        Me.txtCopys = New System.Windows.Forms.TextBox()
        Me.txtIdentificador = New System.Windows.Forms.TextBox()
        Me.txtIdent = New System.Windows.Forms.TextBox()
        Me.txtDesp = New System.Windows.Forms.TextBox()
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.SuspendLayout()
        '
        'btnInsertar
        '
        Me.btnInsertar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnInsertar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsertar.ForeColor = System.Drawing.Color.Black
        Me.btnInsertar.IconChar = FontAwesome.Sharp.IconChar.Plus
        Me.btnInsertar.IconColor = System.Drawing.Color.Black
        Me.btnInsertar.IconFont = Nothing
        Me.btnInsertar.IconSize = 28
        Me.btnInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertar.Location = New System.Drawing.Point(623, 249)
        Me.btnInsertar.Name = "btnInsertar"
        Me.btnInsertar.Size = New System.Drawing.Size(88, 40)
        Me.btnInsertar.TabIndex = 11
        Me.btnInsertar.Text = "Insertar"
        Me.btnInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInsertar.UseVisualStyleBackColor = True
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreate.ForeColor = System.Drawing.Color.Black
        Me.btnCreate.IconChar = FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnCreate.IconColor = System.Drawing.Color.Black
        Me.btnCreate.IconFont = Nothing
        Me.btnCreate.IconSize = 28
        Me.btnCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreate.Location = New System.Drawing.Point(612, 521)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(109, 40)
        Me.btnCreate.TabIndex = 13
        Me.btnCreate.Text = "Crear DDT"
        Me.btnCreate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'lblIdentificador
        '
        Me.lblIdentificador.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIdentificador.AutoSize = True
        Me.lblIdentificador.ForeColor = System.Drawing.Color.Black
        Me.lblIdentificador.Location = New System.Drawing.Point(11, 243)
        Me.lblIdentificador.Name = "lblIdentificador"
        Me.lblIdentificador.Size = New System.Drawing.Size(68, 13)
        Me.lblIdentificador.TabIndex = 1
        Me.lblIdentificador.Text = "Identificador:"
        '
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(254, 260)
        Me.cboAduana.Name = "cboAduana"
        Me.RequiredValidator1.SetRequired(Me.cboAduana, False)
        Me.cboAduana.Size = New System.Drawing.Size(130, 21)
        Me.cboAduana.TabIndex = 6
        '
        'lblIdent
        '
        Me.lblIdent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIdent.AutoSize = True
        Me.lblIdent.ForeColor = System.Drawing.Color.Black
        Me.lblIdent.Location = New System.Drawing.Point(391, 243)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(106, 13)
        Me.lblIdent.TabIndex = 7
        Me.lblIdent.Text = "Ident. Mic/ Matricula:"
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(252, 243)
        Me.lblAdu.Name = "lblAdu"
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 5
        Me.lblAdu.Text = "Aduana:"
        '
        'lblDesp
        '
        Me.lblDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDesp.AutoSize = True
        Me.lblDesp.ForeColor = System.Drawing.Color.Black
        Me.lblDesp.Location = New System.Drawing.Point(145, 243)
        Me.lblDesp.Name = "lblDesp"
        Me.lblDesp.Size = New System.Drawing.Size(74, 13)
        Me.lblDesp.TabIndex = 3
        Me.lblDesp.Text = "Declarante…:"
        '
        'lvDecAProc
        '
        Me.lvDecAProc.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDecAProc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader14, Me.ColumnHeader13})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDecAProc, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDecAProc, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.lvDecAProc.FullRowSelect = True
        Me.lvDecAProc.HideSelection = False
        Me.lvDecAProc.Location = New System.Drawing.Point(0, 309)
        Me.lvDecAProc.MultiSelect = False
        Me.lvDecAProc.Name = "lvDecAProc"
        Me.RequiredValidator1.SetRequired(Me.lvDecAProc, False)
        Me.lvDecAProc.Size = New System.Drawing.Size(733, 196)
        Me.lvDecAProc.TabIndex = 12
        Me.lvDecAProc.UseCompatibleStateImageBehavior = False
        Me.lvDecAProc.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Identificador"
        Me.ColumnHeader8.Width = 164
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Aduana"
        Me.ColumnHeader9.Width = 102
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Despacho Aduanero"
        Me.ColumnHeader10.Width = 156
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Ident. Mic/ Matricula."
        Me.ColumnHeader14.Width = 177
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Cantidad Copys"
        Me.ColumnHeader13.Width = 104
        '
        'lvDec
        '
        Me.lvDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDec.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDec, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.lvDec.FullRowSelect = True
        Me.lvDec.HideSelection = False
        Me.lvDec.Location = New System.Drawing.Point(0, 25)
        Me.lvDec.MultiSelect = False
        Me.lvDec.Name = "lvDec"
        Me.RequiredValidator1.SetRequired(Me.lvDec, False)
        Me.lvDec.Size = New System.Drawing.Size(733, 196)
        Me.lvDec.TabIndex = 0
        Me.lvDec.UseCompatibleStateImageBehavior = False
        Me.lvDec.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "CUIT Declarante"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Aduana"
        Me.ColumnHeader2.Width = 55
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Despacho Aduanero"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Despachante"
        Me.ColumnHeader4.Width = 87
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Importador"
        Me.ColumnHeader5.Width = 152
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Fob"
        Me.ColumnHeader6.Width = 110
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Ident. Mic/ Matricula."
        Me.ColumnHeader7.Width = 111
        '
        'lblCopys
        '
        Me.lblCopys.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCopys.AutoSize = True
        Me.lblCopys.ForeColor = System.Drawing.Color.Black
        Me.lblCopys.Location = New System.Drawing.Point(524, 243)
        Me.lblCopys.Name = "lblCopys"
        Me.lblCopys.Size = New System.Drawing.Size(42, 13)
        Me.lblCopys.TabIndex = 9
        Me.lblCopys.Text = "Copys:"
        '
        'txtCopys
        '
        Me.txtCopys.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtCopys, True)
        Me.TextboxValidator1.SetDataType(Me.txtCopys, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtCopys, "Cantidad Copys")
        Me.txtCopys.Location = New System.Drawing.Point(528, 260)
        Me.txtCopys.MaxLength = 2
        Me.TextboxValidator1.SetMaxValue(Me.txtCopys, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetMinValue(Me.txtCopys, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.txtCopys.Name = "txtCopys"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtCopys, "Ingrese un número entero")
        Me.TextboxValidator1.SetRegularExpression(Me.txtCopys, "^[0-9]\d{0,2}(\.\d{1,3})*?$")
        Me.TextboxValidator1.SetRequired(Me.txtCopys, False)
        Me.txtCopys.Size = New System.Drawing.Size(71, 20)
        Me.txtCopys.TabIndex = 10
        '
        'txtIdentificador
        '
        Me.txtIdentificador.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIdentificador, True)
        Me.TextboxValidator1.SetDataType(Me.txtIdentificador, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIdentificador, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.txtIdentificador.Location = New System.Drawing.Point(13, 260)
        Me.txtIdentificador.MaxLength = 2
        Me.TextboxValidator1.SetMaxValue(Me.txtIdentificador, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetMinValue(Me.txtIdentificador, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.txtIdentificador.Name = "txtIdentificador"
        Me.txtIdentificador.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIdentificador, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIdentificador, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetRequired(Me.txtIdentificador, False)
        Me.txtIdentificador.Size = New System.Drawing.Size(125, 20)
        Me.txtIdentificador.TabIndex = 63
        '
        'txtIdent
        '
        Me.txtIdent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIdent, True)
        Me.TextboxValidator1.SetDataType(Me.txtIdent, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIdent, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.txtIdent.Location = New System.Drawing.Point(395, 260)
        Me.txtIdent.MaxLength = 20
        Me.TextboxValidator1.SetMaxValue(Me.txtIdent, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetMinValue(Me.txtIdent, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.txtIdent.Name = "txtIdent"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIdent, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIdent, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetRequired(Me.txtIdent, False)
        Me.txtIdent.Size = New System.Drawing.Size(120, 20)
        Me.txtIdent.TabIndex = 8
        '
        'txtDesp
        '
        Me.txtDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDesp, True)
        Me.TextboxValidator1.SetDataType(Me.txtDesp, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtDesp, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.txtDesp.Location = New System.Drawing.Point(148, 260)
        Me.txtDesp.MaxLength = 11
        Me.TextboxValidator1.SetMaxValue(Me.txtDesp, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetMinValue(Me.txtDesp, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.txtDesp.Name = "txtDesp"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDesp, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDesp, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.TextboxValidator1.SetRequired(Me.txtDesp, False)
        Me.txtDesp.Size = New System.Drawing.Size(95, 20)
        Me.txtDesp.TabIndex = 4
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
        'CloneDeclaration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.txtCopys)
        Me.Controls.Add(Me.lblCopys)
        Me.Controls.Add(Me.btnInsertar)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.txtIdentificador)
        Me.Controls.Add(Me.lblIdentificador)
        Me.Controls.Add(Me.cboAduana)
        Me.Controls.Add(Me.txtIdent)
        Me.Controls.Add(Me.lblIdent)
        Me.Controls.Add(Me.lblAdu)
        Me.Controls.Add(Me.txtDesp)
        Me.Controls.Add(Me.lblDesp)
        Me.Controls.Add(Me.lvDecAProc)
        Me.Controls.Add(Me.lvDec)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, Global.WelbeTo.My.Resources.Common.ValidationErrorMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CloneDeclaration"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crear declaraciones sustitutivas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnInsertar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnCreate As FontAwesome.Sharp.IconButton
    Friend WithEvents txtIdentificador As TextBox
    Friend WithEvents lblIdentificador As Label
    Friend WithEvents cboAduana As ComboBox
    Friend WithEvents txtIdent As TextBox
    Friend WithEvents lblIdent As Label
    Friend WithEvents lblAdu As Label
    Friend WithEvents txtDesp As TextBox
    Friend WithEvents lblDesp As Label
    Friend WithEvents lvDecAProc As ListView
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents lvDec As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents txtCopys As TextBox
    Friend WithEvents lblCopys As Label
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents ValidationManager1 As ValidationManager
End Class
