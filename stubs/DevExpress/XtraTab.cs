// Stand-in for DevExpress.XtraTab (DevExpress WinForms): the tab control and its pages, on WinForms TabControl.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    public class PageAppearance
    {
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject PageClient { get; } = new AppearanceObject();
    }

    public class XtraTabControl : TabControl, ISupportInitialize
    {
        public PageAppearance AppearancePage { get; } = new PageAppearance();
        public DefaultBoolean HeaderAutoFill { get; set; } = DefaultBoolean.Default;
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        public XtraTabPage SelectedTabPage
        {
            get => SelectedTab as XtraTabPage;
            set => KeepFocus(() => SelectedTab = value);
        }

        public int SelectedTabPageIndex
        {
            get => SelectedIndex;
            set => KeepFocus(() => SelectedIndex = value);
        }

        // A page switched by code leaves the focus where it is (Mono's TabControl focuses itself, which
        // would raise Leave on the focused box outside the tabs): the control cannot take focus meanwhile.
        private void KeepFocus(Action select)
        {
            if (ContainsFocus || !Enabled) { select(); return; }
            Enabled = false;
            try { select(); } finally { Enabled = true; }
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class XtraTabPage : TabPage
    {
        public Image Image { get; set; }
        public PageAppearance Appearance { get; } = new PageAppearance();
    }
}
