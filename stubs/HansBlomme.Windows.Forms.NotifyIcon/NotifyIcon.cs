// Stand-in for HansBlomme.Windows.Forms.NotifyIcon, the tray icon component with balloon tips.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace HansBlomme.Windows.Forms
{
    public class NotifyIcon : Component
    {
        // Same order as ToolTipIcon
        public enum EBalloonIcon { None, Info }

        // WinForms' tray icon refuses a text longer than this
        const int MaxText = 63;

        readonly System.Windows.Forms.NotifyIcon tray = new System.Windows.Forms.NotifyIcon();

        public NotifyIcon(IContainer container)
        {
            container.Add(this);
            // Mono's tray icon calls X from its finalizer, which hangs the process at exit
            GC.SuppressFinalize(tray);
            tray.DoubleClick += (s, e) => DoubleClick?.Invoke(this, e);
        }

        public event EventHandler DoubleClick;

        public Icon Icon
        {
            get => tray.Icon;
            set => tray.Icon = value;
        }

        public string Text
        {
            get => tray.Text;
            set => tray.Text = value != null && value.Length > MaxText ? value.Substring(0, MaxText) : value;
        }

        public bool Visible
        {
            get => tray.Visible;
            set => tray.Visible = value;
        }

        public ContextMenu ContextMenu
        {
            get => tray.ContextMenu;
            set => tray.ContextMenu = value;
        }

        public void ShowBalloon(EBalloonIcon icon, string text, string title, int timeout)
        {
            tray.ShowBalloonTip(timeout, title, text, (ToolTipIcon)icon);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                tray.Dispose();
            base.Dispose(disposing);
        }
    }
}
