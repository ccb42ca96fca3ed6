using System.Windows.Forms;

namespace KitWindowManager.UI
{
    /// <summary>
    /// Never shown: it only gives the hook thread a window and a message loop (Application.Run) to
    /// receive the hook's callbacks and the Invoke that ends them.
    /// </summary>
    public class HiddenForm : Form
    {
        public HiddenForm()
        {
            ShowInTaskbar = false;
        }

        protected override void SetVisibleCore(bool value)
        {
            // The handle is still created, so Invoke works on the loop thread.
            if (!IsHandleCreated) CreateHandle();
            base.SetVisibleCore(false);
        }
    }
}
