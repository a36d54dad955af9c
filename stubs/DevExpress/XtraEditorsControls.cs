// Stand-in for DevExpress.XtraEditors.Controls (DevExpress WinForms): editor buttons, list items,
// look-up columns, the cell-validation event arguments and the editor enums.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using DevExpress.Utils;

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { Default, NoBorder, Simple, HotFlat }
    public enum ButtonPredefines { Glyph, Combo }
    public enum TextEditStyles { Standard, HideTextEditor }
    public enum ShowDropDown { Never, SingleClick }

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

    // An editor's drop-down or spin button. The editors draw their own (PopupContainerEdit shows its drop-down
    // button when it has one), so none of its settings is kept.
    public class EditorButton
    {
        public EditorButton() { }
        public EditorButton(ButtonPredefines kind) { }

        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            HorzAlignment imageAlignment, Image image, KeyShortcut shortcut, SerializableAppearanceObject appearance)
        {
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

    // A column of a look-up's drop-down list: the grid's list shows each FieldName's value (caption and width
    // are not kept).
    public class LookUpColumnInfo
    {
        public string FieldName { get; set; }

        public LookUpColumnInfo(string fieldName, string caption, int width) { FieldName = fieldName; }
    }

    public class LookUpColumnInfoCollection : EditorCollection<LookUpColumnInfo>
    {
    }

    // Raised by a grid view before an edited cell value is posted.
    public class BaseContainerValidateEditorEventArgs : EventArgs
    {
        internal BaseContainerValidateEditorEventArgs(object value) { Value = value; }

        public object Value { get; set; }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; } = "";
    }
}
