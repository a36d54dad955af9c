// Stand-in for DevExpress.XtraNavBar (DevExpress WinForms): a side menu of groups and item links.
// Each group shows as a header label and each link of an expanded group as a LinkLabel in the
// NavBarControl's Controls; clicking one raises its item's LinkClicked.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraNavBar
{
    /// <summary>
    /// Arrange lays the menu out top to bottom, starting from the scroll offset: a header for each
    /// visible group, then that group's links, each shown only when its item and group are visible
    /// and the group is expanded. Arrange runs when Groups or Items raise Changed, on resize, at
    /// EndInit, and whenever a watched group or item reports Changed. Elements join the watched set
    /// only when Arrange first reaches them, and the set keeps any element from subscribing twice.
    /// Between BeginInit and EndInit, Arrange does nothing, so a batch of settings is laid out
    /// once. A header click toggles Expanded, which arranges the menu again.
    /// </summary>
    public class NavBarLinkEventArgs : EventArgs
    {
        internal NavBarLinkEventArgs() { }
    }

    // What groups and items share: a name, a caption and visibility; Changed tells the NavBarControl to
    // arrange its controls again.
    public class NavElement : Component
    {
        private bool visible = true;
        private string caption = "";

        internal event Action Changed;
        internal void OnChanged() { Changed?.Invoke(); }

        public string Name { get; set; } = "";

        public string Caption
        {
            get => caption;
            set { caption = value ?? ""; OnChanged(); }
        }

        public bool Visible
        {
            get => visible;
            set { visible = value; OnChanged(); }
        }
    }

    public class NavBarItem : NavElement
    {
        private bool enabled = true;

        public bool Enabled
        {
            get => enabled;
            set { enabled = value; OnChanged(); }
        }

        public event EventHandler<NavBarLinkEventArgs> LinkClicked;

        internal void RaiseLinkClicked() { LinkClicked?.Invoke(this, new NavBarLinkEventArgs()); }
    }

    public class NavBarItemLink
    {
        internal readonly NavBarItem Item;
        internal NavBarGroup Group;
        internal NavLinkLabel Label;

        public NavBarItemLink(NavBarItem item) { Item = item; }

        internal bool Shown => Item.Visible && Group != null && Group.Visible && Group.Expanded;

        // A click on the link, by mouse or by IButtonControl.PerformClick: only a shown, enabled item answers.
        internal void Click()
        {
            if (Item.Enabled && Shown) Item.RaiseLinkClicked();
        }
    }

    // The control that shows one item link.
    internal sealed class NavLinkLabel : LinkLabel, IButtonControl
    {
        private readonly NavBarItemLink link;

        internal NavLinkLabel(NavBarItemLink link)
        {
            this.link = link;
            AutoSize = false;
            TabStop = true;
        }

        protected override void OnLinkClicked(LinkLabelLinkClickedEventArgs e)
        {
            base.OnLinkClicked(e);
            link.Click();
        }

        public DialogResult DialogResult { get; set; }
        public void NotifyDefault(bool value) { }
        public void PerformClick() { link.Click(); }
    }

    public class NavGroupCollection : EditorCollection<NavBarGroup>
    {
    }

    public class NavItemCollection : EditorCollection<NavBarItem>
    {
    }

    public class NavLinkCollection : EditorCollection<NavBarItemLink>
    {
    }

    public class NavBarGroup : NavElement
    {
        private bool expanded;

        internal Label Header;

        public NavBarGroup()
        {
            ItemLinks.Changed += () =>
            {
                foreach (var link in ItemLinks) link.Group = this;
                OnChanged();
            };
        }

        public NavLinkCollection ItemLinks { get; } = new NavLinkCollection();
        public Image LargeImage { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceBackground { get; } = new AppearanceObject();

        public bool Expanded
        {
            get => expanded;
            set { expanded = value; OnChanged(); }
        }
    }

    public class NavBarAppearances
    {
        public AppearanceObject Background { get; } = new AppearanceObject();
        public AppearanceObject GroupHeader { get; } = new AppearanceObject();
        public AppearanceObject Item { get; } = new AppearanceObject();
        public AppearanceObject ItemActive { get; } = new AppearanceObject();
        public AppearanceObject ItemHotTracked { get; } = new AppearanceObject();
        public AppearanceObject ItemPressed { get; } = new AppearanceObject();
    }

    public class NavBarControl : Panel, ISupportInitialize
    {
        private const int HeaderHeight = 22, LinkHeight = 20, Indent = 12;
        private readonly HashSet<NavElement> watched = new HashSet<NavElement>();
        private bool initializing;

        public NavBarControl()
        {
            AutoScroll = true;
            Groups.Changed += Arrange;
            Items.Changed += Arrange;
        }

        public NavGroupCollection Groups { get; } = new NavGroupCollection();
        public NavItemCollection Items { get; } = new NavItemCollection();
        public NavBarGroup ActiveGroup { get; set; }
        public NavBarAppearances Appearance { get; } = new NavBarAppearances();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public bool StoreDefaultPaintStyleName { get; set; }

        void ISupportInitialize.BeginInit() { initializing = true; }
        void ISupportInitialize.EndInit() { initializing = false; Arrange(); }

        private void Watch(NavElement element)
        {
            if (watched.Add(element)) element.Changed += Arrange;
        }

        // Places a header per visible group and a link label per shown link; hidden ones stay invisible.
        private void Arrange()
        {
            if (initializing) return;
            SuspendLayout();
            int y = AutoScrollPosition.Y;
            int width = ClientSize.Width;
            foreach (var group in Groups)
            {
                var g = group;
                Watch(g);
                if (g.Header == null)
                {
                    g.Header = new Label { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft, BackColor = SystemColors.ControlDark, ForeColor = SystemColors.ControlLightLight };
                    g.Header.Click += (s, e) => g.Expanded = !g.Expanded;
                    Controls.Add(g.Header);
                }
                g.Header.Text = g.Caption;
                g.Header.Visible = g.Visible;
                if (g.Visible)
                {
                    g.Header.SetBounds(0, y, width, HeaderHeight);
                    y += HeaderHeight + 2;
                }
                foreach (var link in g.ItemLinks)
                {
                    var item = link.Item;
                    Watch(item);
                    if (link.Label == null)
                    {
                        link.Label = new NavLinkLabel(link);
                        Controls.Add(link.Label);
                    }
                    link.Label.Name = item.Name;
                    link.Label.Text = item.Caption;
                    link.Label.LinkArea = new LinkArea(0, item.Caption.Length);
                    link.Label.Enabled = item.Enabled;
                    link.Label.Visible = link.Shown;
                    if (link.Shown)
                    {
                        link.Label.SetBounds(Indent, y, Math.Max(width - Indent, 0), LinkHeight);
                        y += LinkHeight;
                    }
                }
                if (g.Visible) y += 4;
            }
            ResumeLayout();
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            Arrange();
        }
    }
}
