using System.Windows.Forms;

namespace KitWindowManager.UI
{
    /// <summary>
    /// Yes/No question: ShowDialog returns Yes or No, or Cancel when closed another way. topMost
    /// keeps it over the Kit while a validation runs.
    /// </summary>
    public class QuestionMessageForm : CustomDialog
    {
        public QuestionMessageForm(string message, bool topMost)
        {
            TopMost = topMost;
            Text = "WelbeTo";
            Size = new System.Drawing.Size(420, 170);
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 40, FlowDirection = FlowDirection.RightToLeft };
            buttons.Controls.Add(new Button { Text = "&No", DialogResult = DialogResult.No });
            buttons.Controls.Add(new Button { Text = "&Si", DialogResult = DialogResult.Yes });
            Controls.Add(new Label { Text = message, Dock = DockStyle.Fill, Padding = new Padding(10) });
            Controls.Add(buttons);
        }
    }
}
