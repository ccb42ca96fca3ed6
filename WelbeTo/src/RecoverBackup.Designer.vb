<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecoverBackup
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RecoverBackup))
        Me.lvDec = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvDecAProc = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.txtIdentificador = New System.Windows.Forms.TextBox()
        Me.txtIdent = New System.Windows.Forms.TextBox()
        Me.txtDesp = New System.Windows.Forms.TextBox()
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.btnInsertar = New FontAwesome.Sharp.IconButton()
        Me.btnRestore = New FontAwesome.Sharp.IconButton()
        Me.lblIdentificador = New System.Windows.Forms.Label()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.lblDesp = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lvDec
        '
        Me.lvDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDec.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDec, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDec, InteliLang.EmptyString)
        Me.lvDec.FullRowSelect = True
        Me.lvDec.HideSelection = False
        Me.lvDec.Location = New System.Drawing.Point(0, 25)
        Me.lvDec.MultiSelect = False
        Me.lvDec.Name = InteliLang.lvDec
        Me.RequiredValidator1.SetRequired(Me.lvDec, False)
        Me.lvDec.Size = New System.Drawing.Size(733, 196)
        Me.lvDec.TabIndex = 0
        Me.lvDec.UseCompatibleStateImageBehavior = False
        Me.lvDec.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = InteliLang.Dec
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = InteliLang.Aduana
        Me.ColumnHeader2.Width = 55
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = InteliLang.DespS
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = InteliLang.Pais
        Me.ColumnHeader4.Width = 87
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = InteliLang.Urna
        Me.ColumnHeader5.Width = 152
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = InteliLang.Tipo
        Me.ColumnHeader6.Width = 110
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = InteliLang.FApb
        Me.ColumnHeader7.Width = 111
        '
        'lvDecAProc
        '
        Me.lvDecAProc.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDecAProc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader14})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDecAProc, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDecAProc, InteliLang.EmptyString)
        Me.lvDecAProc.FullRowSelect = True
        Me.lvDecAProc.HideSelection = False
        Me.lvDecAProc.Location = New System.Drawing.Point(0, 309)
        Me.lvDecAProc.MultiSelect = False
        Me.lvDecAProc.Name = InteliLang.lvDecAProc
        Me.RequiredValidator1.SetRequired(Me.lvDecAProc, False)
        Me.lvDecAProc.Size = New System.Drawing.Size(733, 196)
        Me.lvDecAProc.TabIndex = 10
        Me.lvDecAProc.UseCompatibleStateImageBehavior = False
        Me.lvDecAProc.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = InteliLang.cFICHERO
        Me.ColumnHeader8.Width = 130
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = InteliLang.Aduana
        Me.ColumnHeader9.Width = 68
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = InteliLang.DespS
        Me.ColumnHeader10.Width = 87
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = InteliLang.Pais
        Me.ColumnHeader11.Width = 114
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = InteliLang.Urna
        Me.ColumnHeader12.Width = 212
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = InteliLang.FApb
        Me.ColumnHeader14.Width = 111
        '
        'TextboxValidator1
        '
        Me.TextboxValidator1.BlinkRate = 250
        Me.TextboxValidator1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.TextboxValidator1.CustomValidationHolder = Nothing
        Me.TextboxValidator1.InvalidBackColor = System.Drawing.Color.Empty
        Me.TextboxValidator1.TooltipProvider = Nothing
        '
        'txtIdentificador
        '
        Me.txtIdentificador.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIdentificador, True)
        Me.TextboxValidator1.SetDataType(Me.txtIdentificador, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIdentificador, InteliLang.EmptyString)
        Me.txtIdentificador.Location = New System.Drawing.Point(61, 260)
        Me.txtIdentificador.MaxLength = 16
        Me.TextboxValidator1.SetMaxValue(Me.txtIdentificador, InteliLang.EmptyString)
        Me.TextboxValidator1.SetMinValue(Me.txtIdentificador, InteliLang.EmptyString)
        Me.txtIdentificador.Name = InteliLang.txtIdentificador
        Me.txtIdentificador.ReadOnly = True
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIdentificador, InteliLang.EmptyString)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIdentificador, InteliLang.EmptyString)
        Me.TextboxValidator1.SetRequired(Me.txtIdentificador, False)
        Me.txtIdentificador.Size = New System.Drawing.Size(125, 20)
        Me.txtIdentificador.TabIndex = 51
        '
        'txtIdent
        '
        Me.txtIdent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIdent, True)
        Me.TextboxValidator1.SetDataType(Me.txtIdent, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIdent, InteliLang.EmptyString)
        Me.txtIdent.Location = New System.Drawing.Point(443, 260)
        Me.txtIdent.MaxLength = 20
        Me.TextboxValidator1.SetMaxValue(Me.txtIdent, InteliLang.EmptyString)
        Me.TextboxValidator1.SetMinValue(Me.txtIdent, InteliLang.EmptyString)
        Me.txtIdent.Name = InteliLang.txtIdent
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIdent, InteliLang.EmptyString)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIdent, InteliLang.EmptyString)
        Me.TextboxValidator1.SetRequired(Me.txtIdent, False)
        Me.txtIdent.Size = New System.Drawing.Size(120, 20)
        Me.txtIdent.TabIndex = 57
        '
        'txtDesp
        '
        Me.txtDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDesp, True)
        Me.TextboxValidator1.SetDataType(Me.txtDesp, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtDesp, InteliLang.DespS)
        Me.txtDesp.Location = New System.Drawing.Point(196, 260)
        Me.txtDesp.MaxLength = 11
        Me.TextboxValidator1.SetMaxValue(Me.txtDesp, InteliLang.EmptyString)
        Me.TextboxValidator1.SetMinValue(Me.txtDesp, InteliLang.EmptyString)
        Me.txtDesp.Name = InteliLang.txtDesp
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDesp, InteliLang.DespNotValid)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDesp, InteliLang.RexDesp)
        Me.TextboxValidator1.SetRequired(Me.txtDesp, False)
        Me.txtDesp.Size = New System.Drawing.Size(95, 20)
        Me.txtDesp.TabIndex = 53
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
        'cboAduana
        '
        Me.cboAduana.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, InteliLang.EmptyString)
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(302, 260)
        Me.cboAduana.Name = InteliLang.cboAduana
        Me.RequiredValidator1.SetRequired(Me.cboAduana, False)
        Me.cboAduana.Size = New System.Drawing.Size(130, 21)
        Me.cboAduana.TabIndex = 55
        '
        'btnInsertar
        '
        Me.btnInsertar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnInsertar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInsertar.ForeColor = System.Drawing.Color.Black
        Me.btnInsertar.IconChar = FontAwesome.Sharp.IconChar.Plus
        Me.btnInsertar.IconColor = System.Drawing.Color.Black
        Me.btnInsertar.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnInsertar.IconSize = 28
        Me.btnInsertar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertar.Location = New System.Drawing.Point(581, 246)
        Me.btnInsertar.Name = InteliLang.btnInsertar
        Me.btnInsertar.Size = New System.Drawing.Size(88, 40)
        Me.btnInsertar.TabIndex = 58
        Me.btnInsertar.Text = InteliLang._Restaurar
        Me.btnInsertar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsertar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInsertar.UseVisualStyleBackColor = True
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestore.ForeColor = System.Drawing.Color.Black
        Me.btnRestore.IconChar = FontAwesome.Sharp.IconChar.Recycle
        Me.btnRestore.IconColor = System.Drawing.Color.Black
        Me.btnRestore.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnRestore.IconSize = 28
        Me.btnRestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestore.Location = New System.Drawing.Point(612, 521)
        Me.btnRestore.Name = InteliLang.btnRestore
        Me.btnRestore.Size = New System.Drawing.Size(109, 40)
        Me.btnRestore.TabIndex = 49
        Me.btnRestore.Text = InteliLang.Restaurar
        Me.btnRestore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestore.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'lblIdentificador
        '
        Me.lblIdentificador.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIdentificador.AutoSize = True
        Me.lblIdentificador.ForeColor = System.Drawing.Color.Black
        Me.lblIdentificador.Location = New System.Drawing.Point(59, 243)
        Me.lblIdentificador.Name = InteliLang.lblIdentificadors
        Me.lblIdentificador.Size = New System.Drawing.Size(68, 13)
        Me.lblIdentificador.TabIndex = 50
        Me.lblIdentificador.Text = InteliLang.Ddoc
        '
        'lblIdent
        '
        Me.lblIdent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIdent.AutoSize = True
        Me.lblIdent.ForeColor = System.Drawing.Color.Black
        Me.lblIdent.Location = New System.Drawing.Point(439, 243)
        Me.lblIdent.Name = InteliLang.lblIdent
        Me.lblIdent.Size = New System.Drawing.Size(106, 13)
        Me.lblIdent.TabIndex = 56
        Me.lblIdent.Text = InteliLang.cIDENTIFICADOR
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(300, 243)
        Me.lblAdu.Name = InteliLang.lblAdu
        Me.lblAdu.Size = New System.Drawing.Size(47, 13)
        Me.lblAdu.TabIndex = 54
        Me.lblAdu.Text = InteliLang.AduanaS
        '
        'lblDesp
        '
        Me.lblDesp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDesp.AutoSize = True
        Me.lblDesp.ForeColor = System.Drawing.Color.Black
        Me.lblDesp.Location = New System.Drawing.Point(193, 243)
        Me.lblDesp.Name = InteliLang.lblDesp
        Me.lblDesp.Size = New System.Drawing.Size(74, 13)
        Me.lblDesp.TabIndex = 52
        Me.lblDesp.Text = InteliLang.lblDespS
        '
        'RecoverBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnInsertar)
        Me.Controls.Add(Me.btnRestore)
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
        Me.RequiredValidator1.SetDisplayName(Me, InteliLang.EmptyString)
        Me.Font = New System.Drawing.Font(InteliLang.FontName, 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(InteliLang.FormFauxEditIcon), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = InteliLang.RecoverBackup
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = InteliLang.Recuperar_desde_Backup
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvDec As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvDecAProc As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnInsertar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnRestore As FontAwesome.Sharp.IconButton
    Friend WithEvents txtIdentificador As System.Windows.Forms.TextBox
    Friend WithEvents lblIdentificador As System.Windows.Forms.Label
    Friend WithEvents cboAduana As System.Windows.Forms.ComboBox
    Friend WithEvents txtIdent As System.Windows.Forms.TextBox
    Friend WithEvents lblIdent As System.Windows.Forms.Label
    Friend WithEvents lblAdu As System.Windows.Forms.Label
    Friend WithEvents txtDesp As System.Windows.Forms.TextBox
    Friend WithEvents lblDesp As System.Windows.Forms.Label
End Class
