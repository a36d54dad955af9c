// Stand-in for DevExpress.XtraEditors.Controls (DevExpress WinForms): editor buttons, list items,
// look-up columns, the cell-validation event arguments and the editor enums.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using DevExpress.Utils;

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum ButtonPredefines { Glyph, Combo, Ellipsis, Delete, Close, Right, Left, Up, Down, OK, Plus, Minus, Redo, Undo, DropDown, SpinUp, SpinDown }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum ShowDropDown { Never, SingleClick, DoubleClick }

    // Base of the collections below: Changed tells the owning editor to redraw its items.
    public class EditorCollection<T> : Collection<T>
    {
        internal event Action Changed;

        public void AddRange(T[] items)
        {
            foreach (var item in items) Add(item);
        }

        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); Changed?.Invoke(); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); Changed?.Invoke(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(); }
    }

    public class EditorButton
    {
        internal readonly ButtonPredefines Kind;
        internal readonly string Caption = "";
        internal readonly bool Enabled = true;
        internal readonly bool Visible = true;
        internal readonly KeyShortcut Shortcut;

        public EditorButton() : this(ButtonPredefines.Combo) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }

        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            HorzAlignment imageAlignment, Image image, KeyShortcut shortcut, SerializableAppearanceObject appearance)
        {
            Kind = kind;
            Caption = caption ?? "";
            Enabled = enabled;
            Visible = visible;
            Shortcut = shortcut;
        }
    }

    public class EditorButtonCollection : EditorCollection<EditorButton>
    {
    }

    // Items of a combo box (RepositoryItemComboBox.Items).
    public class ComboBoxItemCollection : EditorCollection<object>
    {
        public new int Add(object item)
        {
            base.Add(item);
            return Count - 1;
        }
    }

    public class RadioGroupItem
    {
        internal readonly object Value;
        internal readonly string Description;

        public RadioGroupItem(object value, string description)
        {
            Value = value;
            Description = description ?? "";
        }
    }

    public class RadioGroupItemCollection : EditorCollection<RadioGroupItem>
    {
    }

    public class LookUpColumnInfo
    {
        public string FieldName { get; set; }
        internal readonly string Caption;
        internal readonly int Width;

        public LookUpColumnInfo(string fieldName, string caption, int width)
        {
            FieldName = fieldName;
            Caption = caption;
            Width = width;
        }
    }

    public class LookUpColumnInfoCollection : EditorCollection<LookUpColumnInfo>
    {
    }

    // Raised by a grid view before an edited cell value is posted.
    public class BaseContainerValidateEditorEventArgs : EventArgs
    {
        public BaseContainerValidateEditorEventArgs(object value) { Value = value; }

        public object Value { get; set; }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; } = "";
    }
}
