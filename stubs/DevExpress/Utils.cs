// Stand-in for DevExpress.Utils (DevExpress WinForms): appearance, format and tooltip holders.
// Appearance and format values are stored only; SuperToolTip keeps the text PictureEdit shows on hover.
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    /// <summary>
    /// These enums keep only some of the DevExpress members: HorzAlignment has no Near, FormatType
    /// has no DateTime or Custom, and DefaultBoolean has no False.
    /// </summary>
    public enum HorzAlignment { Default, Center, Far }
    public enum FormatType { None, Numeric }
    public enum DefaultBoolean { True, Default }

    public class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseTextOptions { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseImage { get; set; }
    }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
    }

    public class AppearanceObject
    {
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public Image Image { get; set; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
    }

    public class SerializableAppearanceObject : AppearanceObject
    {
    }

    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
    }

    // An editor button's shortcut key; not kept (see EditorButton).
    public class KeyShortcut
    {
        /// <summary>
        /// The key is dropped here, while DevExpress's KeyShortcut keeps it in its Key property.
        /// </summary>
        public KeyShortcut(Keys key) { }
    }

    public abstract class BaseToolTipItem
    {
        internal virtual string ShownText => "";
    }

    public class ToolTipItem : BaseToolTipItem
    {
        public string Text { get; set; } = "";
        public Image Image { get; set; }
        public int LeftIndent { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        internal override string ShownText => Text;
    }

    public class ToolTipTitleItem : BaseToolTipItem
    {
        public string Text { get; set; } = "";
        public int LeftIndent { get; set; }
        internal override string ShownText => Text;
    }

    public class ToolTipSeparatorItem : BaseToolTipItem
    {
    }

    public class ToolTipItemCollection
    {
        internal readonly List<BaseToolTipItem> List = new List<BaseToolTipItem>();

        public ToolTipTitleItem AddTitle(string text)
        {
            var item = new ToolTipTitleItem { Text = text };
            List.Add(item);
            return item;
        }

        public ToolTipItem Add(string text)
        {
            var item = new ToolTipItem { Text = text };
            List.Add(item);
            return item;
        }

        public void Add(BaseToolTipItem item) { List.Add(item); }
    }

    public class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        // The text shown on hover: every item on its own line, title first as added.
        internal string ShownText
        {
            get
            {
                var lines = new List<string>();
                // Each item becomes one plain line: a separator gives an empty line, and images,
                // indents and appearances are left out, whereas DevExpress draws the tooltip with
                // them.
                foreach (var item in Items.List) lines.Add(item.ShownText);
                return string.Join("\n", lines);
            }
        }
    }
}
