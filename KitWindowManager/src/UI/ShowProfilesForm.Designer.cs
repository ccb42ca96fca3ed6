namespace KitWindowManager.UI
{
    using System.ComponentModel;
    using System.Windows.Forms;
    partial class ShowProfilesForm
    {
        private System.ComponentModel.IContainer components = null;
        private Panel pnlBorder;
        private Panel pnlBody;
        private Panel pnlTop;
        private Label lblTitle;
        private Panel pnlBottom;
        private ListView lvResponses;
        private ColumnHeader columnHeader1;
        private ColumnHeader columnHeader2;
        private ColumnHeader columnHeader3;
        private Button btnCleanResponses;
        internal ComboBox cboProfile;
        internal Label lblProfile;
        private Button btnDeleteProfile;
        private Button btnImportRtkProfiles;
        private Button btnExportProfiles;
        private Button btnImportProfiles;
        private Button btnExit;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// </summary>
        private void InitializeComponent()
        {
            this.pnlBorder = new System.Windows.Forms.Panel();
            this.pnlBody = new System.Windows.Forms.Panel();
            this.cboProfile = new System.Windows.Forms.ComboBox();
            this.lblProfile = new System.Windows.Forms.Label();
            this.lvResponses = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            this.pnlTop = new System.Windows.Forms.Panel();
            this.lblTitle = new System.Windows.Forms.Label();
            this.pnlBottom = new System.Windows.Forms.Panel();
            this.btnExit = new System.Windows.Forms.Button();
            this.btnExportProfiles = new System.Windows.Forms.Button();
            this.btnImportProfiles = new System.Windows.Forms.Button();
            this.btnImportRtkProfiles = new System.Windows.Forms.Button();
            this.btnDeleteProfile = new System.Windows.Forms.Button();
            this.btnCleanResponses = new System.Windows.Forms.Button();
            this.pnlBorder.SuspendLayout();
            this.pnlBody.SuspendLayout();
            this.pnlTop.SuspendLayout();
            this.pnlBottom.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlBorder
            // 
            this.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.pnlBorder.Controls.Add(this.pnlBody);
            this.pnlBorder.Controls.Add(this.pnlTop);
            this.pnlBorder.Controls.Add(this.pnlBottom);
            this.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlBorder.Location = new System.Drawing.Point(0, 0);
            this.pnlBorder.Name = "pnlBorder";
            this.pnlBorder.Size = new System.Drawing.Size(749, 612);
            this.pnlBorder.TabIndex = 0;
            // 
            // pnlBody
            // 
            this.pnlBody.Controls.Add(this.cboProfile);
            this.pnlBody.Controls.Add(this.lblProfile);
            this.pnlBody.Controls.Add(this.lvResponses);
            this.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill;
            this.pnlBody.Location = new System.Drawing.Point(0, 26);
            this.pnlBody.Name = "pnlBody";
            this.pnlBody.Size = new System.Drawing.Size(747, 538);
            this.pnlBody.TabIndex = 3;
            // 
            // cboProfile
            // 
            this.cboProfile.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.cboProfile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.cboProfile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems;
            this.cboProfile.Enabled = false;
            this.cboProfile.FormattingEnabled = true;
            this.cboProfile.Location = new System.Drawing.Point(133, 8);
            this.cboProfile.MaxDropDownItems = 20;
            this.cboProfile.Name = "cboProfile";
            this.cboProfile.Size = new System.Drawing.Size(611, 21);
            this.cboProfile.TabIndex = 4;
            // 
            // lblProfile
            // 
            this.lblProfile.ForeColor = System.Drawing.Color.Black;
            this.lblProfile.Location = new System.Drawing.Point(11, 11);
            this.lblProfile.Name = "lblProfile";
            this.lblProfile.Size = new System.Drawing.Size(116, 13);
            this.lblProfile.TabIndex = 3;
            this.lblProfile.Text = "Seleccione un perfil:";
            // 
            // lvResponses
            // 
            this.lvResponses.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.lvResponses.CheckBoxes = true;
            this.lvResponses.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader3});
            this.lvResponses.FullRowSelect = true;
            this.lvResponses.HideSelection = false;
            this.lvResponses.Location = new System.Drawing.Point(3, 35);
            this.lvResponses.MultiSelect = false;
            this.lvResponses.Name = "lvResponses";
            this.lvResponses.Size = new System.Drawing.Size(741, 500);
            this.lvResponses.TabIndex = 5;
            this.lvResponses.UseCompatibleStateImageBehavior = false;
            this.lvResponses.View = System.Windows.Forms.View.Details;
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "Descripción";
            this.columnHeader1.Width = 310;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "Tipo";
            this.columnHeader2.Width = 130;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "Respuesta";
            this.columnHeader3.Width = 310;
            // 
            // pnlTop
            // 
            this.pnlTop.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(104)))), ((int)(((byte)(217)))));
            this.pnlTop.Controls.Add(this.lblTitle);
            this.pnlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.pnlTop.Location = new System.Drawing.Point(0, 0);
            this.pnlTop.Name = "pnlTop";
            this.pnlTop.Size = new System.Drawing.Size(747, 26);
            this.pnlTop.TabIndex = 1;
            this.pnlTop.MouseDown += new System.Windows.Forms.MouseEventHandler(this.pnlTop_MouseDown);
            // 
            // lblTitle
            // 
            this.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Left;
            this.lblTitle.AutoSize = true;
            this.lblTitle.ForeColor = System.Drawing.Color.White;
            this.lblTitle.Location = new System.Drawing.Point(8, 6);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(48, 13);
            this.lblTitle.TabIndex = 2;
            this.lblTitle.Text = "WelbeTo";
            // 
            // pnlBottom
            // 
            this.pnlBottom.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(104)))), ((int)(((byte)(217)))));
            this.pnlBottom.Controls.Add(this.btnExportProfiles);
            this.pnlBottom.Controls.Add(this.btnExit);
            this.pnlBottom.Controls.Add(this.btnImportProfiles);
            this.pnlBottom.Controls.Add(this.btnImportRtkProfiles);
            this.pnlBottom.Controls.Add(this.btnDeleteProfile);
            this.pnlBottom.Controls.Add(this.btnCleanResponses);
            this.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.pnlBottom.Location = new System.Drawing.Point(0, 564);
            this.pnlBottom.Name = "pnlBottom";
            this.pnlBottom.Size = new System.Drawing.Size(747, 46);
            this.pnlBottom.TabIndex = 6;
            // 
            // btnExit
            // 
            this.btnExit.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnExit.BackColor = System.Drawing.Color.White;
            this.btnExit.ForeColor = System.Drawing.Color.Black;
            this.btnExit.Location = new System.Drawing.Point(658, 6);
            this.btnExit.Name = "btnExit";
            this.btnExit.Size = new System.Drawing.Size(86, 37);
            this.btnExit.TabIndex = 13;
            this.btnExit.Text = "Cerrar";
            this.btnExit.UseVisualStyleBackColor = false;
            this.btnExit.Click += new System.EventHandler(this.btnNext_Click);
            // 
            // btnExportProfiles
            // 
            this.btnExportProfiles.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.btnExportProfiles.BackColor = System.Drawing.Color.White;
            this.btnExportProfiles.ForeColor = System.Drawing.Color.Black;
            this.btnExportProfiles.Location = new System.Drawing.Point(600, 6);
            this.btnExportProfiles.Name = "btnExportProfiles";
            this.btnExportProfiles.Size = new System.Drawing.Size(140, 37);
            this.btnExportProfiles.TabIndex = 12;
            this.btnExportProfiles.Text = "Exportar perfiles WelbeTo";
            this.btnExportProfiles.UseVisualStyleBackColor = false;
            this.btnExportProfiles.Click += new System.EventHandler(this.btnExportProfiles_Click);
            // 
            // btnImportProfiles
            // 
            this.btnImportProfiles.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.btnImportProfiles.BackColor = System.Drawing.Color.White;
            this.btnImportProfiles.ForeColor = System.Drawing.Color.Black;
            this.btnImportProfiles.Location = new System.Drawing.Point(451, 6);
            this.btnImportProfiles.Name = "btnImportProfiles";
            this.btnImportProfiles.Size = new System.Drawing.Size(140, 37);
            this.btnImportProfiles.TabIndex = 11;
            this.btnImportProfiles.Text = "Importar perfiles WelbeTo";
            this.btnImportProfiles.UseVisualStyleBackColor = false;
            this.btnImportProfiles.Click += new System.EventHandler(this.btnImportProfiles_Click);
            // 
            // btnImportRtkProfiles
            // 
            this.btnImportRtkProfiles.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.btnImportRtkProfiles.BackColor = System.Drawing.Color.White;
            this.btnImportRtkProfiles.ForeColor = System.Drawing.Color.Black;
            this.btnImportRtkProfiles.Location = new System.Drawing.Point(303, 6);
            this.btnImportRtkProfiles.Name = "btnImportRtkProfiles";
            this.btnImportRtkProfiles.Size = new System.Drawing.Size(140, 37);
            this.btnImportRtkProfiles.TabIndex = 9;
            this.btnImportRtkProfiles.Text = "Importar perfiles Solvelix";
            this.btnImportRtkProfiles.UseVisualStyleBackColor = false;
            this.btnImportRtkProfiles.Click += new System.EventHandler(this.btnImportRtkProfiles_Click);
            // 
            // btnDeleteProfile
            // 
            this.btnDeleteProfile.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.btnDeleteProfile.BackColor = System.Drawing.Color.White;
            this.btnDeleteProfile.ForeColor = System.Drawing.Color.Black;
            this.btnDeleteProfile.Location = new System.Drawing.Point(155, 6);
            this.btnDeleteProfile.Name = "btnDeleteProfile";
            this.btnDeleteProfile.Size = new System.Drawing.Size(140, 37);
            this.btnDeleteProfile.TabIndex = 8;
            this.btnDeleteProfile.Text = "Borrar perfil seleccionado";
            this.btnDeleteProfile.UseVisualStyleBackColor = false;
            this.btnDeleteProfile.Click += new System.EventHandler(this.btnDeleteProfile_Click);
            // 
            // btnCleanResponses
            // 
            this.btnCleanResponses.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.btnCleanResponses.BackColor = System.Drawing.Color.White;
            this.btnCleanResponses.ForeColor = System.Drawing.Color.Black;
            this.btnCleanResponses.Location = new System.Drawing.Point(6, 6);
            this.btnCleanResponses.Name = "btnCleanResponses";
            this.btnCleanResponses.Size = new System.Drawing.Size(140, 37);
            this.btnCleanResponses.TabIndex = 7;
            this.btnCleanResponses.Text = "Borrar respuestas seleccionadas";
            this.btnCleanResponses.UseVisualStyleBackColor = false;
            this.btnCleanResponses.Click += new System.EventHandler(this.btnCleanResponses_Click);
            // 
            // ShowProfilesForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.BackColor = System.Drawing.Color.White;
            this.ClientSize = new System.Drawing.Size(749, 612);
            this.ControlBox = false;
            this.Controls.Add(this.pnlBorder);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.Name = "ShowProfilesForm";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Perfiles";
            this.TopMost = true;
            this.pnlBorder.ResumeLayout(false);
            this.pnlBody.ResumeLayout(false);
            this.pnlTop.ResumeLayout(false);
            this.pnlTop.PerformLayout();
            this.pnlBottom.ResumeLayout(false);
            this.ResumeLayout(false);
        }

        #endregion
    }
}
