/*
 * Base form that stays on top of other windows and is shown centered at normal size.
 */
using System;
using System.Windows.Forms;

namespace KitWindowManager.UI
{
    public class CustomDialog : Form
    {
        public CustomDialog()
        {
            this.TopLevel = true;
            this.TopMost = true;
            this.WindowState = FormWindowState.Maximized;
        }

        protected override void OnLoad(EventArgs e)
        {
            // Replaces the constructor's Maximized state on load, so centering applies to the
            // normal-size window.
            this.WindowState = FormWindowState.Normal;
            this.CenterToScreen();
            base.OnLoad(e);
        }
    }
}
