using KitWindowManager.Services;
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace KitWindowManager.UI
{
    /// <summary>
    /// Base of the forms that ask the user what the Kit's tariff dialog asks. The form's caption is
    /// its key, so ArancelActionsService.StartThreadActiveWindow finds it by title and keeps the
    /// Kit's dialog under it while it is shown. Each answer asks whether it is kept for every item.
    /// </summary>
    public class ArancelForm : CustomDialog
    {
        private readonly ArancelActionsService ara;
        private readonly string exeName;
        private readonly IntPtr hndMainWindowMessage;
        private readonly IntPtr hndWindowMessage;
        protected readonly FlowLayoutPanel buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 40, FlowDirection = FlowDirection.RightToLeft };

        public bool? AddToAllItems { get; private set; }

        protected ArancelForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, string key)
        {
            this.ara = ara;
            this.exeName = exeName;
            this.hndMainWindowMessage = hndMainWindowMessage;
            this.hndWindowMessage = hndWindowMessage;
            Text = key;
            Size = new System.Drawing.Size(520, 320);
            Controls.Add(buttons);
            Controls.Add(new Label { Text = title, Dock = DockStyle.Top, Height = 28, Font = new System.Drawing.Font(Font, System.Drawing.FontStyle.Bold) });
        }

        protected override void OnShown(EventArgs e)
        {
            base.OnShown(e);
            ara.StartThreadActiveWindow(exeName, hndMainWindowMessage, hndWindowMessage, Text);
        }

        protected Button AddButton(string text, DialogResult result, bool answers = true)
        {
            var button = new Button { Text = text, AutoSize = true };
            button.Click += (s, e) =>
            {
                if (answers) AddToAllItems = ara.QuestionIfAddResponseToAllItems();
                DialogResult = result;
            };
            buttons.Controls.Add(button);
            return button;
        }

        protected void AddText(string text, DockStyle dock = DockStyle.Fill)
        {
            var box = new TextBox { Text = text, Multiline = true, ReadOnly = true, Dock = dock, Height = 80, ScrollBars = ScrollBars.Vertical };
            Controls.Add(box);
            box.BringToFront();
        }
    }

    /// <summary>
    /// A message to the declarant (OK) or, with MSGType, a tariff question answered Yes or No.
    /// </summary>
    public class MSGOrTXTForm : ArancelForm
    {
        public MSGOrTXTForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, string text, string complementaryKey, bool MSGType)
            : base(ara, exeName, hndMainWindowMessage, hndWindowMessage, title, complementaryKey)
        {
            AddText(text);
            if (MSGType)
            {
                AddButton("&No", DialogResult.No);
                AddButton("&Si", DialogResult.Yes);
            }
            else
            {
                AddButton("&Aceptar", DialogResult.OK);
            }
        }
    }

    /// <summary>
    /// A complementary value the tariff asks for; Cancel gives no value.
    /// </summary>
    public class COMForm : ArancelForm
    {
        private readonly TextBox txtValue = new TextBox { Dock = DockStyle.Bottom };

        public string COMValue => txtValue.Text;

        public COMForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, string firstText, string secondtext, string complementaryKey)
            : base(ara, exeName, hndMainWindowMessage, hndWindowMessage, title, complementaryKey)
        {
            AddText(firstText, DockStyle.Top);
            AddText(secondtext);
            Controls.Add(txtValue);
            txtValue.BringToFront();
            AddButton("&Cancelar", DialogResult.Cancel, false);
            AddButton("&Aceptar", DialogResult.OK);
        }
    }

    /// <summary>
    /// One of the tariff's options: OptionSelected is its index, or -1 for none.
    /// </summary>
    public class OPTForm : ArancelForm
    {
        private readonly ListBox lstOptions = new ListBox { Dock = DockStyle.Fill };

        public int OptionSelected { get; private set; } = -1;

        public OPTForm(ArancelActionsService ara, string exeName, IntPtr hndMainWindowMessage, IntPtr hndWindowMessage, string title, List<string> options, string complementaryKey)
            : base(ara, exeName, hndMainWindowMessage, hndWindowMessage, title, complementaryKey)
        {
            lstOptions.Items.AddRange(options.ToArray());
            Controls.Add(lstOptions);
            lstOptions.BringToFront();
            AddButton("&No seleccionar ninguna", DialogResult.No).Click += (s, e) => OptionSelected = -1;
            AddButton("&Seleccionar", DialogResult.OK).Click += (s, e) => OptionSelected = lstOptions.SelectedIndex;
        }
    }
}
