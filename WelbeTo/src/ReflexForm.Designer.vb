<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReflexForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReflexForm))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageGenerar = New System.Windows.Forms.TabPage()
        Me.txtIDDTTransf = New System.Windows.Forms.TextBox()
        Me.lblIddtTransf = New System.Windows.Forms.Label()
        Me.cboAduana = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIdent = New System.Windows.Forms.TextBox()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.btnIDDT = New System.Windows.Forms.Button()
        Me.txtIDDT = New System.Windows.Forms.TextBox()
        Me.btnConfirmar = New FontAwesome.Sharp.IconButton()
        Me.cboAduanaDestino = New System.Windows.Forms.ComboBox()
        Me.lblAdu = New System.Windows.Forms.Label()
        Me.cboDest = New System.Windows.Forms.ComboBox()
        Me.lblDest = New System.Windows.Forms.Label()
        Me.lblIddt = New System.Windows.Forms.Label()
        Me.TabPageConsulta = New System.Windows.Forms.TabPage()
        Me.btnGenerar2 = New FontAwesome.Sharp.IconButton()
        Me.lblDeclarationNum = New System.Windows.Forms.Label()
        Me.lblDec2 = New System.Windows.Forms.Label()
        Me.lvDeclaraciones = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ValidationManager1 = New ValidationManager(Me.components)
        Me.RequiredValidator1 = New RequiredValidator(Me.components)
        Me.TextboxValidator1 = New TextboxValidator(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPageGenerar.SuspendLayout()
        Me.TabPageConsulta.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageGenerar)
        Me.TabControl1.Controls.Add(Me.TabPageConsulta)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(733, 573)
        Me.TabControl1.TabIndex = 0
        '
        'TabPageGenerar
        '
        Me.TabPageGenerar.BackColor = System.Drawing.Color.White
        Me.TabPageGenerar.Controls.Add(Me.txtIDDTTransf)
        Me.TabPageGenerar.Controls.Add(Me.lblIddtTransf)
        Me.TabPageGenerar.Controls.Add(Me.cboAduana)
        Me.TabPageGenerar.Controls.Add(Me.Label1)
        Me.TabPageGenerar.Controls.Add(Me.txtIdent)
        Me.TabPageGenerar.Controls.Add(Me.lblIdent)
        Me.TabPageGenerar.Controls.Add(Me.btnIDDT)
        Me.TabPageGenerar.Controls.Add(Me.txtIDDT)
        Me.TabPageGenerar.Controls.Add(Me.btnConfirmar)
        Me.TabPageGenerar.Controls.Add(Me.cboAduanaDestino)
        Me.TabPageGenerar.Controls.Add(Me.lblAdu)
        Me.TabPageGenerar.Controls.Add(Me.cboDest)
        Me.TabPageGenerar.Controls.Add(Me.lblDest)
        Me.TabPageGenerar.Controls.Add(Me.lblIddt)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TabPageGenerar, True)
        Me.RequiredValidator1.SetDisplayName(Me.TabPageGenerar, My.Resources.Cadenas.Cadena004)
        Me.TabPageGenerar.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGenerar.Name = "TabPageGenerar"
        Me.TabPageGenerar.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.TabPageGenerar, False)
        Me.TabPageGenerar.Size = New System.Drawing.Size(725, 547)
        Me.TabPageGenerar.TabIndex = 1
        Me.TabPageGenerar.Text = My.Resources.Cadenas.Cadena006
        '
        'txtIDDTTransf
        '
        Me.txtIDDTTransf.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDTTransf, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDTTransf, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDTTransf, My.Resources.Cadenas.Cadena003)
        Me.txtIDDTTransf.Location = New System.Drawing.Point(270, 200)
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDTTransf, My.Resources.Cadenas.Cadena004)
        Me.TextboxValidator1.SetMinValue(Me.txtIDDTTransf, My.Resources.Cadenas.Cadena004)
        Me.txtIDDTTransf.Name = "txtIDDTTransf"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDTTransf, My.Resources.Cadenas.Cadena084)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDTTransf, My.Resources.Cadenas.Cadena032)
        Me.TextboxValidator1.SetRequired(Me.txtIDDTTransf, True)
        Me.txtIDDTTransf.Size = New System.Drawing.Size(183, 20)
        Me.txtIDDTTransf.TabIndex = 7
        '
        'lblIddtTransf
        '
        Me.lblIddtTransf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIddtTransf.AutoSize = True
        Me.lblIddtTransf.ForeColor = System.Drawing.Color.Black
        Me.lblIddtTransf.Location = New System.Drawing.Point(140, 204)
        Me.lblIddtTransf.Name = "lblIddtTransf"
        Me.lblIddtTransf.Size = New System.Drawing.Size(119, 13)
        Me.lblIddtTransf.TabIndex = 6
        Me.lblIddtTransf.Text = "IDDT a transferir o rectif."
        '
        'cboAduana
        '
        Me.cboAduana.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduana.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduana, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduana, My.Resources.Cadenas.Cadena061)
        Me.cboAduana.FormattingEnabled = True
        Me.cboAduana.Location = New System.Drawing.Point(270, 127)
        Me.cboAduana.MaxDropDownItems = 20
        Me.cboAduana.Name = "cboAduana"
        Me.RequiredValidator1.SetRequired(Me.cboAduana, True)
        Me.cboAduana.Size = New System.Drawing.Size(215, 21)
        Me.cboAduana.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(140, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Aduana"
        '
        'txtIdent
        '
        Me.txtIdent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIdent, True)
        Me.TextboxValidator1.SetDataType(Me.txtIdent, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIdent, My.Resources.Cadenas.Cadena004)
        Me.txtIdent.Location = New System.Drawing.Point(270, 326)
        Me.txtIdent.MaxLength = 20
        Me.TextboxValidator1.SetMaxValue(Me.txtIdent, My.Resources.Cadenas.Cadena004)
        Me.TextboxValidator1.SetMinValue(Me.txtIdent, My.Resources.Cadenas.Cadena004)
        Me.txtIdent.Name = "txtIdent"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIdent, My.Resources.Cadenas.Cadena004)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIdent, My.Resources.Cadenas.Cadena004)
        Me.TextboxValidator1.SetRequired(Me.txtIdent, False)
        Me.txtIdent.Size = New System.Drawing.Size(350, 20)
        Me.txtIdent.TabIndex = 13
        Me.txtIdent.Visible = False
        '
        'lblIdent
        '
        Me.lblIdent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIdent.AutoSize = True
        Me.lblIdent.ForeColor = System.Drawing.Color.Black
        Me.lblIdent.Location = New System.Drawing.Point(140, 329)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(103, 13)
        Me.lblIdent.TabIndex = 12
        Me.lblIdent.Text = "Identificador externo"
        Me.lblIdent.Visible = False
        '
        'btnIDDT
        '
        Me.btnIDDT.Font = New System.Drawing.Font(My.Resources.Cadenas.Cadena005, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIDDT.Location = New System.Drawing.Point(459, 165)
        Me.btnIDDT.Name = "btnIDDT"
        Me.btnIDDT.Size = New System.Drawing.Size(26, 23)
        Me.btnIDDT.TabIndex = 5
        Me.btnIDDT.Text = "?"
        Me.btnIDDT.UseVisualStyleBackColor = True
        '
        'txtIDDT
        '
        Me.txtIDDT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtIDDT, True)
        Me.TextboxValidator1.SetDataType(Me.txtIDDT, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtIDDT, My.Resources.Cadenas.Cadena003)
        Me.txtIDDT.Location = New System.Drawing.Point(270, 165)
        Me.TextboxValidator1.SetMaxValue(Me.txtIDDT, My.Resources.Cadenas.Cadena004)
        Me.TextboxValidator1.SetMinValue(Me.txtIDDT, My.Resources.Cadenas.Cadena004)
        Me.txtIDDT.Name = "txtIDDT"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtIDDT, My.Resources.Cadenas.Cadena084)
        Me.TextboxValidator1.SetRegularExpression(Me.txtIDDT, My.Resources.Cadenas.Cadena032)
        Me.TextboxValidator1.SetRequired(Me.txtIDDT, True)
        Me.txtIDDT.Size = New System.Drawing.Size(183, 20)
        Me.txtIDDT.TabIndex = 4
        '
        'btnConfirmar
        '
        Me.btnConfirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirmar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfirmar.ForeColor = System.Drawing.Color.Black
        Me.btnConfirmar.IconChar = Global.FontAwesome.Sharp.IconChar.Check
        Me.btnConfirmar.IconColor = System.Drawing.Color.Black
        Me.btnConfirmar.IconFont = Global.FontAwesome.Sharp.IconFont.Auto
        Me.btnConfirmar.IconSize = 28
        Me.btnConfirmar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirmar.Location = New System.Drawing.Point(626, 503)
        Me.btnConfirmar.Name = "btnConfirmar"
        Me.btnConfirmar.Size = New System.Drawing.Size(91, 36)
        Me.btnConfirmar.TabIndex = 14
        Me.btnConfirmar.Text = "Guardar"
        Me.btnConfirmar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirmar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfirmar.UseVisualStyleBackColor = True
        Me.btnConfirmar.Visible = False
        '
        'cboAduanaDestino
        '
        Me.cboAduanaDestino.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAduanaDestino.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboAduanaDestino.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboAduanaDestino, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboAduanaDestino, My.Resources.Cadenas.Cadena004)
        Me.cboAduanaDestino.FormattingEnabled = True
        Me.cboAduanaDestino.Location = New System.Drawing.Point(270, 294)
        Me.cboAduanaDestino.Name = "cboAduanaDestino"
        Me.RequiredValidator1.SetRequired(Me.cboAduanaDestino, False)
        Me.cboAduanaDestino.Size = New System.Drawing.Size(350, 21)
        Me.cboAduanaDestino.TabIndex = 11
        Me.cboAduanaDestino.Visible = False
        '
        'lblAdu
        '
        Me.lblAdu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdu.AutoSize = True
        Me.lblAdu.ForeColor = System.Drawing.Color.Black
        Me.lblAdu.Location = New System.Drawing.Point(140, 297)
        Me.lblAdu.Name = "lblAdu"
        Me.lblAdu.Size = New System.Drawing.Size(79, 13)
        Me.lblAdu.TabIndex = 10
        Me.lblAdu.Text = "Aduana destino"
        Me.lblAdu.Visible = False
        '
        'cboDest
        '
        Me.cboDest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDest.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDest.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboDest, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboDest, My.Resources.Cadenas.Cadena004)
        Me.cboDest.FormattingEnabled = True
        Me.cboDest.Location = New System.Drawing.Point(270, 262)
        Me.cboDest.Name = "cboDest"
        Me.RequiredValidator1.SetRequired(Me.cboDest, False)
        Me.cboDest.Size = New System.Drawing.Size(350, 21)
        Me.cboDest.TabIndex = 9
        Me.cboDest.Visible = False
        '
        'lblDest
        '
        Me.lblDest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDest.AutoSize = True
        Me.lblDest.ForeColor = System.Drawing.Color.Black
        Me.lblDest.Location = New System.Drawing.Point(140, 264)
        Me.lblDest.Name = "lblDest"
        Me.lblDest.Size = New System.Drawing.Size(98, 13)
        Me.lblDest.TabIndex = 8
        Me.lblDest.Text = "Destinación final"
        Me.lblDest.Visible = False
        '
        'lblIddt
        '
        Me.lblIddt.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblIddt.AutoSize = True
        Me.lblIddt.ForeColor = System.Drawing.Color.Black
        Me.lblIddt.Location = New System.Drawing.Point(140, 165)
        Me.lblIddt.Name = "lblIddt"
        Me.lblIddt.Size = New System.Drawing.Size(67, 13)
        Me.lblIddt.TabIndex = 3
        Me.lblIddt.Text = "Número IDDT"
        '
        'TabPageConsulta
        '
        Me.TabPageConsulta.BackColor = System.Drawing.Color.White
        Me.TabPageConsulta.Controls.Add(Me.btnGenerar2)
        Me.TabPageConsulta.Controls.Add(Me.lblDeclarationNum)
        Me.TabPageConsulta.Controls.Add(Me.lblDec2)
        Me.TabPageConsulta.Controls.Add(Me.lvDeclaraciones)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TabPageConsulta, True)
        Me.RequiredValidator1.SetDisplayName(Me.TabPageConsulta, My.Resources.Cadenas.Cadena004)
        Me.TabPageConsulta.Location = New System.Drawing.Point(4, 22)
        Me.TabPageConsulta.Name = "TabPageConsulta"
        Me.TabPageConsulta.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.TabPageConsulta, False)
        Me.TabPageConsulta.Size = New System.Drawing.Size(725, 547)
        Me.TabPageConsulta.TabIndex = 0
        Me.TabPageConsulta.Text = "Declaraciones IDDT"
        '
        'btnGenerar2
        '
        Me.btnGenerar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenerar2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerar2.ForeColor = System.Drawing.Color.Black
        Me.btnGenerar2.IconChar = Global.FontAwesome.Sharp.IconChar.PlusCircle
        Me.btnGenerar2.IconColor = System.Drawing.Color.Black
        Me.btnGenerar2.IconFont = Global.FontAwesome.Sharp.IconFont.Auto
        Me.btnGenerar2.IconSize = 28
        Me.btnGenerar2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerar2.Location = New System.Drawing.Point(630, 510)
        Me.btnGenerar2.Name = "btnGenerar2"
        Me.btnGenerar2.Size = New System.Drawing.Size(89, 36)
        Me.btnGenerar2.TabIndex = 18
        Me.btnGenerar2.Text = "Generar"
        Me.btnGenerar2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerar2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGenerar2.UseVisualStyleBackColor = True
        Me.btnGenerar2.Visible = False
        '
        'lblDeclarationNum
        '
        Me.lblDeclarationNum.AutoSize = True
        Me.lblDeclarationNum.ForeColor = System.Drawing.Color.Black
        Me.lblDeclarationNum.Location = New System.Drawing.Point(108, 11)
        Me.lblDeclarationNum.Name = "lblDeclarationNum"
        Me.lblDeclarationNum.Size = New System.Drawing.Size(135, 13)
        Me.lblDeclarationNum.TabIndex = 16
        Me.lblDeclarationNum.Text = "Número de declaración"
        Me.lblDeclarationNum.Visible = False
        '
        'lblDec2
        '
        Me.lblDec2.AutoSize = True
        Me.lblDec2.ForeColor = System.Drawing.Color.Black
        Me.lblDec2.Location = New System.Drawing.Point(6, 11)
        Me.lblDec2.Name = "lblDec2"
        Me.lblDec2.Size = New System.Drawing.Size(67, 13)
        Me.lblDec2.TabIndex = 15
        Me.lblDec2.Text = "Número IDDT"
        '
        'lvDeclaraciones
        '
        Me.lvDeclaraciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvDeclaraciones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader2})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvDeclaraciones, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvDeclaraciones, My.Resources.Cadenas.Cadena004)
        Me.lvDeclaraciones.FullRowSelect = True
        Me.lvDeclaraciones.HideSelection = False
        Me.lvDeclaraciones.Location = New System.Drawing.Point(8, 33)
        Me.lvDeclaraciones.MultiSelect = False
        Me.lvDeclaraciones.Name = "lvDeclaraciones"
        Me.RequiredValidator1.SetRequired(Me.lvDeclaraciones, False)
        Me.lvDeclaraciones.Size = New System.Drawing.Size(712, 473)
        Me.lvDeclaraciones.TabIndex = 17
        Me.lvDeclaraciones.UseCompatibleStateImageBehavior = False
        Me.lvDeclaraciones.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = My.Resources.Cadenas.Cadena003
        Me.ColumnHeader1.Width = 186
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = My.Resources.Cadenas.Cadena086
        Me.ColumnHeader3.Width = 145
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = My.Resources.Cadenas.Cadena087
        Me.ColumnHeader4.Width = 156
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = My.Resources.Cadenas.Cadena102
        Me.ColumnHeader5.Width = 107
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = My.Resources.Cadenas.Cadena060
        Me.ColumnHeader2.Width = 96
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
        'ReflexForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.TabControl1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, My.Resources.Cadenas.Cadena004)
        Me.Font = New System.Drawing.Font(My.Resources.Cadenas.Cadena005, 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReflexForm"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IDDT Panel"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageGenerar.ResumeLayout(False)
        Me.TabPageGenerar.PerformLayout()
        Me.TabPageConsulta.ResumeLayout(False)
        Me.TabPageConsulta.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageGenerar As System.Windows.Forms.TabPage
    Friend WithEvents TabPageConsulta As System.Windows.Forms.TabPage
    Friend WithEvents lblIddt As System.Windows.Forms.Label
    Friend WithEvents lvDeclaraciones As System.Windows.Forms.ListView
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboAduanaDestino As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdu As System.Windows.Forms.Label
    Friend WithEvents cboDest As System.Windows.Forms.ComboBox
    Friend WithEvents lblDest As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDeclarationNum As System.Windows.Forms.Label
    Friend WithEvents lblDec2 As System.Windows.Forms.Label
    Friend WithEvents btnConfirmar As FontAwesome.Sharp.IconButton
    Friend WithEvents btnGenerar2 As FontAwesome.Sharp.IconButton
    Friend WithEvents btnIDDT As System.Windows.Forms.Button
    Friend WithEvents txtIDDT As System.Windows.Forms.TextBox
    Friend WithEvents txtIdent As System.Windows.Forms.TextBox
    Friend WithEvents lblIdent As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboAduana As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents txtIDDTTransf As System.Windows.Forms.TextBox
    Friend WithEvents lblIddtTransf As System.Windows.Forms.Label
End Class
