/*
 * Shows a borderless, topmost dialog listing, for each article key, the actions it received and a
 * Spanish instruction built from each action's Response. The constructor builds the controls, then
 * starts filling the list view asynchronously through PopulateListViewAsync, which gets one item
 * list per dictionary entry. Selecting a row copies its question and instruction into two
 * read-only boxes below. The blue top bar drags the window, and Continuar closes it.
 */
using AutomationLib;
using KitWindowManager.Extensions;
using KitWindowManager.Models;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace KitWindowManager.UI
{
    public class SIMReponseForm : CustomDialog
    {
        private System.ComponentModel.IContainer components;

        private Panel pnlBorder;
        private Panel pnlBody;
        private Panel pnlTop;
        private Label lblTitle;

        private Panel pnlBottom;
        private Button btnNext;
        private ListView lvResponses;
        private ColumnHeader columnHeader1;
        private ColumnHeader columnHeader2;
        private ColumnHeader columnHeader3;
        private TextBox txtResponse;
        private TextBox txtQuestion;
        private Label lblResponse;
        private Label lblQuestion;

        /// <summary>
        /// ChargeListView is async void and not awaited, so the constructor returns before rows are
        /// added and they may appear after the form is shown.
        /// </summary>
        public SIMReponseForm(Dictionary<string, List<AraAction>> ArticleResponses)
        {
            InitializeComponent();
            ChargeListView(ArticleResponses);
        }

        #region Event Handlers
        /// <summary>
        /// FormBorderStyle is None, so this panel is the only handle for moving the window; mouse
        /// capture is released before MoveForm gets the handle.
        /// </summary>
        private void pnlTop_MouseDown(object sender, MouseEventArgs e)
        {
            WindowAutomation.ReleaseCapture();
            WindowAutomation.MoveForm(this.Handle);
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// MultiSelect is false, so at most one row is selected; SubItems[1] holds the received
        /// message and SubItems[2] the instruction.
        /// </summary>
        private void lvResponses_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (lvResponses.SelectedItems != null && lvResponses.SelectedItems.Count > 0)
            {
                txtQuestion.Text = lvResponses.SelectedItems[0].SubItems[1].Text;
                txtResponse.Text = lvResponses.SelectedItems[0].SubItems[2].Text;
            }
            else
            {
                txtQuestion.Clear();
                txtResponse.Clear();
            }
        }
        #endregion

        /// <summary>
        /// Each action becomes one row: the formatted article key, the message, then an instruction
        /// chosen by ArancelActionType.
        /// </summary>
        private async void ChargeListView(Dictionary<string, List<AraAction>> ArticleResponses)
        {
            if (ArticleResponses != null)
            {
                var resultado = await lvResponses.PopulateListViewAsync(x =>
                {
                    if (x.Key != null && x.Value != null)
                    {
                        List<ListViewItem> lviList = new List<ListViewItem>();
                        foreach (AraAction message in x.Value)
                        {
                            ListViewItem lvi = new ListViewItem(x.Key.ToArticleNumberFormat());
                            // For Option, Message is a JSON array of choices and Response is an
                            // index, with "-1" meaning none; e.g. ["A","B"] with Response 1 gives
                            // "Seleccionar 'B'." plus a line to press the select button.
                            if (message.ArancelActionType == ArancelActionType.Option)
                            {
                                //Pregunta recibida
                                lvi.SubItems.Add(message.Message);
                                List<string> lstSubString = Newtonsoft.Json.JsonConvert.DeserializeObject<List<string>>(message.Message);
                                //IA response
                                if (message.Response?.ToString() == "-1")
                                {
                                    //Respuesta
                                    lvi.SubItems.Add("Presionar No seleccionar ninguna");
                                }
                                else
                                {
                                    //Respuesta
                                    lvi.SubItems.Add($"Seleccionar '{lstSubString[int.Parse(message.Response?.ToString())]}'." +
                                        $"{Environment.NewLine}Presionar Seleccionar la opción marcada");
                                }
                            }
                            else
                            {
                                lvi.SubItems.Add(message.Message);
                                if (message.ArancelActionType == ArancelActionType.Question)
                                {
                                    // A Response that does not parse as a bool leaves IAAnswer
                                    // false, giving "Presionar No".
                                    bool.TryParse(message.Response?.ToString(), out bool IAAnswer);
                                    lvi.SubItems.Add($"Presionar {(IAAnswer ? "Si" : "No")}");
                                }
                                if (message.ArancelActionType == ArancelActionType.Message)
                                {
                                    lvi.SubItems.Add($"Presionar Ok");
                                }
                                if (message.ArancelActionType == ArancelActionType.ComplementaryInfo)
                                {
                                    // The Response text is shown as-is as the value to enter.
                                    string IAAnswer = message.Response?.ToString();
                                    lvi.SubItems.Add($"Ingresar {IAAnswer}");

                                }
                            }
                            lviList.Add(lvi);
                        }
                        return lviList;
                    }

                    // Entries with a null key or null action list produce null instead of a list.
                    return null;
                }, ArticleResponses);
            }
        }

        /// <summary>
        /// The components container is disposed only on an explicit Dispose, not from the finalizer
        /// path.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// pnlBorder fills the form and holds the top bar, body and bottom bar. The list view is
        /// docked to the top of the body, and the two text boxes sit below it. The selection, drag
        /// and click handlers are wired here.
        /// </summary>
        private void InitializeComponent()
        {
            this.pnlBorder = new Panel();
            this.pnlBody = new Panel();
            this.txtResponse = new TextBox();
            this.txtQuestion = new TextBox();
            this.lblResponse = new Label();
            this.lblQuestion = new Label();
            this.lvResponses = new ListView();
            this.columnHeader1 = new ColumnHeader();
            this.columnHeader2 = new ColumnHeader();
            this.columnHeader3 = new ColumnHeader();
            this.pnlTop = new Panel();
            this.lblTitle = new Label();
            this.pnlBottom = new Panel();
            this.btnNext = new Button();
            this.pnlBorder.SuspendLayout();
            this.pnlBody.SuspendLayout();
            this.pnlTop.SuspendLayout();
            this.pnlBottom.SuspendLayout();
            this.SuspendLayout();
            // 
            // pnlBorder
            // 
            this.pnlBorder.BorderStyle = BorderStyle.FixedSingle;
            this.pnlBorder.Controls.Add(this.pnlBody);
            this.pnlBorder.Controls.Add(this.pnlTop);
            this.pnlBorder.Controls.Add(this.pnlBottom);
            this.pnlBorder.Dock = DockStyle.Fill;
            this.pnlBorder.Location = new Point(0, 0);
            this.pnlBorder.Name = "pnlBorder";
            this.pnlBorder.Size = new Size(789, 551);
            this.pnlBorder.TabIndex = 0;
            // 
            // pnlBody
            // 
            this.pnlBody.Controls.Add(this.txtResponse);
            this.pnlBody.Controls.Add(this.txtQuestion);
            this.pnlBody.Controls.Add(this.lblResponse);
            this.pnlBody.Controls.Add(this.lblQuestion);
            this.pnlBody.Controls.Add(this.lvResponses);
            this.pnlBody.Dock = DockStyle.Fill;
            this.pnlBody.Location = new Point(0, 26);
            this.pnlBody.Name = "pnlBody";
            this.pnlBody.Size = new Size(787, 489);
            this.pnlBody.TabIndex = 3;
            // 
            // txtResponse
            // 
            this.txtResponse.Location = new Point(401, 353);
            this.txtResponse.Multiline = true;
            this.txtResponse.Name = "txtResponse";
            this.txtResponse.ReadOnly = true;
            this.txtResponse.ScrollBars = ScrollBars.Both;
            this.txtResponse.Size = new Size(375, 130);
            this.txtResponse.TabIndex = 7;
            // 
            // txtQuestion
            // 
            this.txtQuestion.Location = new Point(11, 353);
            this.txtQuestion.Multiline = true;
            this.txtQuestion.Name = "txtQuestion";
            this.txtQuestion.ReadOnly = true;
            this.txtQuestion.ScrollBars = ScrollBars.Both;
            this.txtQuestion.Size = new Size(375, 130);
            this.txtQuestion.TabIndex = 6;
            // 
            // lblResponse
            // 
            this.lblResponse.AutoSize = true;
            this.lblResponse.Location = new Point(398, 337);
            this.lblResponse.Name = "lblResponse";
            this.lblResponse.Size = new Size(88, 13);
            this.lblResponse.TabIndex = 5;
            this.lblResponse.Text = "Respuesta dada:";
            // 
            // lblQuestion
            // 
            this.lblQuestion.AutoSize = true;
            this.lblQuestion.Location = new Point(11, 337);
            this.lblQuestion.Name = "lblQuestion";
            this.lblQuestion.Size = new Size(98, 13);
            this.lblQuestion.TabIndex = 4;
            this.lblQuestion.Text = "Pregunta realizada:";
            // 
            // lvResponses
            // 
            this.lvResponses.Columns.AddRange(new ColumnHeader[] {
                this.columnHeader1,
                this.columnHeader2,
                this.columnHeader3});
            this.lvResponses.Dock = DockStyle.Top;
            this.lvResponses.FullRowSelect = true;
            this.lvResponses.HideSelection = false;
            this.lvResponses.Location = new Point(0, 0);
            this.lvResponses.MultiSelect = false;
            this.lvResponses.Name = "lvResponses";
            this.lvResponses.Size = new Size(787, 333);
            this.lvResponses.TabIndex = 3;
            this.lvResponses.UseCompatibleStateImageBehavior = false;
            this.lvResponses.View = View.Details;
            this.lvResponses.SelectedIndexChanged += new EventHandler(this.lvResponses_SelectedIndexChanged);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "Ítem";
            this.columnHeader1.Width = 70;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "Pregunta";
            this.columnHeader2.Width = 320;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "Respuesta";
            this.columnHeader3.Width = 371;
            // 
            // pnlTop
            // 
            this.pnlTop.BackColor = Color.FromArgb(0, 104, 217);
            this.pnlTop.Controls.Add(this.lblTitle);
            this.pnlTop.Dock = DockStyle.Top;
            this.pnlTop.Location = new Point(0, 0);
            this.pnlTop.Name = "pnlTop";
            this.pnlTop.Size = new Size(787, 26);
            this.pnlTop.TabIndex = 1;
            this.pnlTop.MouseDown += new MouseEventHandler(this.pnlTop_MouseDown);
            // 
            // lblTitle
            // 
            this.lblTitle.Anchor = AnchorStyles.Left;
            this.lblTitle.AutoSize = true;
            this.lblTitle.ForeColor = Color.White;
            this.lblTitle.Location = new Point(8, 6);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new Size(48, 13);
            this.lblTitle.TabIndex = 2;
            this.lblTitle.Text = "WelbeTo";
            // 
            // pnlBottom
            // 
            this.pnlBottom.BackColor = Color.FromArgb(0, 104, 217);
            this.pnlBottom.Controls.Add(this.btnNext);
            this.pnlBottom.Dock = DockStyle.Bottom;
            this.pnlBottom.Location = new Point(0, 515);
            this.pnlBottom.Name = "pnlBottom";
            this.pnlBottom.Size = new Size(787, 34);
            this.pnlBottom.TabIndex = 8;
            // 
            // btnNext
            // 
            this.btnNext.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.btnNext.BackColor = Color.White;
            this.btnNext.Location = new Point(688, 6);
            this.btnNext.Name = "btnNext";
            this.btnNext.Size = new Size(88, 20);
            this.btnNext.TabIndex = 9;
            this.btnNext.Text = "Continuar";
            this.btnNext.UseVisualStyleBackColor = false;
            this.btnNext.Click += new EventHandler(this.btnNext_Click);
            // 
            // SIMReponseForm
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.White;
            this.ClientSize = new Size(789, 551);
            this.ControlBox = false;
            this.Controls.Add(this.pnlBorder);
            this.FormBorderStyle = FormBorderStyle.None;
            this.Name = "SIMReponseForm";
            this.ShowInTaskbar = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "MessageForm";
            this.TopMost = true;
            this.pnlBorder.ResumeLayout(false);
            this.pnlBody.ResumeLayout(false);
            this.pnlBody.PerformLayout();
            this.pnlTop.ResumeLayout(false);
            this.pnlTop.PerformLayout();
            this.pnlBottom.ResumeLayout(false);
            this.ResumeLayout(false);
        }
    } 
}
