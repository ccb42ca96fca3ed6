<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsForm))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPagePDF = New System.Windows.Forms.TabPage()
        Me.chbAnswerQuestion = New System.Windows.Forms.CheckBox()
        Me.chbPDFCuitImpo = New System.Windows.Forms.CheckBox()
        Me.btnSelectOfic = New System.Windows.Forms.Button()
        Me.txtDirOfic = New System.Windows.Forms.TextBox()
        Me.btnSelectProv = New System.Windows.Forms.Button()
        Me.txtDirProv = New System.Windows.Forms.TextBox()
        Me.lblOfic = New System.Windows.Forms.Label()
        Me.lblProvisorios = New System.Windows.Forms.Label()
        Me.chbHabPDF = New System.Windows.Forms.CheckBox()
        Me.TabPageBackup = New System.Windows.Forms.TabPage()
        Me.lblday = New System.Windows.Forms.Label()
        Me.txtNumberDelete = New System.Windows.Forms.TextBox()
        Me.cbEliminar = New System.Windows.Forms.CheckBox()
        Me.lblHorario = New System.Windows.Forms.Label()
        Me.cboHorario = New System.Windows.Forms.ComboBox()
        Me.gbPeriodicidad = New System.Windows.Forms.GroupBox()
        Me.cboDias = New System.Windows.Forms.ComboBox()
        Me.cbSA = New System.Windows.Forms.CheckBox()
        Me.cbVI = New System.Windows.Forms.CheckBox()
        Me.cbJU = New System.Windows.Forms.CheckBox()
        Me.cbMI = New System.Windows.Forms.CheckBox()
        Me.cbMA = New System.Windows.Forms.CheckBox()
        Me.cbLU = New System.Windows.Forms.CheckBox()
        Me.cbDO = New System.Windows.Forms.CheckBox()
        Me.rbMensual = New System.Windows.Forms.RadioButton()
        Me.rbSemanal = New System.Windows.Forms.RadioButton()
        Me.rbDiaria = New System.Windows.Forms.RadioButton()
        Me.btnBackups = New System.Windows.Forms.Button()
        Me.txtBackups = New System.Windows.Forms.TextBox()
        Me.lblBackups = New System.Windows.Forms.Label()
        Me.chbBackup = New System.Windows.Forms.CheckBox()
        Me.tpVarios = New System.Windows.Forms.TabPage()
        Me.gbMOA = New System.Windows.Forms.GroupBox()
        Me.lvClaves = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblCLV = New System.Windows.Forms.Label()
        Me.btnAgregarClave = New FontAwesome.Sharp.IconButton()
        Me.txtCLV = New System.Windows.Forms.TextBox()
        Me.btnDeleteClave = New FontAwesome.Sharp.IconButton()
        Me.txtCuitAConectar = New System.Windows.Forms.TextBox()
        Me.lblCuit = New System.Windows.Forms.Label()
        Me.txtImpoCuit = New System.Windows.Forms.TextBox()
        Me.lblImpo = New System.Windows.Forms.Label()
        Me.chbAutoLiq = New System.Windows.Forms.CheckBox()
        Me.chbPreValidation = New System.Windows.Forms.CheckBox()
        Me.TextboxValidator1 = New WelbeTo.TextboxValidator(Me.components)
        Me.ValidationManager1 = New WelbeTo.ValidationManager(Me.components)
        Me.RequiredValidator1 = New WelbeTo.RequiredValidator(Me.components)
        Me.btnSave = New FontAwesome.Sharp.IconButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPagePDF.SuspendLayout()
        Me.TabPageBackup.SuspendLayout()
        Me.gbPeriodicidad.SuspendLayout()
        Me.tpVarios.SuspendLayout()
        Me.gbMOA.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPagePDF)
        Me.TabControl1.Controls.Add(Me.TabPageBackup)
        Me.TabControl1.Controls.Add(Me.tpVarios)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(720, 515)
        Me.TabControl1.TabIndex = 0
        '
        'TabPagePDF
        '
        Me.TabPagePDF.BackColor = System.Drawing.Color.White
        Me.TabPagePDF.Controls.Add(Me.chbAnswerQuestion)
        Me.TabPagePDF.Controls.Add(Me.chbPDFCuitImpo)
        Me.TabPagePDF.Controls.Add(Me.btnSelectOfic)
        Me.TabPagePDF.Controls.Add(Me.txtDirOfic)
        Me.TabPagePDF.Controls.Add(Me.btnSelectProv)
        Me.TabPagePDF.Controls.Add(Me.txtDirProv)
        Me.TabPagePDF.Controls.Add(Me.lblOfic)
        Me.TabPagePDF.Controls.Add(Me.lblProvisorios)
        Me.TabPagePDF.Controls.Add(Me.chbHabPDF)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TabPagePDF, True)
        Me.RequiredValidator1.SetDisplayName(Me.TabPagePDF, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TabPagePDF.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePDF.Name = "TabPagePDF"
        Me.TabPagePDF.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.TabPagePDF, False)
        Me.TabPagePDF.Size = New System.Drawing.Size(712, 489)
        Me.TabPagePDF.TabIndex = 0
        Me.TabPagePDF.Text = "PDF"
        '
        'chbAnswerQuestion
        '
        Me.chbAnswerQuestion.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chbAnswerQuestion.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.chbAnswerQuestion, True)
        Me.RequiredValidator1.SetDisplayName(Me.chbAnswerQuestion, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.chbAnswerQuestion.Enabled = False
        Me.chbAnswerQuestion.Location = New System.Drawing.Point(145, 321)
        Me.chbAnswerQuestion.Name = "chbAnswerQuestion"
        Me.RequiredValidator1.SetRequired(Me.chbAnswerQuestion, False)
        Me.chbAnswerQuestion.Size = New System.Drawing.Size(287, 17)
        Me.chbAnswerQuestion.TabIndex = 9
        Me.chbAnswerQuestion.Text = "Confeccionar P.D.F con pregunta al declarante"
        Me.chbAnswerQuestion.UseVisualStyleBackColor = True
        '
        'chbPDFCuitImpo
        '
        Me.chbPDFCuitImpo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chbPDFCuitImpo.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.chbPDFCuitImpo, True)
        Me.RequiredValidator1.SetDisplayName(Me.chbPDFCuitImpo, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.chbPDFCuitImpo.Enabled = False
        Me.chbPDFCuitImpo.Location = New System.Drawing.Point(145, 298)
        Me.chbPDFCuitImpo.Name = "chbPDFCuitImpo"
        Me.RequiredValidator1.SetRequired(Me.chbPDFCuitImpo, False)
        Me.chbPDFCuitImpo.Size = New System.Drawing.Size(216, 17)
        Me.chbPDFCuitImpo.TabIndex = 8
        Me.chbPDFCuitImpo.Text = "Confeccionar P.D.F con CUIT Importador"
        Me.chbPDFCuitImpo.UseVisualStyleBackColor = True
        '
        'btnSelectOfic
        '
        Me.btnSelectOfic.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSelectOfic.AutoSize = True
        Me.btnSelectOfic.Enabled = False
        Me.btnSelectOfic.Location = New System.Drawing.Point(560, 256)
        Me.btnSelectOfic.Name = "btnSelectOfic"
        Me.btnSelectOfic.Size = New System.Drawing.Size(27, 25)
        Me.btnSelectOfic.TabIndex = 7
        Me.btnSelectOfic.Text = "..."
        Me.btnSelectOfic.UseVisualStyleBackColor = True
        '
        'txtDirOfic
        '
        Me.txtDirOfic.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtDirOfic.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDirOfic, True)
        Me.TextboxValidator1.SetDataType(Me.txtDirOfic, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtDirOfic, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtDirOfic.Enabled = False
        Me.txtDirOfic.Location = New System.Drawing.Point(146, 258)
        Me.TextboxValidator1.SetMaxValue(Me.txtDirOfic, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetMinValue(Me.txtDirOfic, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtDirOfic.Name = "txtDirOfic"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDirOfic, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDirOfic, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRequired(Me.txtDirOfic, False)
        Me.txtDirOfic.Size = New System.Drawing.Size(412, 20)
        Me.txtDirOfic.TabIndex = 6
        '
        'btnSelectProv
        '
        Me.btnSelectProv.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSelectProv.AutoSize = True
        Me.btnSelectProv.Enabled = False
        Me.btnSelectProv.Location = New System.Drawing.Point(560, 207)
        Me.btnSelectProv.Name = "btnSelectProv"
        Me.btnSelectProv.Size = New System.Drawing.Size(27, 25)
        Me.btnSelectProv.TabIndex = 4
        Me.btnSelectProv.Text = "..."
        Me.btnSelectProv.UseVisualStyleBackColor = True
        '
        'txtDirProv
        '
        Me.txtDirProv.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtDirProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtDirProv, True)
        Me.TextboxValidator1.SetDataType(Me.txtDirProv, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtDirProv, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtDirProv.Enabled = False
        Me.txtDirProv.Location = New System.Drawing.Point(146, 209)
        Me.TextboxValidator1.SetMaxValue(Me.txtDirProv, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetMinValue(Me.txtDirProv, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtDirProv.Name = "txtDirProv"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtDirProv, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRegularExpression(Me.txtDirProv, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRequired(Me.txtDirProv, False)
        Me.txtDirProv.Size = New System.Drawing.Size(412, 20)
        Me.txtDirProv.TabIndex = 3
        '
        'lblOfic
        '
        Me.lblOfic.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOfic.AutoSize = True
        Me.lblOfic.Location = New System.Drawing.Point(142, 242)
        Me.lblOfic.Name = "lblOfic"
        Me.lblOfic.Size = New System.Drawing.Size(131, 13)
        Me.lblOfic.TabIndex = 5
        Me.lblOfic.Text = "Directorio de oficialización:"
        '
        'lblProvisorios
        '
        Me.lblProvisorios.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblProvisorios.AutoSize = True
        Me.lblProvisorios.Location = New System.Drawing.Point(142, 193)
        Me.lblProvisorios.Name = "lblProvisorios"
        Me.lblProvisorios.Size = New System.Drawing.Size(109, 13)
        Me.lblProvisorios.TabIndex = 2
        Me.lblProvisorios.Text = "Directorio de trabajo:"
        '
        'chbHabPDF
        '
        Me.chbHabPDF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chbHabPDF.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.chbHabPDF, True)
        Me.RequiredValidator1.SetDisplayName(Me.chbHabPDF, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.chbHabPDF.Enabled = False
        Me.chbHabPDF.Location = New System.Drawing.Point(118, 149)
        Me.chbHabPDF.Name = "chbHabPDF"
        Me.RequiredValidator1.SetRequired(Me.chbHabPDF, False)
        Me.chbHabPDF.Size = New System.Drawing.Size(73, 17)
        Me.chbHabPDF.TabIndex = 1
        Me.chbHabPDF.Text = "Habilitado"
        Me.chbHabPDF.UseVisualStyleBackColor = True
        '
        'TabPageBackup
        '
        Me.TabPageBackup.BackColor = System.Drawing.Color.White
        Me.TabPageBackup.Controls.Add(Me.lblday)
        Me.TabPageBackup.Controls.Add(Me.txtNumberDelete)
        Me.TabPageBackup.Controls.Add(Me.cbEliminar)
        Me.TabPageBackup.Controls.Add(Me.lblHorario)
        Me.TabPageBackup.Controls.Add(Me.cboHorario)
        Me.TabPageBackup.Controls.Add(Me.gbPeriodicidad)
        Me.TabPageBackup.Controls.Add(Me.btnBackups)
        Me.TabPageBackup.Controls.Add(Me.txtBackups)
        Me.TabPageBackup.Controls.Add(Me.lblBackups)
        Me.TabPageBackup.Controls.Add(Me.chbBackup)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.TabPageBackup, True)
        Me.RequiredValidator1.SetDisplayName(Me.TabPageBackup, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TabPageBackup.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBackup.Name = "TabPageBackup"
        Me.TabPageBackup.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.TabPageBackup, False)
        Me.TabPageBackup.Size = New System.Drawing.Size(712, 489)
        Me.TabPageBackup.TabIndex = 2
        Me.TabPageBackup.Text = "Backup"
        '
        'lblday
        '
        Me.lblday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblday.AutoSize = True
        Me.lblday.Enabled = False
        Me.lblday.Location = New System.Drawing.Point(562, 334)
        Me.lblday.Name = "lblday"
        Me.lblday.Size = New System.Drawing.Size(31, 13)
        Me.lblday.TabIndex = 39
        Me.lblday.Text = "días"
        '
        'txtNumberDelete
        '
        Me.txtNumberDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtNumberDelete.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtNumberDelete, True)
        Me.TextboxValidator1.SetDataType(Me.txtNumberDelete, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtNumberDelete, Global.WelbeTo.My.Resources.Resources.ListaNumeros)
        Me.txtNumberDelete.Enabled = False
        Me.txtNumberDelete.Location = New System.Drawing.Point(472, 330)
        Me.txtNumberDelete.MaxLength = 3
        Me.TextboxValidator1.SetMaxValue(Me.txtNumberDelete, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetMinValue(Me.txtNumberDelete, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtNumberDelete.Name = "txtNumberDelete"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtNumberDelete, Global.WelbeTo.My.Resources.Resources.eSoloNumeros)
        Me.TextboxValidator1.SetRegularExpression(Me.txtNumberDelete, Global.WelbeTo.My.Resources.Resources.NumberSimple)
        Me.TextboxValidator1.SetRequired(Me.txtNumberDelete, False)
        Me.txtNumberDelete.Size = New System.Drawing.Size(85, 20)
        Me.txtNumberDelete.TabIndex = 38
        Me.txtNumberDelete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbEliminar
        '
        Me.cbEliminar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cbEliminar.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbEliminar, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbEliminar, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbEliminar.Enabled = False
        Me.cbEliminar.Location = New System.Drawing.Point(146, 331)
        Me.cbEliminar.Name = "cbEliminar"
        Me.RequiredValidator1.SetRequired(Me.cbEliminar, False)
        Me.cbEliminar.Size = New System.Drawing.Size(241, 17)
        Me.cbEliminar.TabIndex = 37
        Me.cbEliminar.Text = "Eliminar archivos de más de             días"
        Me.cbEliminar.UseVisualStyleBackColor = True
        '
        'lblHorario
        '
        Me.lblHorario.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHorario.AutoSize = True
        Me.lblHorario.Location = New System.Drawing.Point(510, 190)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(44, 13)
        Me.lblHorario.TabIndex = 32
        Me.lblHorario.Text = "Horario:"
        '
        'cboHorario
        '
        Me.cboHorario.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboHorario.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboHorario.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboHorario, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboHorario, Global.WelbeTo.My.Resources.Resources.Horario)
        Me.cboHorario.Enabled = False
        Me.cboHorario.FormattingEnabled = True
        Me.cboHorario.Items.AddRange(New Object() {Global.WelbeTo.My.Resources.Resources.h0000, Global.WelbeTo.My.Resources.Resources.h0030, Global.WelbeTo.My.Resources.Resources.h0100, Global.WelbeTo.My.Resources.Resources.h0130, Global.WelbeTo.My.Resources.Resources.h0200, Global.WelbeTo.My.Resources.Resources.h0230, Global.WelbeTo.My.Resources.Resources.h0300, Global.WelbeTo.My.Resources.Resources.h0330, Global.WelbeTo.My.Resources.Resources.h0400, Global.WelbeTo.My.Resources.Resources.h0430, Global.WelbeTo.My.Resources.Resources.h0500, Global.WelbeTo.My.Resources.Resources.h0530, Global.WelbeTo.My.Resources.Resources.h0600, Global.WelbeTo.My.Resources.Resources.h0630, Global.WelbeTo.My.Resources.Resources.h0700, Global.WelbeTo.My.Resources.Resources.h0730, Global.WelbeTo.My.Resources.Resources.h0800, Global.WelbeTo.My.Resources.Resources.h0830, Global.WelbeTo.My.Resources.Resources.h0900, Global.WelbeTo.My.Resources.Resources.h0930, Global.WelbeTo.My.Resources.Resources.h1000, Global.WelbeTo.My.Resources.Resources.h1030, Global.WelbeTo.My.Resources.Resources.h1100, Global.WelbeTo.My.Resources.Resources.h1130})
        Me.cboHorario.Location = New System.Drawing.Point(512, 206)
        Me.cboHorario.Name = "cboHorario"
        Me.RequiredValidator1.SetRequired(Me.cboHorario, False)
        Me.cboHorario.Size = New System.Drawing.Size(112, 21)
        Me.cboHorario.TabIndex = 33
        '
        'gbPeriodicidad
        '
        Me.gbPeriodicidad.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbPeriodicidad.AutoSize = True
        Me.gbPeriodicidad.Controls.Add(Me.cboDias)
        Me.gbPeriodicidad.Controls.Add(Me.cbSA)
        Me.gbPeriodicidad.Controls.Add(Me.cbVI)
        Me.gbPeriodicidad.Controls.Add(Me.cbJU)
        Me.gbPeriodicidad.Controls.Add(Me.cbMI)
        Me.gbPeriodicidad.Controls.Add(Me.cbMA)
        Me.gbPeriodicidad.Controls.Add(Me.cbLU)
        Me.gbPeriodicidad.Controls.Add(Me.cbDO)
        Me.gbPeriodicidad.Controls.Add(Me.rbMensual)
        Me.gbPeriodicidad.Controls.Add(Me.rbSemanal)
        Me.gbPeriodicidad.Controls.Add(Me.rbDiaria)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.gbPeriodicidad, True)
        Me.RequiredValidator1.SetDisplayName(Me.gbPeriodicidad, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.gbPeriodicidad.Location = New System.Drawing.Point(146, 156)
        Me.gbPeriodicidad.Name = "gbPeriodicidad"
        Me.RequiredValidator1.SetRequired(Me.gbPeriodicidad, False)
        Me.gbPeriodicidad.Size = New System.Drawing.Size(341, 122)
        Me.gbPeriodicidad.TabIndex = 20
        Me.gbPeriodicidad.TabStop = False
        Me.gbPeriodicidad.Text = "Periodicidad"
        '
        'cboDias
        '
        Me.cboDias.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDias.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cboDias, True)
        Me.RequiredValidator1.SetDisplayName(Me.cboDias, Global.WelbeTo.My.Resources.Resources.DiaDelMes)
        Me.cboDias.Enabled = False
        Me.cboDias.FormattingEnabled = True
        Me.cboDias.Items.AddRange(New Object() {Global.WelbeTo.My.Resources.Resources.d1, Global.WelbeTo.My.Resources.Resources.d2, Global.WelbeTo.My.Resources.Resources.d3, Global.WelbeTo.My.Resources.Resources.d4, Global.WelbeTo.My.Resources.Resources.d5, Global.WelbeTo.My.Resources.Resources.d6, Global.WelbeTo.My.Resources.Resources.d7, Global.WelbeTo.My.Resources.Resources.d8, Global.WelbeTo.My.Resources.Resources.d9, Global.WelbeTo.My.Resources.Resources.d10, Global.WelbeTo.My.Resources.Resources.d11, Global.WelbeTo.My.Resources.Resources.d12, Global.WelbeTo.My.Resources.Resources.d13, Global.WelbeTo.My.Resources.Resources.d14, Global.WelbeTo.My.Resources.Resources.d15, Global.WelbeTo.My.Resources.Resources.d16, Global.WelbeTo.My.Resources.Resources.d17, Global.WelbeTo.My.Resources.Resources.d18, Global.WelbeTo.My.Resources.Resources.d19, Global.WelbeTo.My.Resources.Resources.d20, Global.WelbeTo.My.Resources.Resources.d21, Global.WelbeTo.My.Resources.Resources.d22, Global.WelbeTo.My.Resources.Resources.d23, Global.WelbeTo.My.Resources.Resources.d24, Global.WelbeTo.My.Resources.Resources.d25, Global.WelbeTo.My.Resources.Resources.d26, Global.WelbeTo.My.Resources.Resources.d27, Global.WelbeTo.My.Resources.Resources.d28, Global.WelbeTo.My.Resources.Resources.d29, Global.WelbeTo.My.Resources.Resources.d30, Global.WelbeTo.My.Resources.Resources.d31})
        Me.cboDias.Location = New System.Drawing.Point(121, 82)
        Me.cboDias.Name = "cboDias"
        Me.RequiredValidator1.SetRequired(Me.cboDias, False)
        Me.cboDias.Size = New System.Drawing.Size(191, 21)
        Me.cboDias.TabIndex = 31
        '
        'cbSA
        '
        Me.cbSA.AutoSize = True
        Me.cbSA.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbSA, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbSA, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbSA.Enabled = False
        Me.cbSA.Location = New System.Drawing.Point(290, 36)
        Me.cbSA.Name = "cbSA"
        Me.RequiredValidator1.SetRequired(Me.cbSA, False)
        Me.cbSA.Size = New System.Drawing.Size(25, 31)
        Me.cbSA.TabIndex = 29
        Me.cbSA.Text = "S"
        Me.cbSA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbSA.UseVisualStyleBackColor = True
        '
        'cbVI
        '
        Me.cbVI.AutoSize = True
        Me.cbVI.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbVI, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbVI, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbVI.Enabled = False
        Me.cbVI.Location = New System.Drawing.Point(261, 36)
        Me.cbVI.Name = "cbVI"
        Me.RequiredValidator1.SetRequired(Me.cbVI, False)
        Me.cbVI.Size = New System.Drawing.Size(21, 31)
        Me.cbVI.TabIndex = 28
        Me.cbVI.Text = "V"
        Me.cbVI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbVI.UseVisualStyleBackColor = True
        '
        'cbJU
        '
        Me.cbJU.AutoSize = True
        Me.cbJU.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbJU, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbJU, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbJU.Enabled = False
        Me.cbJU.Location = New System.Drawing.Point(231, 36)
        Me.cbJU.Name = "cbJU"
        Me.RequiredValidator1.SetRequired(Me.cbJU, False)
        Me.cbJU.Size = New System.Drawing.Size(24, 31)
        Me.cbJU.TabIndex = 27
        Me.cbJU.Text = "J"
        Me.cbJU.UseVisualStyleBackColor = True
        '
        'cbMI
        '
        Me.cbMI.AutoSize = True
        Me.cbMI.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbMI, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbMI, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbMI.Enabled = False
        Me.cbMI.Location = New System.Drawing.Point(202, 36)
        Me.cbMI.Name = "cbMI"
        Me.RequiredValidator1.SetRequired(Me.cbMI, False)
        Me.cbMI.Size = New System.Drawing.Size(23, 31)
        Me.cbMI.TabIndex = 26
        Me.cbMI.Text = "X"
        Me.cbMI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbMI.UseVisualStyleBackColor = True
        '
        'cbMA
        '
        Me.cbMA.AutoSize = True
        Me.cbMA.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbMA, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbMA, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbMA.Enabled = False
        Me.cbMA.Location = New System.Drawing.Point(173, 36)
        Me.cbMA.Name = "cbMA"
        Me.RequiredValidator1.SetRequired(Me.cbMA, False)
        Me.cbMA.Size = New System.Drawing.Size(27, 31)
        Me.cbMA.TabIndex = 25
        Me.cbMA.Text = "M"
        Me.cbMA.UseVisualStyleBackColor = True
        '
        'cbLU
        '
        Me.cbLU.AutoSize = True
        Me.cbLU.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbLU, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbLU, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbLU.Enabled = False
        Me.cbLU.Location = New System.Drawing.Point(144, 36)
        Me.cbLU.Name = "cbLU"
        Me.RequiredValidator1.SetRequired(Me.cbLU, False)
        Me.cbLU.Size = New System.Drawing.Size(25, 31)
        Me.cbLU.TabIndex = 24
        Me.cbLU.Text = "L"
        Me.cbLU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbLU.UseVisualStyleBackColor = True
        '
        'cbDO
        '
        Me.cbDO.AutoSize = True
        Me.cbDO.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.cbDO, True)
        Me.RequiredValidator1.SetDisplayName(Me.cbDO, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.cbDO.Enabled = False
        Me.cbDO.Location = New System.Drawing.Point(115, 36)
        Me.cbDO.Name = "cbDO"
        Me.RequiredValidator1.SetRequired(Me.cbDO, False)
        Me.cbDO.Size = New System.Drawing.Size(27, 31)
        Me.cbDO.TabIndex = 23
        Me.cbDO.Text = "D"
        Me.cbDO.UseVisualStyleBackColor = True
        '
        'rbMensual
        '
        Me.rbMensual.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbMensual, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbMensual, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.rbMensual.Enabled = False
        Me.rbMensual.Location = New System.Drawing.Point(28, 83)
        Me.rbMensual.Name = "rbMensual"
        Me.RequiredValidator1.SetRequired(Me.rbMensual, False)
        Me.rbMensual.Size = New System.Drawing.Size(65, 17)
        Me.rbMensual.TabIndex = 30
        Me.rbMensual.TabStop = True
        Me.rbMensual.Text = "Mensual"
        Me.rbMensual.UseVisualStyleBackColor = True
        '
        'rbSemanal
        '
        Me.rbSemanal.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbSemanal, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbSemanal, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.rbSemanal.Enabled = False
        Me.rbSemanal.Location = New System.Drawing.Point(28, 50)
        Me.rbSemanal.Name = "rbSemanal"
        Me.RequiredValidator1.SetRequired(Me.rbSemanal, False)
        Me.rbSemanal.Size = New System.Drawing.Size(66, 17)
        Me.rbSemanal.TabIndex = 22
        Me.rbSemanal.TabStop = True
        Me.rbSemanal.Text = "Semanal"
        Me.rbSemanal.UseVisualStyleBackColor = True
        '
        'rbDiaria
        '
        Me.rbDiaria.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.rbDiaria, True)
        Me.RequiredValidator1.SetDisplayName(Me.rbDiaria, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.rbDiaria.Enabled = False
        Me.rbDiaria.Location = New System.Drawing.Point(28, 19)
        Me.rbDiaria.Name = "rbDiaria"
        Me.RequiredValidator1.SetRequired(Me.rbDiaria, False)
        Me.rbDiaria.Size = New System.Drawing.Size(52, 17)
        Me.rbDiaria.TabIndex = 21
        Me.rbDiaria.TabStop = True
        Me.rbDiaria.Text = "Diaria"
        Me.rbDiaria.UseVisualStyleBackColor = True
        '
        'btnBackups
        '
        Me.btnBackups.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnBackups.AutoSize = True
        Me.btnBackups.Enabled = False
        Me.btnBackups.Location = New System.Drawing.Point(563, 295)
        Me.btnBackups.Name = "btnBackups"
        Me.btnBackups.Size = New System.Drawing.Size(27, 25)
        Me.btnBackups.TabIndex = 36
        Me.btnBackups.Text = "..."
        Me.btnBackups.UseVisualStyleBackColor = True
        '
        'txtBackups
        '
        Me.txtBackups.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtBackups.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtBackups, True)
        Me.TextboxValidator1.SetDataType(Me.txtBackups, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtBackups, Global.WelbeTo.My.Resources.Resources.txtB)
        Me.txtBackups.Enabled = False
        Me.txtBackups.Location = New System.Drawing.Point(146, 298)
        Me.TextboxValidator1.SetMaxValue(Me.txtBackups, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetMinValue(Me.txtBackups, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtBackups.Name = "txtBackups"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtBackups, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRegularExpression(Me.txtBackups, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRequired(Me.txtBackups, False)
        Me.txtBackups.Size = New System.Drawing.Size(412, 20)
        Me.txtBackups.TabIndex = 35
        '
        'lblBackups
        '
        Me.lblBackups.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBackups.AutoSize = True
        Me.lblBackups.Location = New System.Drawing.Point(142, 282)
        Me.lblBackups.Name = "lblBackups"
        Me.lblBackups.Size = New System.Drawing.Size(100, 13)
        Me.lblBackups.TabIndex = 34
        Me.lblBackups.Text = "Directorio de Backups:"
        '
        'chbBackup
        '
        Me.chbBackup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chbBackup.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.chbBackup, True)
        Me.RequiredValidator1.SetDisplayName(Me.chbBackup, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.chbBackup.Location = New System.Drawing.Point(146, 134)
        Me.chbBackup.Name = "chbBackup"
        Me.RequiredValidator1.SetRequired(Me.chbBackup, False)
        Me.chbBackup.Size = New System.Drawing.Size(73, 17)
        Me.chbBackup.TabIndex = 19
        Me.chbBackup.Text = "Habilitado"
        Me.chbBackup.UseVisualStyleBackColor = True
        '
        'tpVarios
        '
        Me.tpVarios.BackColor = System.Drawing.Color.White
        Me.tpVarios.Controls.Add(Me.gbMOA)
        Me.tpVarios.Controls.Add(Me.txtImpoCuit)
        Me.tpVarios.Controls.Add(Me.lblImpo)
        Me.tpVarios.Controls.Add(Me.chbAutoLiq)
        Me.tpVarios.Controls.Add(Me.chbPreValidation)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.tpVarios, True)
        Me.RequiredValidator1.SetDisplayName(Me.tpVarios, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.tpVarios.Location = New System.Drawing.Point(4, 22)
        Me.tpVarios.Name = "tpVarios"
        Me.tpVarios.Padding = New System.Windows.Forms.Padding(3)
        Me.RequiredValidator1.SetRequired(Me.tpVarios, False)
        Me.tpVarios.Size = New System.Drawing.Size(712, 489)
        Me.tpVarios.TabIndex = 3
        Me.tpVarios.Text = "Varios"
        '
        'gbMOA
        '
        Me.gbMOA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbMOA.Controls.Add(Me.lvClaves)
        Me.gbMOA.Controls.Add(Me.lblCLV)
        Me.gbMOA.Controls.Add(Me.btnAgregarClave)
        Me.gbMOA.Controls.Add(Me.txtCLV)
        Me.gbMOA.Controls.Add(Me.btnDeleteClave)
        Me.gbMOA.Controls.Add(Me.txtCuitAConectar)
        Me.gbMOA.Controls.Add(Me.lblCuit)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.gbMOA, True)
        Me.RequiredValidator1.SetDisplayName(Me.gbMOA, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.gbMOA.Location = New System.Drawing.Point(61, 208)
        Me.gbMOA.Name = "gbMOA"
        Me.RequiredValidator1.SetRequired(Me.gbMOA, False)
        Me.gbMOA.Size = New System.Drawing.Size(587, 260)
        Me.gbMOA.TabIndex = 44
        Me.gbMOA.TabStop = False
        Me.gbMOA.Text = "Clave del CUIT {0}"
        '
        'lvClaves
        '
        Me.lvClaves.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lvClaves.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.lvClaves, True)
        Me.RequiredValidator1.SetDisplayName(Me.lvClaves, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.lvClaves.FullRowSelect = True
        Me.lvClaves.HideSelection = False
        Me.lvClaves.Location = New System.Drawing.Point(333, 57)
        Me.lvClaves.MultiSelect = False
        Me.lvClaves.Name = "lvClaves"
        Me.RequiredValidator1.SetRequired(Me.lvClaves, False)
        Me.lvClaves.Size = New System.Drawing.Size(158, 156)
        Me.lvClaves.TabIndex = 51
        Me.lvClaves.UseCompatibleStateImageBehavior = False
        Me.lvClaves.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Cuit Conectar"
        Me.ColumnHeader2.Width = 111
        '
        'lblCLV
        '
        Me.lblCLV.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCLV.AutoSize = True
        Me.lblCLV.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.lblCLV.ForeColor = System.Drawing.Color.Black
        Me.lblCLV.Location = New System.Drawing.Point(85, 89)
        Me.lblCLV.Name = "lblCLV"
        Me.lblCLV.Size = New System.Drawing.Size(37, 13)
        Me.lblCLV.TabIndex = 47
        Me.lblCLV.Text = "Clave:"
        '
        'btnAgregarClave
        '
        Me.btnAgregarClave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAgregarClave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgregarClave.ForeColor = System.Drawing.Color.Black
        Me.btnAgregarClave.IconChar = CType(61525, FontAwesome.Sharp.IconChar)
        Me.btnAgregarClave.IconColor = System.Drawing.Color.Black
        Me.btnAgregarClave.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAgregarClave.IconSize = 28
        Me.btnAgregarClave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregarClave.Location = New System.Drawing.Point(83, 173)
        Me.btnAgregarClave.Name = "btnAgregarClave"
        Me.btnAgregarClave.Size = New System.Drawing.Size(96, 40)
        Me.btnAgregarClave.TabIndex = 49
        Me.btnAgregarClave.Text = "Grabar"
        Me.btnAgregarClave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregarClave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAgregarClave.UseVisualStyleBackColor = True
        '
        'txtCLV
        '
        Me.txtCLV.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtCLV, True)
        Me.TextboxValidator1.SetDataType(Me.txtCLV, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtCLV, Global.WelbeTo.My.Resources.Resources.clave)
        Me.txtCLV.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.txtCLV.ForeColor = System.Drawing.Color.Black
        Me.txtCLV.Location = New System.Drawing.Point(155, 86)
        Me.txtCLV.MaxLength = 20
        Me.TextboxValidator1.SetMaxValue(Me.txtCLV, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetMinValue(Me.txtCLV, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtCLV.Name = "txtCLV"
        Me.txtCLV.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtCLV, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRegularExpression(Me.txtCLV, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetRequired(Me.txtCLV, True)
        Me.txtCLV.Size = New System.Drawing.Size(104, 20)
        Me.txtCLV.TabIndex = 48
        '
        'btnDeleteClave
        '
        Me.btnDeleteClave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDeleteClave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteClave.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteClave.IconChar = CType(61526, FontAwesome.Sharp.IconChar)
        Me.btnDeleteClave.IconColor = System.Drawing.Color.Black
        Me.btnDeleteClave.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDeleteClave.IconSize = 28
        Me.btnDeleteClave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteClave.Location = New System.Drawing.Point(185, 173)
        Me.btnDeleteClave.Name = "btnDeleteClave"
        Me.btnDeleteClave.Size = New System.Drawing.Size(95, 40)
        Me.btnDeleteClave.TabIndex = 50
        Me.btnDeleteClave.Text = "Borrar"
        Me.btnDeleteClave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteClave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteClave.UseVisualStyleBackColor = True
        '
        'txtCuitAConectar
        '
        Me.txtCuitAConectar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtCuitAConectar, True)
        Me.TextboxValidator1.SetDataType(Me.txtCuitAConectar, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtCuitAConectar, Global.WelbeTo.My.Resources.Resources.CuitAConectar)
        Me.txtCuitAConectar.ForeColor = System.Drawing.Color.Black
        Me.txtCuitAConectar.Location = New System.Drawing.Point(155, 57)
        Me.txtCuitAConectar.MaxLength = 11
        Me.TextboxValidator1.SetMaxValue(Me.txtCuitAConectar, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetMinValue(Me.txtCuitAConectar, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtCuitAConectar.Name = "txtCuitAConectar"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtCuitAConectar, Global.WelbeTo.My.Resources.Resources.Cuit_error)
        Me.TextboxValidator1.SetRegularExpression(Me.txtCuitAConectar, Global.WelbeTo.My.Resources.Resources._ARCA_Cuit)
        Me.TextboxValidator1.SetRequired(Me.txtCuitAConectar, True)
        Me.txtCuitAConectar.Size = New System.Drawing.Size(104, 20)
        Me.txtCuitAConectar.TabIndex = 46
        '
        'lblCuit
        '
        Me.lblCuit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCuit.AutoSize = True
        Me.lblCuit.ForeColor = System.Drawing.Color.Black
        Me.lblCuit.Location = New System.Drawing.Point(85, 60)
        Me.lblCuit.Name = "lblCuit"
        Me.lblCuit.Size = New System.Drawing.Size(64, 13)
        Me.lblCuit.TabIndex = 45
        Me.lblCuit.Text = "Cuit a conec."
        '
        'txtImpoCuit
        '
        Me.txtImpoCuit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextboxValidator1.SetCustomValidationEnabled(Me.txtImpoCuit, True)
        Me.TextboxValidator1.SetDataType(Me.txtImpoCuit, DataTypeConstants.String)
        Me.TextboxValidator1.SetDisplayName(Me.txtImpoCuit, Global.WelbeTo.My.Resources.Resources.CuitImportadorDefault)
        Me.txtImpoCuit.ForeColor = System.Drawing.Color.Black
        Me.txtImpoCuit.Location = New System.Drawing.Point(335, 151)
        Me.TextboxValidator1.SetMaxValue(Me.txtImpoCuit, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.TextboxValidator1.SetMinValue(Me.txtImpoCuit, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.txtImpoCuit.Name = "txtImpoCuit"
        Me.TextboxValidator1.SetRegExErrorMessage(Me.txtImpoCuit, Global.WelbeTo.My.Resources.Resources.CuitIncorrecto)
        Me.TextboxValidator1.SetRegularExpression(Me.txtImpoCuit, Global.WelbeTo.My.Resources.Resources._ARCA_Cuit)
        Me.TextboxValidator1.SetRequired(Me.txtImpoCuit, False)
        Me.txtImpoCuit.Size = New System.Drawing.Size(104, 20)
        Me.txtImpoCuit.TabIndex = 43
        '
        'lblImpo
        '
        Me.lblImpo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblImpo.AutoSize = True
        Me.lblImpo.ForeColor = System.Drawing.Color.Black
        Me.lblImpo.Location = New System.Drawing.Point(243, 154)
        Me.lblImpo.Name = "lblImpo"
        Me.lblImpo.Size = New System.Drawing.Size(86, 13)
        Me.lblImpo.TabIndex = 42
        Me.lblImpo.Text = "CUIT Importador"
        '
        'chbAutoLiq
        '
        Me.chbAutoLiq.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chbAutoLiq.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.chbAutoLiq, True)
        Me.RequiredValidator1.SetDisplayName(Me.chbAutoLiq, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.chbAutoLiq.Location = New System.Drawing.Point(246, 116)
        Me.chbAutoLiq.Name = "chbAutoLiq"
        Me.RequiredValidator1.SetRequired(Me.chbAutoLiq, False)
        Me.chbAutoLiq.Size = New System.Drawing.Size(193, 17)
        Me.chbAutoLiq.TabIndex = 41
        Me.chbAutoLiq.Text = "Asignar automáticamente a un JP"
        Me.chbAutoLiq.UseVisualStyleBackColor = True
        '
        'chbPreValidation
        '
        Me.chbPreValidation.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chbPreValidation.AutoSize = True
        Me.RequiredValidator1.SetCustomValidationEnabled(Me.chbPreValidation, True)
        Me.RequiredValidator1.SetDisplayName(Me.chbPreValidation, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.chbPreValidation.Location = New System.Drawing.Point(246, 82)
        Me.chbPreValidation.Name = "chbPreValidation"
        Me.RequiredValidator1.SetRequired(Me.chbPreValidation, False)
        Me.chbPreValidation.Size = New System.Drawing.Size(139, 17)
        Me.chbPreValidation.TabIndex = 40
        Me.chbPreValidation.Text = "Prevalidación en ARCA"
        Me.chbPreValidation.UseVisualStyleBackColor = True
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
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.IconChar = CType(61452, FontAwesome.Sharp.IconChar)
        Me.btnSave.IconColor = System.Drawing.Color.Black
        Me.btnSave.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSave.IconSize = 28
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(633, 523)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 40)
        Me.btnSave.TabIndex = 52
        Me.btnSave.Text = "Grabar"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(733, 573)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.RequiredValidator1.SetCustomValidationEnabled(Me, True)
        Me.RequiredValidator1.SetDisplayName(Me, Global.WelbeTo.My.Resources.Resources.Ninguno)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.RequiredValidator1.SetRequired(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPagePDF.ResumeLayout(False)
        Me.TabPagePDF.PerformLayout()
        Me.TabPageBackup.ResumeLayout(False)
        Me.TabPageBackup.PerformLayout()
        Me.gbPeriodicidad.ResumeLayout(False)
        Me.gbPeriodicidad.PerformLayout()
        Me.tpVarios.ResumeLayout(False)
        Me.tpVarios.PerformLayout()
        Me.gbMOA.ResumeLayout(False)
        Me.gbMOA.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePDF As System.Windows.Forms.TabPage
    Friend WithEvents btnSelectOfic As System.Windows.Forms.Button
    Friend WithEvents txtDirOfic As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectProv As System.Windows.Forms.Button
    Friend WithEvents txtDirProv As System.Windows.Forms.TextBox
    Friend WithEvents lblOfic As System.Windows.Forms.Label
    Friend WithEvents lblProvisorios As System.Windows.Forms.Label
    Friend WithEvents chbHabPDF As System.Windows.Forms.CheckBox
    Friend WithEvents TextboxValidator1 As TextboxValidator
    Friend WithEvents ValidationManager1 As ValidationManager
    Friend WithEvents RequiredValidator1 As RequiredValidator
    Friend WithEvents TabPageBackup As System.Windows.Forms.TabPage
    Friend WithEvents btnBackups As System.Windows.Forms.Button
    Friend WithEvents txtBackups As System.Windows.Forms.TextBox
    Friend WithEvents lblBackups As System.Windows.Forms.Label
    Friend WithEvents chbBackup As System.Windows.Forms.CheckBox
    Friend WithEvents lblHorario As System.Windows.Forms.Label
    Friend WithEvents cboHorario As System.Windows.Forms.ComboBox
    Friend WithEvents gbPeriodicidad As System.Windows.Forms.GroupBox
    Friend WithEvents cboDias As System.Windows.Forms.ComboBox
    Friend WithEvents cbSA As System.Windows.Forms.CheckBox
    Friend WithEvents cbVI As System.Windows.Forms.CheckBox
    Friend WithEvents cbJU As System.Windows.Forms.CheckBox
    Friend WithEvents cbMI As System.Windows.Forms.CheckBox
    Friend WithEvents cbMA As System.Windows.Forms.CheckBox
    Friend WithEvents cbLU As System.Windows.Forms.CheckBox
    Friend WithEvents cbDO As System.Windows.Forms.CheckBox
    Friend WithEvents rbMensual As System.Windows.Forms.RadioButton
    Friend WithEvents rbSemanal As System.Windows.Forms.RadioButton
    Friend WithEvents rbDiaria As System.Windows.Forms.RadioButton
    Friend WithEvents lblday As System.Windows.Forms.Label
    Friend WithEvents txtNumberDelete As System.Windows.Forms.TextBox
    Friend WithEvents cbEliminar As System.Windows.Forms.CheckBox
    Friend WithEvents btnSave As FontAwesome.Sharp.IconButton
    Friend WithEvents tpVarios As System.Windows.Forms.TabPage
    Friend WithEvents chbPreValidation As System.Windows.Forms.CheckBox
    Friend WithEvents chbPDFCuitImpo As System.Windows.Forms.CheckBox
    Friend WithEvents chbAutoLiq As System.Windows.Forms.CheckBox
    Friend WithEvents txtImpoCuit As System.Windows.Forms.TextBox
    Friend WithEvents lblImpo As System.Windows.Forms.Label
    Friend WithEvents lvClaves As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents btnAgregarClave As FontAwesome.Sharp.IconButton
    Friend WithEvents txtCuitAConectar As TextBox
    Friend WithEvents lblCuit As Label
    Friend WithEvents btnDeleteClave As FontAwesome.Sharp.IconButton
    Friend WithEvents lblCLV As Label
    Friend WithEvents txtCLV As TextBox
    Friend WithEvents gbMOA As GroupBox
    Friend WithEvents chbAnswerQuestion As CheckBox
End Class
