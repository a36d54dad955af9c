// Stand-in for DevExpress.XtraEditors (DevExpress WinForms): the editors and containers the program uses,
// each built on the nearest WinForms control. Masks (RegEx, Numeric) are checked here, in MaskLogic.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    // The mask checks of TextEdit (and so of PopupContainerEdit).
    internal static class MaskLogic
    {
        // Whether typing c into box (replacing its selection) leaves text that can still become valid.
        internal static bool KeyAllowed(TextBox box, MaskProperties mask, char c)
        {
            if (char.IsControl(c) || mask.MaskType == MaskType.None) return true;
            if (box.CharacterCasing == CharacterCasing.Upper) c = char.ToUpper(c);
            else if (box.CharacterCasing == CharacterCasing.Lower) c = char.ToLower(c);
            string text = box.Text.Remove(box.SelectionStart, box.SelectionLength).Insert(box.SelectionStart, c.ToString());
            if (mask.MaskType == MaskType.Numeric)
            {
                // A sign, digits and group separators, then a decimal part if the mask has one.
                var nf = CultureInfo.CurrentCulture.NumberFormat;
                // Only the characters are filtered, so group separators may be typed anywhere in
                // the number (in en-US, "1,2,3" passes), whereas DevExpress's Numeric mask places
                // the separators itself as the number is typed.
                string pattern = "^" + Regex.Escape(nf.NegativeSign) + "?[0-9" + Regex.Escape(nf.NumberGroupSeparator) + "]*";
                if (DecimalsAllowed(mask.EditMask)) pattern += "(" + Regex.Escape(nf.NumberDecimalSeparator) + "[0-9]*)?";
                return Regex.IsMatch(text, pattern + "$");
            }
            if (mask.MaskType == MaskType.RegEx)
            {
                // Each keystroke is only accepted or refused, and no literal characters are
                // auto-completed as DevExpress's RegEx mask can do. A pattern this parser rejects
                // (a lazy "??", for example) gives null, and then every key is let through.
                var m = PrefixMatcher.For(mask.EditMask);
                return m == null || m.CanComplete(text);
            }
            return true;
        }

        // "N", "n", "f2" allow decimals ("n0" not); a custom mask such as "0##,###;" only if it has a point.
        private static bool DecimalsAllowed(string editMask)
        {
            var standard = Regex.Match(editMask ?? "", @"^[A-Za-z](\d*)$");
            if (standard.Success) return standard.Groups[1].Value != "0";
            return (editMask ?? "").Contains(".");
        }

        // Whether text is acceptable when the editor is left.
        internal static bool Complete(MaskProperties mask, string text)
        {
            if (text.Length == 0) return mask.IgnoreMaskBlank || mask.MaskType == MaskType.None;
            if (mask.MaskType == MaskType.Numeric) return ParseNumber(text) != null;
            if (mask.MaskType == MaskType.RegEx)
            {
                try { return Regex.IsMatch(text, "^(?:" + mask.EditMask + ")$"); }
                catch (ArgumentException) { return true; }
            }
            return true;
        }

        internal static decimal? ParseNumber(string text)
        {
            if (decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, out var d)) return d;
            return null;
        }

        // The text a numeric editor shows for value: the display format, else a standard mask format.
        internal static string FormatNumber(decimal value, RepositoryItemTextEdit p)
        {
            string format = p.DisplayFormat.FormatType == FormatType.Numeric ? p.DisplayFormat.FormatString : "";
            if (string.IsNullOrEmpty(format) && Regex.IsMatch(p.Mask.EditMask ?? "", @"^[A-Za-z]\d*$")) format = p.Mask.EditMask;
            if (string.IsNullOrEmpty(format)) format = "#,##0.##########";
            return value.ToString(format, CultureInfo.CurrentCulture);
        }
    }

    // Answers whether a text is a prefix of some match of a regular expression (the subset masks use:
    // literals, escapes, [classes], (groups), |, ?, *, +, {n}, {n,}, {n,m}), by running a small NFA.
    internal sealed class PrefixMatcher
    {
        private sealed class State
        {
            public Func<char, bool> Match;
            public State Next;
            public readonly List<State> Eps = new List<State>();
        }

        private static readonly Dictionary<string, PrefixMatcher> cache = new Dictionary<string, PrefixMatcher>();
        private readonly string p;
        private int i;
        private readonly State start;

        private PrefixMatcher(string pattern)
        {
            p = pattern;
            var f = Alt();
            if (i != p.Length) throw new FormatException(pattern);
            start = f.s;
        }

        internal static PrefixMatcher For(string pattern)
        {
            pattern = pattern ?? "";
            lock (cache)
            {
                if (!cache.TryGetValue(pattern, out var m))
                {
                    try { m = new PrefixMatcher(pattern); } catch (Exception) { m = null; }
                    cache[pattern] = m;
                }
                return m;
            }
        }

        internal bool CanComplete(string text)
        {
            var set = Closure(new[] { start });
            foreach (char c in text)
            {
                var next = new List<State>();
                foreach (var s in set)
                    if (s.Match != null && s.Match(c)) next.Add(s.Next);
                set = Closure(next);
                if (set.Count == 0) return false;
            }
            return true;
        }

        private static HashSet<State> Closure(IEnumerable<State> states)
        {
            var seen = new HashSet<State>();
            var stack = new Stack<State>(states);
            while (stack.Count > 0)
            {
                var s = stack.Pop();
                if (!seen.Add(s)) continue;
                foreach (var e in s.Eps) stack.Push(e);
            }
            return seen;
        }

        private char Peek => i < p.Length ? p[i] : '\0';

        private (State s, State e) Alt()
        {
            var f = Seq();
            if (Peek != '|') return f;
            var s = new State();
            var e = new State();
            s.Eps.Add(f.s);
            f.e.Eps.Add(e);
            while (Peek == '|')
            {
                i++;
                var g = Seq();
                s.Eps.Add(g.s);
                g.e.Eps.Add(e);
            }
            return (s, e);
        }

        private (State s, State e) Seq()
        {
            var s = new State();
            var cur = s;
            while (i < p.Length && Peek != '|' && Peek != ')')
            {
                var a = Quantified();
                cur.Eps.Add(a.s);
                cur = a.e;
            }
            return (s, cur);
        }

        private (State s, State e) Quantified()
        {
            int atomStart = i;
            var first = Atom();
            int atomEnd = i;
            int min = 1, max = 1;
            if (Peek == '?') { min = 0; i++; }
            else if (Peek == '*') { min = 0; max = -1; i++; }
            else if (Peek == '+') { max = -1; i++; }
            else if (Peek == '{')
            {
                int close = p.IndexOf('}', i);
                var parts = p.Substring(i + 1, close - i - 1).Split(',');
                min = int.Parse(parts[0]);
                max = parts.Length == 1 ? min : parts[1].Length == 0 ? -1 : int.Parse(parts[1]);
                i = close + 1;
            }
            else return first;
            int after = i;
            // Each repetition is a fresh copy of the atom, built by parsing it again.
            Func<(State s, State e)> copy = () => { i = atomStart; var c = Atom(); i = atomEnd; return c; };
            var s = new State();
            var cur = s;
            var atom = first;
            for (int n = 0; n < min; n++)
            {
                if (n > 0) atom = copy();
                cur.Eps.Add(atom.s);
                cur = atom.e;
            }
            var end = new State();
            if (max < 0)
            {
                var loop = min > 0 ? copy() : first;
                cur.Eps.Add(loop.s);
                cur.Eps.Add(end);
                loop.e.Eps.Add(loop.s);
                loop.e.Eps.Add(end);
            }
            else
            {
                for (int n = min; n < max; n++)
                {
                    var opt = n == 0 ? first : copy();
                    cur.Eps.Add(end);
                    cur.Eps.Add(opt.s);
                    cur = opt.e;
                }
                cur.Eps.Add(end);
            }
            i = after;
            return (s, end);
        }

        private (State s, State e) Atom()
        {
            char c = p[i++];
            if (c == '(')
            {
                if (p.Substring(i).StartsWith("?:")) i += 2;
                var f = Alt();
                if (Peek != ')') throw new FormatException(p);
                i++;
                return f;
            }
            if (c == '^' || c == '$')
            {
                var s = new State();
                return (s, s);
            }
            if (c == '[') return One(CharClass());
            if (c == '\\') return One(Escape(p[i++]));
            if (c == '.') return One(ch => ch != '\n');
            if (c == ')' || c == '*' || c == '+' || c == '?' || c == '{') throw new FormatException(p);
            return One(ch => ch == c);
        }

        private static (State s, State e) One(Func<char, bool> match)
        {
            var e = new State();
            return (new State { Match = match, Next = e }, e);
        }

        private static Func<char, bool> Escape(char c)
        {
            switch (c)
            {
                case 'd': return ch => ch >= '0' && ch <= '9';
                case 'D': return ch => !(ch >= '0' && ch <= '9');
                case 'w': return ch => char.IsLetterOrDigit(ch) || ch == '_';
                case 's': return char.IsWhiteSpace;
                default: return ch => ch == c;
            }
        }

        private Func<char, bool> CharClass()
        {
            bool negate = Peek == '^';
            if (negate) i++;
            var tests = new List<Func<char, bool>>();
            bool firstChar = true;
            while (i < p.Length && (Peek != ']' || firstChar))
            {
                firstChar = false;
                char c = p[i++];
                Func<char, bool> t;
                if (c == '\\') t = Escape(p[i++]);
                else if (Peek == '-' && i + 1 < p.Length && p[i + 1] != ']')
                {
                    char hi = p[i + 1];
                    i += 2;
                    char lo = c;
                    t = ch => ch >= lo && ch <= hi;
                }
                else t = ch => ch == c;
                tests.Add(t);
            }
            if (Peek != ']') throw new FormatException(p);
            i++;
            return ch => tests.Exists(t => t(ch)) != negate;
        }
    }

    /// <summary>
    /// Built on the WinForms TextBox rather than on DevExpress's BaseEdit, so it carries TextBox
    /// members and raises no EditValueChanged event; code must listen to TextChanged instead.
    /// </summary>
    public class TextEdit : TextBox
    {
        private object editValue;
        private bool settingText, maskRefused;

        public TextEdit() : this(new RepositoryItemTextEdit()) { }

        // PopupContainerEdit passes its own settings object.
        internal TextEdit(RepositoryItemTextEdit properties)
        {
            Properties = properties;
            Properties.Changed += () => CharacterCasing = Properties.CharacterCasing;
        }

        public RepositoryItemTextEdit Properties { get; }
        public bool EnterMoveNextControl { get; set; }

        private bool Numeric => Properties.Mask.MaskType == MaskType.Numeric;

        // Nothing when the box is empty; a Decimal for a Numeric mask; else the text (or the value code set).
        public object EditValue
        {
            get
            {
                if (editValue == null || !Numeric || editValue is decimal) return editValue;
                if (editValue is string s) return MaskLogic.ParseNumber(s);
                try { return Convert.ToDecimal(editValue, CultureInfo.CurrentCulture); } catch (Exception) { return editValue; }
            }
            set
            {
                if (value is DBNull) value = null;
                string text;
                if (value == null) text = "";
                else if (Numeric && !(value is string)) text = MaskLogic.FormatNumber(Convert.ToDecimal(value, CultureInfo.CurrentCulture), Properties);
                else if (Numeric) { var d = MaskLogic.ParseNumber((string)value); text = d == null ? "" : MaskLogic.FormatNumber(d.Value, Properties); value = d; }
                else text = value.ToString();
                if (text.Length == 0) value = null;
                else if (Properties.Mask.MaskType == MaskType.RegEx) value = text;
                settingText = true;
                try { Text = text; } finally { settingText = false; }
                editValue = value;
            }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            if (!settingText)
            {
                if (Text.Length == 0) editValue = null;
                else if (Numeric) editValue = MaskLogic.ParseNumber(Text);
                else editValue = Text;
            }
            base.OnTextChanged(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (!ReadOnly && !MaskLogic.KeyAllowed(this, Properties.Mask, e.KeyChar)) e.Handled = true;
            base.OnKeyPress(e);
        }

        protected override bool ProcessDialogKey(Keys keyData)
        {
            // Enter moves on like Tab.
            if (keyData == Keys.Enter && EnterMoveNextControl)
            {
                Control top = FindForm() ?? (Control)TopLevelControl ?? Parent;
                top?.SelectNextControl(this, true, true, true, true);
                return true;
            }
            return base.ProcessDialogKey(keyData);
        }

        protected override void OnLeave(EventArgs e)
        {
            // A typed number is shown in its format before the program's Leave handlers read it.
            if (Numeric && editValue is decimal d)
            {
                // The formatted text stays in the box when focus comes back, whereas DevExpress
                // shows the display format only while the editor is unfocused and the edit text
                // while it is focused.
                settingText = true;
                try { Text = MaskLogic.FormatNumber(d, Properties); } finally { settingText = false; }
            }
            base.OnLeave(e);
        }

        // Text the user typed must match the whole mask before focus may leave.
        protected override void OnValidating(CancelEventArgs e)
        {
            maskRefused = Modified && !ReadOnly && Enabled && !MaskLogic.Complete(Properties.Mask, Text);
            if (maskRefused) e.Cancel = true;
            base.OnValidating(e);
        }

        // The form still closes while the box holds refused input (the failed validation would cancel the close).
        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            var form = FindForm();
            if (form != null) form.FormClosing += (s, ev) => { if (maskRefused) ev.Cancel = false; };
        }
    }

    public class LabelControl : Label
    {
        private LabelAutoSizeMode autoSizeMode = LabelAutoSizeMode.Default;
        private Size designed;

        public LabelControl() { AutoSize = true; }

        public AppearanceObject Appearance { get; } = new AppearanceObject();

        // The designer's size is what the text needed there (Mono measures spaces narrower, e.g. GLLOCK's
        // legend squares "    "): an auto-sized label grows from it.
        public new Size Size { get => base.Size; set { designed = value; base.Size = value; } }

        public override Size GetPreferredSize(Size proposedSize)
        {
            Size size = base.GetPreferredSize(proposedSize);
            return new Size(Math.Max(size.Width, designed.Width), Math.Max(size.Height, designed.Height));
        }

        // The back colour the form sets in Appearance (e.g. GLLOCK's legend squares).
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            // Of Appearance, only BackColor is drawn. Font, ForeColor and TextOptions alignment
            // are stored but not applied, unlike DevExpress, which draws the label's text with
            // them.
            if (Appearance.Options.UseBackColor)
                using (var brush = new SolidBrush(Appearance.BackColor)) e.Graphics.FillRectangle(brush, ClientRectangle);
        }

        /// <summary>
        /// Stored only, so no border is drawn for any value, unlike DevExpress's LabelControl.
        /// </summary>
        public new BorderStyles BorderStyle { get; set; } = BorderStyles.Default;

        // None and Vertical keep the designer's width; Default and Horizontal grow with the text.
        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            set
            {
                autoSizeMode = value;
                // Vertical turns AutoSize off, so the label also keeps its designed height. In
                // DevExpress, Vertical wraps the text and grows the height to fit it.
                AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal;
            }
        }
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// BorderStyle, Appearance and LookAndFeel are stored only: no border style, colours or
        /// skin are drawn, as DevExpress's PanelControl would.
        /// </summary>
        public new BorderStyles BorderStyle { get; set; } = BorderStyles.Default;
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        /// <summary>
        /// Appearance and AppearanceCaption are stored only, so the caption is drawn by GroupBox in
        /// its own font and colours, not as DevExpress styles it.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class XtraScrollableControl : Panel
    {
        public XtraScrollableControl() { AutoScroll = true; }

        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public class SimpleButton : Button
    {
        /// <summary>
        /// Stored only, so the button keeps WinForms Button colours and font whatever Appearance or
        /// LookAndFeel holds.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public class CheckEdit : CheckBox
    {
        public CheckEdit()
        {
            Properties.Changed += () => Text = Properties.Caption;
            Text = Properties.Caption;
        }

        public RepositoryItemCheckEdit Properties { get; } = new RepositoryItemCheckEdit();

        // CheckStateChanged fires once for every change, also when code sets Checked (Mono's
        // CheckBox raises only CheckedChanged then).
        private CheckState raisedState = CheckState.Unchecked;

        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            if (CheckState != raisedState) OnCheckStateChanged(e);
        }

        protected override void OnCheckStateChanged(EventArgs e)
        {
            if (CheckState == raisedState) return;
            raisedState = CheckState;
            base.OnCheckStateChanged(e);
        }
    }

    // A row of radio buttons, one per item; EditValue is the chosen item's value.
    public class RadioGroup : Panel
    {
        private readonly List<RadioButton> buttons = new List<RadioButton>();
        private object editValue;
        private bool syncing;

        public RadioGroup()
        {
            Properties.Items.Changed += RebuildButtons;
        }

        public RepositoryItemRadioGroup Properties { get; } = new RepositoryItemRadioGroup();

        public object EditValue
        {
            get => editValue;
            set
            {
                editValue = value;
                syncing = true;
                try
                {
                    for (int n = 0; n < buttons.Count; n++) buttons[n].Checked = Equals(Properties.Items[n].Value, value);
                }
                finally { syncing = false; }
            }
        }

        /// <summary>
        /// Returns -1 when no button is checked, for example after EditValue is set to a value no
        /// item has. No SelectedIndexChanged or EditValueChanged event is raised here, unlike
        /// DevExpress's RadioGroup.
        /// </summary>
        public int SelectedIndex
        {
            get => buttons.FindIndex(b => b.Checked);
            set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null;
        }

        private void RebuildButtons()
        {
            foreach (var b in buttons) { Controls.Remove(b); b.Dispose(); }
            buttons.Clear();
            foreach (var item in Properties.Items)
            {
                var b = new RadioButton { Text = item.Description, AutoCheck = true };
                var it = item;
                b.CheckedChanged += (s, e) => { if (!syncing && ((RadioButton)s).Checked) editValue = it.Value; };
                buttons.Add(b);
                Controls.Add(b);
            }
            EditValue = editValue;
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            if (buttons.Count == 0) return;
            int w = ClientSize.Width / buttons.Count;
            for (int n = 0; n < buttons.Count; n++) buttons[n].SetBounds(n * w + 2, 0, w - 2, ClientSize.Height);
        }
    }

    public class SpinEdit : NumericUpDown
    {
        public SpinEdit()
        {
            Properties.Changed += ApplyRange;
        }

        public RepositoryItemSpinEdit Properties { get; } = new RepositoryItemSpinEdit();

        public object EditValue
        {
            get => Value;
            set
            {
                // null and DBNull become 0, and a value outside Minimum..Maximum is clamped
                // instead of making NumericUpDown.Value throw. DevExpress's SpinEdit can hold a
                // null EditValue and shows an empty box for it.
                decimal d = value == null || value is DBNull ? 0m : Convert.ToDecimal(value, CultureInfo.CurrentCulture);
                Value = Math.Max(Minimum, Math.Min(Maximum, d));
            }
        }

        // MinValue = MaxValue = 0 means no limits.
        private void ApplyRange()
        {
            decimal min = Properties.MinValue, max = Properties.MaxValue;
            if (min == 0 && max == 0) { min = decimal.MinValue; max = decimal.MaxValue; }
            Minimum = min;
            Maximum = max;
        }
    }

    // A panel shown only as the drop-down of a PopupContainerEdit.
    public class PopupContainerControl : Panel, ISupportInitialize
    {
        public PopupContainerControl() { Visible = false; }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    // A text box with a button that drops down its PopupContainerControl in a borderless window; typing,
    // the mask and the Enter key work as in TextEdit.
    public class PopupContainerEdit : TextEdit
    {
        private readonly Button dropButton = new Button { Dock = DockStyle.Right, Width = 18, TabStop = false, Text = "▾", Visible = false };
        private Form popupForm;

        public PopupContainerEdit() : base(new RepositoryItemPopupContainerEdit())
        {
            Controls.Add(dropButton);
            dropButton.Click += (s, e) => { if (popupForm != null && popupForm.Visible) ClosePopup(); else ShowPopup(); };
            // Shows a single drop-down arrow however many buttons were added, and every click on
            // it toggles the popup; DevExpress draws each EditorButton with its own kind and
            // caption.
            Properties.Buttons.Changed += () => dropButton.Visible = Properties.Buttons.Count > 0;
            // DisableTextEditor and HideTextEditor both just make the box read-only; DevExpress
            // hides the text area entirely for HideTextEditor.
            Properties.Changed += () => ReadOnly = Properties.TextEditStyle != TextEditStyles.Standard;
        }

        public new RepositoryItemPopupContainerEdit Properties => (RepositoryItemPopupContainerEdit)base.Properties;

        public event EventHandler Popup;

        public void ClosePopup()
        {
            if (popupForm == null || !popupForm.Visible) return;
            popupForm.Hide();
            if (CanFocus) Focus();
        }

        private void ShowPopup()
        {
            var content = Properties.PopupControl;
            if (content == null) return;
            if (popupForm == null)
            {
                popupForm = new Form
                {
                    FormBorderStyle = FormBorderStyle.None,
                    ShowInTaskbar = false,
                    StartPosition = FormStartPosition.Manual,
                };
                popupForm.Deactivate += (s, e) => popupForm.Hide();
            }
            if (content.Parent != popupForm)
            {
                content.Parent?.Controls.Remove(content);
                content.Location = Point.Empty;
                popupForm.Controls.Add(content);
            }
            popupForm.ClientSize = content.Size;
            content.Dock = DockStyle.Fill;
            content.Visible = true;
            popupForm.Location = PointToScreen(new Point(0, Height));
            var owner = FindForm();
            if (owner != null && popupForm.Owner != owner) popupForm.Owner = owner;
            popupForm.Show();
            // Popup is the only event raised: there is no cancellable QueryPopUp before showing
            // and no CloseUp or Closed when ClosePopup or deactivation hides the window, unlike
            // DevExpress.
            Popup?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (Properties.ShowDropDown == ShowDropDown.SingleClick) ShowPopup();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) popupForm?.Dispose();
            base.Dispose(disposing);
        }
    }

    // A picture whose SuperTip text shows while the mouse rests on it.
    public class PictureEdit : PictureBox
    {
        private readonly ToolTip toolTip = new ToolTip();
        private object editValue;

        public RepositoryItemPictureEdit Properties { get; } = new RepositoryItemPictureEdit();
        public SuperToolTip SuperTip { get; set; }

        public object EditValue
        {
            get => editValue;
            // Only an Image value is shown. Any other value, such as the image bytes DevExpress's
            // PictureEdit would load, leaves Image null while EditValue still returns it.
            set { editValue = value; Image = value as Image; }
        }

        protected override void OnMouseHover(EventArgs e)
        {
            base.OnMouseHover(e);
            // Shown by a WinForms ToolTip as plain lines just below the middle of the picture,
            // where DevExpress draws the SuperToolTip with its title formatting and images.
            if (SuperTip != null) toolTip.Show(SuperTip.ShownText, this, Width / 2, Height);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            toolTip.Hide(this);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) toolTip.Dispose();
            base.Dispose(disposing);
        }
    }

    // The two halves of a SplitContainerControl.
    public class SplitGroupPanel : Panel
    {
        private readonly SplitContainerControl owner;
        private readonly bool first;

        internal SplitGroupPanel(SplitContainerControl owner, bool first)
        {
            this.owner = owner;
            this.first = first;
            Dock = DockStyle.Fill;
        }

        public int MinSize
        {
            get => first ? owner.Panel1MinSize : owner.Panel2MinSize;
            set
            {
                try
                {
                    if (first) owner.Panel1MinSize = value; else owner.Panel2MinSize = value;
                }
                catch (Exception) { }
            }
        }
    }

    public class SplitContainerControl : SplitContainer, ISupportInitialize
    {
        private int splitterPosition = -1;

        public SplitContainerControl()
        {
            Panel1 = new SplitGroupPanel(this, true);
            Panel2 = new SplitGroupPanel(this, false);
            base.Panel1.Controls.Add(Panel1);
            base.Panel2.Controls.Add(Panel2);
            FixedPanel = FixedPanel.Panel1;
            Horizontal = true;
        }

        public new SplitGroupPanel Panel1 { get; }
        public new SplitGroupPanel Panel2 { get; }

        // True: side by side; False: one above the other.
        public bool Horizontal
        {
            get => Orientation == Orientation.Vertical;
            set { Orientation = value ? Orientation.Vertical : Orientation.Horizontal; ApplySplitter(); }
        }

        public int SplitterPosition
        {
            get => SplitterDistance;
            set { splitterPosition = value; ApplySplitter(); }
        }

        private void ApplySplitter()
        {
            if (splitterPosition < 0) return;
            try { SplitterDistance = splitterPosition; } catch (Exception) { }
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            if (splitterPosition >= 0 && SplitterDistance != splitterPosition) ApplySplitter();
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { ApplySplitter(); }
    }
}
