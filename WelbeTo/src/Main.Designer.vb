Imports FontAwesome.Sharp

Partial Class Main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.TimerLicencia = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPDF = New System.Windows.Forms.Timer(Me.components)
        Me.TimerBackup = New System.Windows.Forms.Timer(Me.components)
        Me.PanelDesktop = New System.Windows.Forms.Panel()
        Me.imgLogoPrincipal = New System.Windows.Forms.PictureBox()
        Me.PanelTitle = New System.Windows.Forms.Panel()
        Me.btnMinimizeToTray = New System.Windows.Forms.Button()
        Me.lblVerNumber = New System.Windows.Forms.Label()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.btnMaximize = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lblFormTitle = New System.Windows.Forms.Label()
        Me.IconCurrentForm = New FontAwesome.Sharp.IconPictureBox()
        Me.PanelMenu = New System.Windows.Forms.Panel()
        Me.PanelLateralDown = New System.Windows.Forms.Panel()
        Me.btnHelp = New FontAwesome.Sharp.IconButton()
        Me.btnActivation = New FontAwesome.Sharp.IconButton()
        Me.btnDetener = New FontAwesome.Sharp.IconButton()
        Me.btnSalir = New FontAwesome.Sharp.IconButton()
        Me.btnOpciones = New FontAwesome.Sharp.IconButton()
        Me.btnProfile = New FontAwesome.Sharp.IconButton()
        Me.PanelConsultas = New System.Windows.Forms.Panel()
        Me.btnImpo = New FontAwesome.Sharp.IconButton()
        Me.btnInfo = New FontAwesome.Sharp.IconButton()
        Me.btnReportes = New FontAwesome.Sharp.IconButton()
        Me.btnMensajes = New FontAwesome.Sharp.IconButton()
        Me.btnGarantias = New FontAwesome.Sharp.IconButton()
        Me.btnCruce = New FontAwesome.Sharp.IconButton()
        Me.btnSubCuenta = New FontAwesome.Sharp.IconButton()
        Me.btnConsultaSimi = New FontAwesome.Sharp.IconButton()
        Me.btnConsultas = New FontAwesome.Sharp.IconButton()
        Me.btnBUL = New FontAwesome.Sharp.IconButton()
        Me.btnPresentarLNA = New FontAwesome.Sharp.IconButton()
        Me.btnRatifyAuthoship = New FontAwesome.Sharp.IconButton()
        Me.btnCod = New FontAwesome.Sharp.IconButton()
        Me.btnValueSheet = New FontAwesome.Sharp.IconButton()
        Me.PanelGenerarProvisorio = New System.Windows.Forms.Panel()
        Me.btnClone = New FontAwesome.Sharp.IconButton()
        Me.btnTransfer = New FontAwesome.Sharp.IconButton()
        Me.btnSharedResources = New FontAwesome.Sharp.IconButton()
        Me.btnBackup = New FontAwesome.Sharp.IconButton()
        Me.btnReflex = New FontAwesome.Sharp.IconButton()
        Me.btnGenerateProvisorio = New FontAwesome.Sharp.IconButton()
        Me.PanelActualizaciones = New System.Windows.Forms.Panel()
        Me.btnDeposito = New FontAwesome.Sharp.IconButton()
        Me.btnMasivo = New FontAwesome.Sharp.IconButton()
        Me.btnPlanilla = New FontAwesome.Sharp.IconButton()
        Me.btnParticular = New FontAwesome.Sharp.IconButton()
        Me.btnActualizaciones = New FontAwesome.Sharp.IconButton()
        Me.btnAVC = New FontAwesome.Sharp.IconButton()
        Me.btnSIGEmbalaje = New FontAwesome.Sharp.IconButton()
        Me.btnValidate = New FontAwesome.Sharp.IconButton()
        Me.btnFiles = New FontAwesome.Sharp.IconButton()
        Me.btnToken = New FontAwesome.Sharp.IconButton()
        Me.PanelLogo = New System.Windows.Forms.Panel()
        Me.GZip = New AxGZIPKITLib.AxGZipKit()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.imgLogoMenu = New System.Windows.Forms.PictureBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TimerNotifications = New System.Windows.Forms.Timer(Me.components)
        Me.PanelDesktop.SuspendLayout()
        CType(Me.imgLogoPrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTitle.SuspendLayout()
        CType(Me.IconCurrentForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMenu.SuspendLayout()
        Me.PanelLateralDown.SuspendLayout()
        Me.PanelConsultas.SuspendLayout()
        Me.PanelGenerarProvisorio.SuspendLayout()
        Me.PanelActualizaciones.SuspendLayout()
        Me.PanelLogo.SuspendLayout()
        CType(Me.GZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogoMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerLicencia
        '
        Me.TimerLicencia.Enabled = True
        '
        'TimerPDF
        '
        Me.TimerPDF.Interval = 1000
        '
        'TimerBackup
        '
        Me.TimerBackup.Interval = 900000
        '
        'PanelDesktop
        '
        Me.PanelDesktop.BackColor = System.Drawing.Color.White
        Me.PanelDesktop.Controls.Add(Me.imgLogoPrincipal)
        Me.PanelDesktop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDesktop.Location = New System.Drawing.Point(259, 49)
        Me.PanelDesktop.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.PanelDesktop.Name = "PanelDesktop"
        Me.PanelDesktop.Size = New System.Drawing.Size(749, 612)
        Me.PanelDesktop.TabIndex = 4
        '
        'imgLogoPrincipal
        '
        Me.imgLogoPrincipal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgLogoPrincipal.Image = CType(resources.GetObject("imgLogoPrincipal.Image"), System.Drawing.Image)
        Me.imgLogoPrincipal.Location = New System.Drawing.Point(189, 129)
        Me.imgLogoPrincipal.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.imgLogoPrincipal.Name = "imgLogoPrincipal"
        Me.imgLogoPrincipal.Size = New System.Drawing.Size(357, 265)
        Me.imgLogoPrincipal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogoPrincipal.TabIndex = 2
        Me.imgLogoPrincipal.TabStop = False
        '
        'PanelTitle
        '
        Me.PanelTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PanelTitle.Controls.Add(Me.btnMinimizeToTray)
        Me.PanelTitle.Controls.Add(Me.lblVerNumber)
        Me.PanelTitle.Controls.Add(Me.btnMinimize)
        Me.PanelTitle.Controls.Add(Me.btnMaximize)
        Me.PanelTitle.Controls.Add(Me.btnExit)
        Me.PanelTitle.Controls.Add(Me.lblFormTitle)
        Me.PanelTitle.Controls.Add(Me.IconCurrentForm)
        Me.PanelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitle.Location = New System.Drawing.Point(259, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.PanelTitle.Name = "PanelTitle"
        Me.PanelTitle.Size = New System.Drawing.Size(749, 49)
        Me.PanelTitle.TabIndex = 3
        '
        'btnMinimizeToTray
        '
        Me.btnMinimizeToTray.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMinimizeToTray.FlatAppearance.BorderSize = 0
        Me.btnMinimizeToTray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimizeToTray.ForeColor = System.Drawing.Color.White
        Me.btnMinimizeToTray.Location = New System.Drawing.Point(631, 5)
        Me.btnMinimizeToTray.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnMinimizeToTray.Name = "btnMinimizeToTray"
        Me.btnMinimizeToTray.Size = New System.Drawing.Size(29, 25)
        Me.btnMinimizeToTray.TabIndex = 5
        Me.btnMinimizeToTray.Text = "2"
        Me.ToolTip.SetToolTip(Me.btnMinimizeToTray, "Minimizar al tray")
        Me.btnMinimizeToTray.UseVisualStyleBackColor = True
        '
        'lblVerNumber
        '
        Me.lblVerNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVerNumber.AutoSize = True
        Me.lblVerNumber.ForeColor = System.Drawing.Color.White
        Me.lblVerNumber.Location = New System.Drawing.Point(613, 31)
        Me.lblVerNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVerNumber.Name = "lblVerNumber"
        Me.lblVerNumber.Size = New System.Drawing.Size(130, 13)
        Me.lblVerNumber.TabIndex = 6
        Me.lblVerNumber.Text = "1000000000000000000"
        Me.lblVerNumber.Visible = False
        '
        'btnMinimize
        '
        Me.btnMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMinimize.FlatAppearance.BorderSize = 0
        Me.btnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimize.ForeColor = System.Drawing.Color.White
        Me.btnMinimize.Location = New System.Drawing.Point(660, 5)
        Me.btnMinimize.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(29, 25)
        Me.btnMinimize.TabIndex = 4
        Me.btnMinimize.Text = "0"
        Me.btnMinimize.UseVisualStyleBackColor = True
        '
        'btnMaximize
        '
        Me.btnMaximize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMaximize.FlatAppearance.BorderSize = 0
        Me.btnMaximize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaximize.ForeColor = System.Drawing.Color.White
        Me.btnMaximize.Location = New System.Drawing.Point(689, 5)
        Me.btnMaximize.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnMaximize.Name = "btnMaximize"
        Me.btnMaximize.Size = New System.Drawing.Size(38, 25)
        Me.btnMaximize.TabIndex = 3
        Me.btnMaximize.Text = "1"
        Me.btnMaximize.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(721, 5)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(28, 25)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "r"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lblFormTitle
        '
        Me.lblFormTitle.AutoSize = True
        Me.lblFormTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormTitle.ForeColor = System.Drawing.Color.White
        Me.lblFormTitle.Location = New System.Drawing.Point(62, 17)
        Me.lblFormTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(45, 15)
        Me.lblFormTitle.TabIndex = 1
        Me.lblFormTitle.Text = "INICIO"
        '
        'IconCurrentForm
        '
        Me.IconCurrentForm.BackColor = System.Drawing.Color.Transparent
        Me.IconCurrentForm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.IconCurrentForm.IconChar = CType(61461, FontAwesome.Sharp.IconChar)
        Me.IconCurrentForm.IconColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.IconCurrentForm.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.IconCurrentForm.IconSize = 35
        Me.IconCurrentForm.Location = New System.Drawing.Point(20, 7)
        Me.IconCurrentForm.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.IconCurrentForm.Name = "IconCurrentForm"
        Me.IconCurrentForm.Size = New System.Drawing.Size(42, 35)
        Me.IconCurrentForm.TabIndex = 0
        Me.IconCurrentForm.TabStop = False
        '
        'PanelMenu
        '
        Me.PanelMenu.AutoScroll = True
        Me.PanelMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelMenu.Controls.Add(Me.PanelLateralDown)
        Me.PanelMenu.Controls.Add(Me.btnOpciones)
        Me.PanelMenu.Controls.Add(Me.btnProfile)
        Me.PanelMenu.Controls.Add(Me.PanelConsultas)
        Me.PanelMenu.Controls.Add(Me.btnConsultas)
        Me.PanelMenu.Controls.Add(Me.btnBUL)
        Me.PanelMenu.Controls.Add(Me.btnPresentarLNA)
        Me.PanelMenu.Controls.Add(Me.btnRatifyAuthoship)
        Me.PanelMenu.Controls.Add(Me.btnCod)
        Me.PanelMenu.Controls.Add(Me.btnValueSheet)
        Me.PanelMenu.Controls.Add(Me.PanelGenerarProvisorio)
        Me.PanelMenu.Controls.Add(Me.btnGenerateProvisorio)
        Me.PanelMenu.Controls.Add(Me.PanelActualizaciones)
        Me.PanelMenu.Controls.Add(Me.btnActualizaciones)
        Me.PanelMenu.Controls.Add(Me.btnAVC)
        Me.PanelMenu.Controls.Add(Me.btnSIGEmbalaje)
        Me.PanelMenu.Controls.Add(Me.btnValidate)
        Me.PanelMenu.Controls.Add(Me.btnFiles)
        Me.PanelMenu.Controls.Add(Me.btnToken)
        Me.PanelMenu.Controls.Add(Me.PanelLogo)
        Me.PanelMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelMenu.Location = New System.Drawing.Point(0, 0)
        Me.PanelMenu.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.PanelMenu.Name = "PanelMenu"
        Me.PanelMenu.Size = New System.Drawing.Size(259, 661)
        Me.PanelMenu.TabIndex = 2
        '
        'PanelLateralDown
        '
        Me.PanelLateralDown.Controls.Add(Me.btnHelp)
        Me.PanelLateralDown.Controls.Add(Me.btnActivation)
        Me.PanelLateralDown.Controls.Add(Me.btnDetener)
        Me.PanelLateralDown.Controls.Add(Me.btnSalir)
        Me.PanelLateralDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelLateralDown.Location = New System.Drawing.Point(0, 1570)
        Me.PanelLateralDown.Name = "PanelLateralDown"
        Me.PanelLateralDown.Size = New System.Drawing.Size(242, 40)
        Me.PanelLateralDown.TabIndex = 15
        '
        'btnHelp
        '
        Me.btnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.ForeColor = System.Drawing.Color.White
        Me.btnHelp.IconChar = CType(61529, FontAwesome.Sharp.IconChar)
        Me.btnHelp.IconColor = System.Drawing.Color.White
        Me.btnHelp.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnHelp.IconSize = 40
        Me.btnHelp.Location = New System.Drawing.Point(122, 0)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnHelp.Size = New System.Drawing.Size(61, 40)
        Me.btnHelp.TabIndex = 37
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnHelp, "Asistente de usuario y Explorador")
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnActivation
        '
        Me.btnActivation.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnActivation.FlatAppearance.BorderSize = 0
        Me.btnActivation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActivation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnActivation.ForeColor = System.Drawing.Color.White
        Me.btnActivation.IconChar = CType(62193, FontAwesome.Sharp.IconChar)
        Me.btnActivation.IconColor = System.Drawing.Color.White
        Me.btnActivation.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnActivation.IconSize = 40
        Me.btnActivation.Location = New System.Drawing.Point(61, 0)
        Me.btnActivation.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnActivation.Name = "btnActivation"
        Me.btnActivation.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnActivation.Size = New System.Drawing.Size(61, 40)
        Me.btnActivation.TabIndex = 36
        Me.btnActivation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActivation.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnActivation, "Clave de activación")
        Me.btnActivation.UseVisualStyleBackColor = True
        '
        'btnDetener
        '
        Me.btnDetener.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDetener.FlatAppearance.BorderSize = 0
        Me.btnDetener.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDetener.ForeColor = System.Drawing.Color.White
        Me.btnDetener.IconChar = CType(62093, FontAwesome.Sharp.IconChar)
        Me.btnDetener.IconColor = System.Drawing.Color.White
        Me.btnDetener.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDetener.IconSize = 40
        Me.btnDetener.Location = New System.Drawing.Point(181, 0)
        Me.btnDetener.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnDetener.Name = "btnDetener"
        Me.btnDetener.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnDetener.Size = New System.Drawing.Size(61, 40)
        Me.btnDetener.TabIndex = 38
        Me.btnDetener.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.btnDetener, "Detener actividad actual")
        Me.btnDetener.UseVisualStyleBackColor = True
        Me.btnDetener.Visible = False
        '
        'btnSalir
        '
        Me.btnSalir.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSalir.FlatAppearance.BorderSize = 0
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.ForeColor = System.Drawing.Color.White
        Me.btnSalir.IconChar = CType(61457, FontAwesome.Sharp.IconChar)
        Me.btnSalir.IconColor = System.Drawing.Color.White
        Me.btnSalir.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSalir.IconSize = 40
        Me.btnSalir.Location = New System.Drawing.Point(0, 0)
        Me.btnSalir.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnSalir.Size = New System.Drawing.Size(61, 40)
        Me.btnSalir.TabIndex = 35
        Me.btnSalir.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip.SetToolTip(Me.btnSalir, "Salir de la Aplicación")
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'btnOpciones
        '
        Me.btnOpciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnOpciones.Enabled = False
        Me.btnOpciones.FlatAppearance.BorderSize = 0
        Me.btnOpciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpciones.ForeColor = System.Drawing.Color.White
        Me.btnOpciones.IconChar = CType(61573, FontAwesome.Sharp.IconChar)
        Me.btnOpciones.IconColor = System.Drawing.Color.White
        Me.btnOpciones.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnOpciones.IconSize = 32
        Me.btnOpciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpciones.Location = New System.Drawing.Point(0, 1525)
        Me.btnOpciones.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnOpciones.Name = "btnOpciones"
        Me.btnOpciones.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnOpciones.Size = New System.Drawing.Size(242, 45)
        Me.btnOpciones.TabIndex = 34
        Me.btnOpciones.Text = "PANTALLA CONFIGURACION"
        Me.btnOpciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOpciones.UseVisualStyleBackColor = True
        '
        'btnProfile
        '
        Me.btnProfile.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnProfile.Enabled = False
        Me.btnProfile.FlatAppearance.BorderSize = 0
        Me.btnProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnProfile.ForeColor = System.Drawing.Color.White
        Me.btnProfile.IconChar = CType(61632, FontAwesome.Sharp.IconChar)
        Me.btnProfile.IconColor = System.Drawing.Color.White
        Me.btnProfile.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnProfile.IconSize = 32
        Me.btnProfile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProfile.Location = New System.Drawing.Point(0, 1480)
        Me.btnProfile.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnProfile.Name = "btnProfile"
        Me.btnProfile.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnProfile.Size = New System.Drawing.Size(242, 45)
        Me.btnProfile.TabIndex = 33
        Me.btnProfile.Text = "PERFIL DE USUARIO"
        Me.btnProfile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProfile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProfile.UseVisualStyleBackColor = True
        '
        'PanelConsultas
        '
        Me.PanelConsultas.Controls.Add(Me.btnImpo)
        Me.PanelConsultas.Controls.Add(Me.btnInfo)
        Me.PanelConsultas.Controls.Add(Me.btnReportes)
        Me.PanelConsultas.Controls.Add(Me.btnMensajes)
        Me.PanelConsultas.Controls.Add(Me.btnGarantias)
        Me.PanelConsultas.Controls.Add(Me.btnCruce)
        Me.PanelConsultas.Controls.Add(Me.btnSubCuenta)
        Me.PanelConsultas.Controls.Add(Me.btnConsultaSimi)
        Me.PanelConsultas.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelConsultas.Location = New System.Drawing.Point(0, 1118)
        Me.PanelConsultas.Name = "PanelConsultas"
        Me.PanelConsultas.Size = New System.Drawing.Size(242, 362)
        Me.PanelConsultas.TabIndex = 24
        '
        'btnImpo
        '
        Me.btnImpo.Enabled = False
        Me.btnImpo.FlatAppearance.BorderSize = 0
        Me.btnImpo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImpo.ForeColor = System.Drawing.Color.White
        Me.btnImpo.IconChar = CType(62728, FontAwesome.Sharp.IconChar)
        Me.btnImpo.IconColor = System.Drawing.Color.White
        Me.btnImpo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnImpo.IconSize = 32
        Me.btnImpo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImpo.Location = New System.Drawing.Point(26, 316)
        Me.btnImpo.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnImpo.Name = "btnImpo"
        Me.btnImpo.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnImpo.Size = New System.Drawing.Size(218, 45)
        Me.btnImpo.TabIndex = 32
        Me.btnImpo.Text = "IMPO"
        Me.btnImpo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImpo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImpo.UseVisualStyleBackColor = True
        '
        'btnInfo
        '
        Me.btnInfo.Enabled = False
        Me.btnInfo.FlatAppearance.BorderSize = 0
        Me.btnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInfo.ForeColor = System.Drawing.Color.White
        Me.btnInfo.IconChar = CType(61530, FontAwesome.Sharp.IconChar)
        Me.btnInfo.IconColor = System.Drawing.Color.White
        Me.btnInfo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnInfo.IconSize = 32
        Me.btnInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInfo.Location = New System.Drawing.Point(26, 271)
        Me.btnInfo.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnInfo.Size = New System.Drawing.Size(216, 45)
        Me.btnInfo.TabIndex = 31
        Me.btnInfo.Text = "INFORMACIÓN"
        Me.btnInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnReportes
        '
        Me.btnReportes.Enabled = False
        Me.btnReportes.FlatAppearance.BorderSize = 0
        Me.btnReportes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReportes.ForeColor = System.Drawing.Color.White
        Me.btnReportes.IconChar = CType(61468, FontAwesome.Sharp.IconChar)
        Me.btnReportes.IconColor = System.Drawing.Color.White
        Me.btnReportes.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnReportes.IconSize = 32
        Me.btnReportes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReportes.Location = New System.Drawing.Point(26, 226)
        Me.btnReportes.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnReportes.Name = "btnReportes"
        Me.btnReportes.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnReportes.Size = New System.Drawing.Size(216, 45)
        Me.btnReportes.TabIndex = 30
        Me.btnReportes.Text = "REPORTES"
        Me.btnReportes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReportes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReportes.UseVisualStyleBackColor = True
        '
        'btnMensajes
        '
        Me.btnMensajes.Enabled = False
        Me.btnMensajes.FlatAppearance.BorderSize = 0
        Me.btnMensajes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMensajes.ForeColor = System.Drawing.Color.White
        Me.btnMensajes.IconChar = CType(61664, FontAwesome.Sharp.IconChar)
        Me.btnMensajes.IconColor = System.Drawing.Color.White
        Me.btnMensajes.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnMensajes.IconSize = 32
        Me.btnMensajes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMensajes.Location = New System.Drawing.Point(26, 181)
        Me.btnMensajes.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnMensajes.Name = "btnMensajes"
        Me.btnMensajes.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnMensajes.Size = New System.Drawing.Size(216, 45)
        Me.btnMensajes.TabIndex = 29
        Me.btnMensajes.Text = "MENSAJES"
        Me.btnMensajes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMensajes.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMensajes.UseVisualStyleBackColor = True
        '
        'btnGarantias
        '
        Me.btnGarantias.Enabled = False
        Me.btnGarantias.FlatAppearance.BorderSize = 0
        Me.btnGarantias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGarantias.ForeColor = System.Drawing.Color.White
        Me.btnGarantias.IconChar = CType(61781, FontAwesome.Sharp.IconChar)
        Me.btnGarantias.IconColor = System.Drawing.Color.White
        Me.btnGarantias.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnGarantias.IconSize = 32
        Me.btnGarantias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGarantias.Location = New System.Drawing.Point(26, 136)
        Me.btnGarantias.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnGarantias.Name = "btnGarantias"
        Me.btnGarantias.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnGarantias.Size = New System.Drawing.Size(216, 45)
        Me.btnGarantias.TabIndex = 28
        Me.btnGarantias.Text = "GARANTÍAS"
        Me.btnGarantias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGarantias.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGarantias.UseVisualStyleBackColor = True
        '
        'btnCruce
        '
        Me.btnCruce.Enabled = False
        Me.btnCruce.FlatAppearance.BorderSize = 0
        Me.btnCruce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCruce.ForeColor = System.Drawing.Color.White
        Me.btnCruce.IconChar = CType(61556, FontAwesome.Sharp.IconChar)
        Me.btnCruce.IconColor = System.Drawing.Color.White
        Me.btnCruce.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCruce.IconSize = 32
        Me.btnCruce.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCruce.Location = New System.Drawing.Point(26, 91)
        Me.btnCruce.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnCruce.Name = "btnCruce"
        Me.btnCruce.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnCruce.Size = New System.Drawing.Size(218, 45)
        Me.btnCruce.TabIndex = 27
        Me.btnCruce.Text = "CRUCE DE DOCUMENTOS"
        Me.btnCruce.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCruce.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCruce.UseVisualStyleBackColor = True
        '
        'btnSubCuenta
        '
        Me.btnSubCuenta.Enabled = False
        Me.btnSubCuenta.FlatAppearance.BorderSize = 0
        Me.btnSubCuenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSubCuenta.ForeColor = System.Drawing.Color.White
        Me.btnSubCuenta.IconChar = CType(62417, FontAwesome.Sharp.IconChar)
        Me.btnSubCuenta.IconColor = System.Drawing.Color.White
        Me.btnSubCuenta.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSubCuenta.IconSize = 32
        Me.btnSubCuenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubCuenta.Location = New System.Drawing.Point(26, 46)
        Me.btnSubCuenta.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnSubCuenta.Name = "btnSubCuenta"
        Me.btnSubCuenta.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnSubCuenta.Size = New System.Drawing.Size(218, 45)
        Me.btnSubCuenta.TabIndex = 26
        Me.btnSubCuenta.Text = "SUB CUENTA"
        Me.btnSubCuenta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubCuenta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSubCuenta.UseVisualStyleBackColor = True
        '
        'btnConsultaSimi
        '
        Me.btnConsultaSimi.Enabled = False
        Me.btnConsultaSimi.FlatAppearance.BorderSize = 0
        Me.btnConsultaSimi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultaSimi.ForeColor = System.Drawing.Color.White
        Me.btnConsultaSimi.IconChar = CType(61485, FontAwesome.Sharp.IconChar)
        Me.btnConsultaSimi.IconColor = System.Drawing.Color.White
        Me.btnConsultaSimi.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnConsultaSimi.IconSize = 32
        Me.btnConsultaSimi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultaSimi.Location = New System.Drawing.Point(26, 1)
        Me.btnConsultaSimi.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnConsultaSimi.Name = "btnConsultaSimi"
        Me.btnConsultaSimi.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnConsultaSimi.Size = New System.Drawing.Size(219, 45)
        Me.btnConsultaSimi.TabIndex = 25
        Me.btnConsultaSimi.Text = "CONSULTAS SICUIT"
        Me.btnConsultaSimi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultaSimi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultaSimi.UseVisualStyleBackColor = True
        '
        'btnConsultas
        '
        Me.btnConsultas.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnConsultas.Enabled = False
        Me.btnConsultas.FlatAppearance.BorderSize = 0
        Me.btnConsultas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConsultas.ForeColor = System.Drawing.Color.White
        Me.btnConsultas.IconChar = CType(61661, FontAwesome.Sharp.IconChar)
        Me.btnConsultas.IconColor = System.Drawing.Color.White
        Me.btnConsultas.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnConsultas.IconSize = 32
        Me.btnConsultas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultas.Location = New System.Drawing.Point(0, 1073)
        Me.btnConsultas.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnConsultas.Name = "btnConsultas"
        Me.btnConsultas.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnConsultas.Size = New System.Drawing.Size(242, 45)
        Me.btnConsultas.TabIndex = 23
        Me.btnConsultas.Text = "CONSULTAS"
        Me.btnConsultas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConsultas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConsultas.UseVisualStyleBackColor = True
        '
        'btnBUL
        '
        Me.btnBUL.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnBUL.Enabled = False
        Me.btnBUL.FlatAppearance.BorderSize = 0
        Me.btnBUL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBUL.ForeColor = System.Drawing.Color.White
        Me.btnBUL.IconChar = CType(62578, FontAwesome.Sharp.IconChar)
        Me.btnBUL.IconColor = System.Drawing.Color.White
        Me.btnBUL.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnBUL.IconSize = 32
        Me.btnBUL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBUL.Location = New System.Drawing.Point(0, 1028)
        Me.btnBUL.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnBUL.Name = "btnBUL"
        Me.btnBUL.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnBUL.Size = New System.Drawing.Size(242, 45)
        Me.btnBUL.TabIndex = 22
        Me.btnBUL.Text = "BUL - DICTAMEN INICIAL"
        Me.btnBUL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBUL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBUL.UseVisualStyleBackColor = True
        '
        'btnPresentarLNA
        '
        Me.btnPresentarLNA.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPresentarLNA.Enabled = False
        Me.btnPresentarLNA.FlatAppearance.BorderSize = 0
        Me.btnPresentarLNA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPresentarLNA.ForeColor = System.Drawing.Color.White
        Me.btnPresentarLNA.IconChar = CType(61912, FontAwesome.Sharp.IconChar)
        Me.btnPresentarLNA.IconColor = System.Drawing.Color.White
        Me.btnPresentarLNA.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnPresentarLNA.IconSize = 32
        Me.btnPresentarLNA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPresentarLNA.Location = New System.Drawing.Point(0, 983)
        Me.btnPresentarLNA.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnPresentarLNA.Name = "btnPresentarLNA"
        Me.btnPresentarLNA.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnPresentarLNA.Size = New System.Drawing.Size(242, 45)
        Me.btnPresentarLNA.TabIndex = 21
        Me.btnPresentarLNA.Text = "PRESENTAR AL SIMI"
        Me.btnPresentarLNA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPresentarLNA.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPresentarLNA.UseVisualStyleBackColor = True
        '
        'btnRatifyAuthoship
        '
        Me.btnRatifyAuthoship.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnRatifyAuthoship.Enabled = False
        Me.btnRatifyAuthoship.FlatAppearance.BorderSize = 0
        Me.btnRatifyAuthoship.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRatifyAuthoship.ForeColor = System.Drawing.Color.White
        Me.btnRatifyAuthoship.IconChar = CType(62930, FontAwesome.Sharp.IconChar)
        Me.btnRatifyAuthoship.IconColor = System.Drawing.Color.White
        Me.btnRatifyAuthoship.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnRatifyAuthoship.IconSize = 32
        Me.btnRatifyAuthoship.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRatifyAuthoship.Location = New System.Drawing.Point(0, 938)
        Me.btnRatifyAuthoship.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnRatifyAuthoship.Name = "btnRatifyAuthoship"
        Me.btnRatifyAuthoship.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnRatifyAuthoship.Size = New System.Drawing.Size(242, 45)
        Me.btnRatifyAuthoship.TabIndex = 20
        Me.btnRatifyAuthoship.Text = "RATIFICAR AUTORIA"
        Me.btnRatifyAuthoship.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRatifyAuthoship.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRatifyAuthoship.UseVisualStyleBackColor = True
        '
        'btnCod
        '
        Me.btnCod.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCod.Enabled = False
        Me.btnCod.FlatAppearance.BorderSize = 0
        Me.btnCod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCod.ForeColor = System.Drawing.Color.White
        Me.btnCod.IconChar = CType(61603, FontAwesome.Sharp.IconChar)
        Me.btnCod.IconColor = System.Drawing.Color.White
        Me.btnCod.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnCod.IconSize = 32
        Me.btnCod.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCod.Location = New System.Drawing.Point(0, 893)
        Me.btnCod.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnCod.Name = "btnCod"
        Me.btnCod.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnCod.Size = New System.Drawing.Size(242, 45)
        Me.btnCod.TabIndex = 19
        Me.btnCod.Text = "MANEJO DE COD"
        Me.btnCod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCod.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCod.UseVisualStyleBackColor = True
        '
        'btnValueSheet
        '
        Me.btnValueSheet.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnValueSheet.Enabled = False
        Me.btnValueSheet.FlatAppearance.BorderSize = 0
        Me.btnValueSheet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValueSheet.ForeColor = System.Drawing.Color.White
        Me.btnValueSheet.IconChar = CType(61787, FontAwesome.Sharp.IconChar)
        Me.btnValueSheet.IconColor = System.Drawing.Color.White
        Me.btnValueSheet.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnValueSheet.IconSize = 32
        Me.btnValueSheet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValueSheet.Location = New System.Drawing.Point(0, 848)
        Me.btnValueSheet.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnValueSheet.Name = "btnValueSheet"
        Me.btnValueSheet.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnValueSheet.Size = New System.Drawing.Size(242, 45)
        Me.btnValueSheet.TabIndex = 18
        Me.btnValueSheet.Text = "VALUE SHEET"
        Me.btnValueSheet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValueSheet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnValueSheet.UseVisualStyleBackColor = True
        '
        'PanelGenerarProvisorio
        '
        Me.PanelGenerarProvisorio.Controls.Add(Me.btnTransfer)
        Me.PanelGenerarProvisorio.Controls.Add(Me.btnClone)
        Me.PanelGenerarProvisorio.Controls.Add(Me.btnSharedResources)
        Me.PanelGenerarProvisorio.Controls.Add(Me.btnBackup)
        Me.PanelGenerarProvisorio.Controls.Add(Me.btnReflex)
        Me.PanelGenerarProvisorio.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelGenerarProvisorio.Location = New System.Drawing.Point(0, 619)
        Me.PanelGenerarProvisorio.Name = "PanelGenerarProvisorio"
        Me.PanelGenerarProvisorio.Size = New System.Drawing.Size(242, 229)
        Me.PanelGenerarProvisorio.TabIndex = 13
        '
        'btnClone
        '
        Me.btnClone.Enabled = False
        Me.btnClone.FlatAppearance.BorderSize = 0
        Me.btnClone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClone.ForeColor = System.Drawing.Color.White
        Me.btnClone.IconChar = CType(62029, FontAwesome.Sharp.IconChar)
        Me.btnClone.IconColor = System.Drawing.Color.White
        Me.btnClone.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnClone.IconSize = 32
        Me.btnClone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClone.Location = New System.Drawing.Point(29, 140)
        Me.btnClone.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnClone.Name = "btnClone"
        Me.btnClone.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnClone.Size = New System.Drawing.Size(215, 45)
        Me.btnClone.TabIndex = 17
        Me.btnClone.Text = "CLONE"
        Me.btnClone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClone.UseVisualStyleBackColor = True
        '
        'btnTransfer
        '
        Me.btnTransfer.Enabled = False
        Me.btnTransfer.FlatAppearance.BorderSize = 0
        Me.btnTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTransfer.ForeColor = System.Drawing.Color.White
        Me.btnTransfer.IconChar = CType(63550, FontAwesome.Sharp.IconChar)
        Me.btnTransfer.IconColor = System.Drawing.Color.White
        Me.btnTransfer.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnTransfer.IconSize = 32
        Me.btnTransfer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTransfer.Location = New System.Drawing.Point(22, 182)
        Me.btnTransfer.Margin = New System.Windows.Forms.Padding(0, 8, 0, 8)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Padding = New System.Windows.Forms.Padding(21, 0, 32, 0)
        Me.btnTransfer.Size = New System.Drawing.Size(219, 45)
        Me.btnTransfer.TabIndex = 17
        Me.btnTransfer.Text = "TRANSFERIR"
        Me.btnTransfer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTransfer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTransfer.UseVisualStyleBackColor = True
        '
        'btnSharedResources
        '
        Me.btnSharedResources.Enabled = False
        Me.btnSharedResources.FlatAppearance.BorderSize = 0
        Me.btnSharedResources.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSharedResources.ForeColor = System.Drawing.Color.White
        Me.btnSharedResources.IconChar = CType(61920, FontAwesome.Sharp.IconChar)
        Me.btnSharedResources.IconColor = System.Drawing.Color.White
        Me.btnSharedResources.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSharedResources.IconSize = 32
        Me.btnSharedResources.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSharedResources.Location = New System.Drawing.Point(26, 92)
        Me.btnSharedResources.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnSharedResources.Name = "btnSharedResources"
        Me.btnSharedResources.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnSharedResources.Size = New System.Drawing.Size(215, 45)
        Me.btnSharedResources.TabIndex = 16
        Me.btnSharedResources.Text = "RTC COMPARTIDO"
        Me.btnSharedResources.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSharedResources.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSharedResources.UseVisualStyleBackColor = True
        '
        'btnBackup
        '
        Me.btnBackup.Enabled = False
        Me.btnBackup.FlatAppearance.BorderSize = 0
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBackup.ForeColor = System.Drawing.Color.White
        Me.btnBackup.IconChar = CType(61563, FontAwesome.Sharp.IconChar)
        Me.btnBackup.IconColor = System.Drawing.Color.White
        Me.btnBackup.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnBackup.IconSize = 32
        Me.btnBackup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBackup.Location = New System.Drawing.Point(26, 47)
        Me.btnBackup.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnBackup.Size = New System.Drawing.Size(215, 45)
        Me.btnBackup.TabIndex = 15
        Me.btnBackup.Text = "REGISTRO COMERCIAL"
        Me.btnBackup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBackup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'btnReflex
        '
        Me.btnReflex.Enabled = False
        Me.btnReflex.FlatAppearance.BorderSize = 0
        Me.btnReflex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReflex.ForeColor = System.Drawing.Color.White
        Me.btnReflex.IconChar = CType(61788, FontAwesome.Sharp.IconChar)
        Me.btnReflex.IconColor = System.Drawing.Color.White
        Me.btnReflex.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnReflex.IconSize = 32
        Me.btnReflex.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReflex.Location = New System.Drawing.Point(26, 2)
        Me.btnReflex.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnReflex.Name = "btnReflex"
        Me.btnReflex.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnReflex.Size = New System.Drawing.Size(215, 45)
        Me.btnReflex.TabIndex = 14
        Me.btnReflex.Text = "REFLEX"
        Me.btnReflex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReflex.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReflex.UseVisualStyleBackColor = True
        '
        'btnGenerateProvisorio
        '
        Me.btnGenerateProvisorio.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGenerateProvisorio.Enabled = False
        Me.btnGenerateProvisorio.FlatAppearance.BorderSize = 0
        Me.btnGenerateProvisorio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateProvisorio.ForeColor = System.Drawing.Color.White
        Me.btnGenerateProvisorio.IconChar = CType(61661, FontAwesome.Sharp.IconChar)
        Me.btnGenerateProvisorio.IconColor = System.Drawing.Color.White
        Me.btnGenerateProvisorio.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnGenerateProvisorio.IconSize = 32
        Me.btnGenerateProvisorio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerateProvisorio.Location = New System.Drawing.Point(0, 574)
        Me.btnGenerateProvisorio.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnGenerateProvisorio.Name = "btnGenerateProvisorio"
        Me.btnGenerateProvisorio.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnGenerateProvisorio.Size = New System.Drawing.Size(242, 45)
        Me.btnGenerateProvisorio.TabIndex = 12
        Me.btnGenerateProvisorio.Text = "GENERAR PROVISORIO"
        Me.btnGenerateProvisorio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerateProvisorio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGenerateProvisorio.UseVisualStyleBackColor = True
        '
        'PanelActualizaciones
        '
        Me.PanelActualizaciones.Controls.Add(Me.btnDeposito)
        Me.PanelActualizaciones.Controls.Add(Me.btnMasivo)
        Me.PanelActualizaciones.Controls.Add(Me.btnPlanilla)
        Me.PanelActualizaciones.Controls.Add(Me.btnParticular)
        Me.PanelActualizaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelActualizaciones.Location = New System.Drawing.Point(0, 394)
        Me.PanelActualizaciones.Name = "PanelActualizaciones"
        Me.PanelActualizaciones.Size = New System.Drawing.Size(242, 180)
        Me.PanelActualizaciones.TabIndex = 7
        '
        'btnDeposito
        '
        Me.btnDeposito.Enabled = False
        Me.btnDeposito.FlatAppearance.BorderSize = 0
        Me.btnDeposito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeposito.ForeColor = System.Drawing.Color.White
        Me.btnDeposito.IconChar = CType(62306, FontAwesome.Sharp.IconChar)
        Me.btnDeposito.IconColor = System.Drawing.Color.White
        Me.btnDeposito.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnDeposito.IconSize = 32
        Me.btnDeposito.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeposito.Location = New System.Drawing.Point(26, 133)
        Me.btnDeposito.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnDeposito.Name = "btnDeposito"
        Me.btnDeposito.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnDeposito.Size = New System.Drawing.Size(216, 45)
        Me.btnDeposito.TabIndex = 11
        Me.btnDeposito.Text = "DEPOSITO"
        Me.btnDeposito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeposito.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeposito.UseVisualStyleBackColor = True
        '
        'btnMasivo
        '
        Me.btnMasivo.Enabled = False
        Me.btnMasivo.FlatAppearance.BorderSize = 0
        Me.btnMasivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMasivo.ForeColor = System.Drawing.Color.White
        Me.btnMasivo.IconChar = CType(61632, FontAwesome.Sharp.IconChar)
        Me.btnMasivo.IconColor = System.Drawing.Color.White
        Me.btnMasivo.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnMasivo.IconSize = 32
        Me.btnMasivo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMasivo.Location = New System.Drawing.Point(26, 1)
        Me.btnMasivo.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnMasivo.Name = "btnMasivo"
        Me.btnMasivo.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnMasivo.Size = New System.Drawing.Size(216, 45)
        Me.btnMasivo.TabIndex = 8
        Me.btnMasivo.Text = "MASIVO"
        Me.btnMasivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMasivo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMasivo.UseVisualStyleBackColor = True
        '
        'btnPlanilla
        '
        Me.btnPlanilla.Enabled = False
        Me.btnPlanilla.FlatAppearance.BorderSize = 0
        Me.btnPlanilla.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlanilla.ForeColor = System.Drawing.Color.White
        Me.btnPlanilla.IconChar = CType(61891, FontAwesome.Sharp.IconChar)
        Me.btnPlanilla.IconColor = System.Drawing.Color.White
        Me.btnPlanilla.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnPlanilla.IconSize = 32
        Me.btnPlanilla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlanilla.Location = New System.Drawing.Point(26, 89)
        Me.btnPlanilla.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnPlanilla.Name = "btnPlanilla"
        Me.btnPlanilla.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnPlanilla.Size = New System.Drawing.Size(216, 45)
        Me.btnPlanilla.TabIndex = 10
        Me.btnPlanilla.Text = "PLANILLA DE CALCULOS"
        Me.btnPlanilla.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlanilla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPlanilla.UseVisualStyleBackColor = True
        '
        'btnParticular
        '
        Me.btnParticular.Enabled = False
        Me.btnParticular.FlatAppearance.BorderSize = 0
        Me.btnParticular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnParticular.ForeColor = System.Drawing.Color.White
        Me.btnParticular.IconChar = CType(61447, FontAwesome.Sharp.IconChar)
        Me.btnParticular.IconColor = System.Drawing.Color.White
        Me.btnParticular.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnParticular.IconSize = 32
        Me.btnParticular.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnParticular.Location = New System.Drawing.Point(26, 45)
        Me.btnParticular.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnParticular.Name = "btnParticular"
        Me.btnParticular.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnParticular.Size = New System.Drawing.Size(216, 45)
        Me.btnParticular.TabIndex = 9
        Me.btnParticular.Text = "PARTICULAR"
        Me.btnParticular.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnParticular.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnParticular.UseVisualStyleBackColor = True
        '
        'btnActualizaciones
        '
        Me.btnActualizaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnActualizaciones.Enabled = False
        Me.btnActualizaciones.FlatAppearance.BorderSize = 0
        Me.btnActualizaciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizaciones.ForeColor = System.Drawing.Color.White
        Me.btnActualizaciones.IconChar = CType(61661, FontAwesome.Sharp.IconChar)
        Me.btnActualizaciones.IconColor = System.Drawing.Color.White
        Me.btnActualizaciones.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnActualizaciones.IconSize = 32
        Me.btnActualizaciones.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizaciones.Location = New System.Drawing.Point(0, 339)
        Me.btnActualizaciones.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnActualizaciones.Name = "btnActualizaciones"
        Me.btnActualizaciones.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnActualizaciones.Size = New System.Drawing.Size(242, 55)
        Me.btnActualizaciones.TabIndex = 6
        Me.btnActualizaciones.Text = "ACTUALIZACIONES"
        Me.btnActualizaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizaciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActualizaciones.UseVisualStyleBackColor = True
        '
        'btnAVC
        '
        Me.btnAVC.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAVC.Enabled = False
        Me.btnAVC.FlatAppearance.BorderSize = 0
        Me.btnAVC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAVC.ForeColor = System.Drawing.Color.White
        Me.btnAVC.IconChar = CType(62686, FontAwesome.Sharp.IconChar)
        Me.btnAVC.IconColor = System.Drawing.Color.White
        Me.btnAVC.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnAVC.IconSize = 32
        Me.btnAVC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAVC.Location = New System.Drawing.Point(0, 294)
        Me.btnAVC.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnAVC.Name = "btnAVC"
        Me.btnAVC.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnAVC.Size = New System.Drawing.Size(242, 45)
        Me.btnAVC.TabIndex = 5
        Me.btnAVC.Text = "AVC"
        Me.btnAVC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAVC.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAVC.UseVisualStyleBackColor = True
        '
        'btnSIGEmbalaje
        '
        Me.btnSIGEmbalaje.AutoSize = True
        Me.btnSIGEmbalaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSIGEmbalaje.Enabled = False
        Me.btnSIGEmbalaje.FlatAppearance.BorderSize = 0
        Me.btnSIGEmbalaje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSIGEmbalaje.ForeColor = System.Drawing.Color.White
        Me.btnSIGEmbalaje.IconChar = CType(61883, FontAwesome.Sharp.IconChar)
        Me.btnSIGEmbalaje.IconColor = System.Drawing.Color.White
        Me.btnSIGEmbalaje.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnSIGEmbalaje.IconSize = 32
        Me.btnSIGEmbalaje.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSIGEmbalaje.Location = New System.Drawing.Point(0, 249)
        Me.btnSIGEmbalaje.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnSIGEmbalaje.Name = "btnSIGEmbalaje"
        Me.btnSIGEmbalaje.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnSIGEmbalaje.Size = New System.Drawing.Size(242, 45)
        Me.btnSIGEmbalaje.TabIndex = 4
        Me.btnSIGEmbalaje.Text = "SIG-EMBALAJE"
        Me.btnSIGEmbalaje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSIGEmbalaje.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSIGEmbalaje.UseVisualStyleBackColor = True
        '
        'btnValidate
        '
        Me.btnValidate.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnValidate.Enabled = False
        Me.btnValidate.FlatAppearance.BorderSize = 0
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidate.ForeColor = System.Drawing.Color.White
        Me.btnValidate.IconChar = CType(61770, FontAwesome.Sharp.IconChar)
        Me.btnValidate.IconColor = System.Drawing.Color.White
        Me.btnValidate.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnValidate.IconSize = 32
        Me.btnValidate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValidate.Location = New System.Drawing.Point(0, 204)
        Me.btnValidate.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnValidate.Size = New System.Drawing.Size(242, 45)
        Me.btnValidate.TabIndex = 3
        Me.btnValidate.Text = "RTC VALIDADOR"
        Me.btnValidate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnValidate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnFiles
        '
        Me.btnFiles.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnFiles.Enabled = False
        Me.btnFiles.FlatAppearance.BorderSize = 0
        Me.btnFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFiles.ForeColor = System.Drawing.Color.White
        Me.btnFiles.IconChar = CType(61508, FontAwesome.Sharp.IconChar)
        Me.btnFiles.IconColor = System.Drawing.Color.White
        Me.btnFiles.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnFiles.IconSize = 32
        Me.btnFiles.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFiles.Location = New System.Drawing.Point(0, 159)
        Me.btnFiles.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnFiles.Name = "btnFiles"
        Me.btnFiles.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnFiles.Size = New System.Drawing.Size(242, 45)
        Me.btnFiles.TabIndex = 2
        Me.btnFiles.Text = "RTC GENERADOR"
        Me.btnFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFiles.UseVisualStyleBackColor = True
        '
        'btnToken
        '
        Me.btnToken.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnToken.Enabled = False
        Me.btnToken.FlatAppearance.BorderSize = 0
        Me.btnToken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnToken.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnToken.ForeColor = System.Drawing.Color.White
        Me.btnToken.IconChar = CType(61572, FontAwesome.Sharp.IconChar)
        Me.btnToken.IconColor = System.Drawing.Color.White
        Me.btnToken.IconFont = FontAwesome.Sharp.IconFont.Auto
        Me.btnToken.IconSize = 32
        Me.btnToken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnToken.Location = New System.Drawing.Point(0, 114)
        Me.btnToken.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.btnToken.Name = "btnToken"
        Me.btnToken.Padding = New System.Windows.Forms.Padding(14, 0, 21, 0)
        Me.btnToken.Size = New System.Drawing.Size(242, 45)
        Me.btnToken.TabIndex = 1
        Me.btnToken.Text = "DATOS DE USUARIO"
        Me.btnToken.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnToken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnToken.UseVisualStyleBackColor = True
        '
        'PanelLogo
        '
        Me.PanelLogo.Controls.Add(Me.GZip)
        Me.PanelLogo.Controls.Add(Me.lblBy)
        Me.PanelLogo.Controls.Add(Me.imgLogoMenu)
        Me.PanelLogo.Controls.Add(Me.imgLogo)
        Me.PanelLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLogo.Location = New System.Drawing.Point(0, 0)
        Me.PanelLogo.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.PanelLogo.Name = "PanelLogo"
        Me.PanelLogo.Size = New System.Drawing.Size(242, 114)
        Me.PanelLogo.TabIndex = 0
        '
        'GZip
        '
        Me.GZip.Enabled = True
        Me.GZip.Location = New System.Drawing.Point(3, 5)
        Me.GZip.Name = "GZip"
        Me.GZip.OcxState = CType(resources.GetObject("GZip.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GZip.Size = New System.Drawing.Size(47, 27)
        Me.GZip.TabIndex = 3
        '
        'lblBy
        '
        Me.lblBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBy.ForeColor = System.Drawing.Color.White
        Me.lblBy.Location = New System.Drawing.Point(50, 96)
        Me.lblBy.Margin = New System.Windows.Forms.Padding(0)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(145, 13)
        Me.lblBy.TabIndex = 7
        Me.lblBy.Text = "by LOR"
        '
        'imgLogoMenu
        '
        Me.imgLogoMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.imgLogoMenu.Image = CType(resources.GetObject("imgLogoMenu.Image"), System.Drawing.Image)
        Me.imgLogoMenu.Location = New System.Drawing.Point(0, 72)
        Me.imgLogoMenu.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.imgLogoMenu.Name = "imgLogoMenu"
        Me.imgLogoMenu.Size = New System.Drawing.Size(50, 42)
        Me.imgLogoMenu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogoMenu.TabIndex = 1
        Me.imgLogoMenu.TabStop = False
        '
        'imgLogo
        '
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(81, 5)
        Me.imgLogo.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(75, 72)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 0
        Me.imgLogo.TabStop = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipTitle = "Obdavik - Sistemas Informatizados"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Obdavik - Sistemas Informatizados"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1008, 661)
        Me.Controls.Add(Me.PanelDesktop)
        Me.Controls.Add(Me.PanelTitle)
        Me.Controls.Add(Me.PanelMenu)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.MinimumSize = New System.Drawing.Size(857, 460)
        Me.Name = "Main"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Obdavik - Sistemas Informatizados"
        Me.PanelDesktop.ResumeLayout(False)
        CType(Me.imgLogoPrincipal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTitle.ResumeLayout(False)
        Me.PanelTitle.PerformLayout()
        CType(Me.IconCurrentForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMenu.ResumeLayout(False)
        Me.PanelMenu.PerformLayout()
        Me.PanelLateralDown.ResumeLayout(False)
        Me.PanelConsultas.ResumeLayout(False)
        Me.PanelGenerarProvisorio.ResumeLayout(False)
        Me.PanelActualizaciones.ResumeLayout(False)
        Me.PanelLogo.ResumeLayout(False)
        CType(Me.GZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogoMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
