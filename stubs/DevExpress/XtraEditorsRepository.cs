// Stand-in for DevExpress.XtraEditors.Repository (DevExpress WinForms): the settings objects behind
// every editor's Properties, also used as grid cell editors (GridColumn.ColumnEdit).
using System;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        // Tells the owning editor that a setting it shows has changed.
        internal event Action Changed;
        internal void OnChanged() { Changed?.Invoke(); }

        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public string Name { get; set; } = "";
        public bool AutoHeight { get; set; } = true;

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { OnChanged(); }
    }

    public class RepositoryItemCollection : Collection<RepositoryItem>
    {
        public void AddRange(RepositoryItem[] items)
        {
            foreach (var item in items) Add(item);
        }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        private CharacterCasing characterCasing = CharacterCasing.Normal;

        public MaskProperties Mask { get; } = new MaskProperties();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();

        public CharacterCasing CharacterCasing
        {
            get => characterCasing;
            set { characterCasing = value; OnChanged(); }
        }
    }

    public class RepositoryItemComboBox : RepositoryItem
    {
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public TextEditStyles TextEditStyle { get; set; } = TextEditStyles.Standard;
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
    }

    public class RepositoryItemLookUpEdit : RepositoryItem
    {
        public object DataSource { get; set; }
        public string ValueMember { get; set; } = "";
        public string DisplayMember { get; set; } = "";
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        /// <summary>
        /// NullText starts empty in this stub, while the real look-up starts with a placeholder
        /// text that it shows for a null value; here the setting is only kept and nothing in these
        /// files reads it.
        /// </summary>
        public string NullText { get; set; } = "";
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        private string caption = "Check";

        public string Caption
        {
            get => caption;
            set { caption = value ?? ""; OnChanged(); }
        }
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();
        public BorderStyles BorderStyle { get; set; } = BorderStyles.Default;
    }

    public class RepositoryItemSpinEdit : RepositoryItem
    {
        private decimal minValue, maxValue;

        public decimal MinValue
        {
            get => minValue;
            set { minValue = value; OnChanged(); }
        }

        public decimal MaxValue
        {
            get => maxValue;
            set { maxValue = value; OnChanged(); }
        }

        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
    }

    // PopupContainerEdit's settings; the mask is RepositoryItemTextEdit's.
    public class RepositoryItemPopupContainerEdit : RepositoryItemTextEdit
    {
        private TextEditStyles textEditStyle = TextEditStyles.Standard;

        public PopupContainerControl PopupControl { get; set; }
        public ShowDropDown ShowDropDown { get; set; } = ShowDropDown.SingleClick;
        public DefaultBoolean AllowNullInput { get; set; } = DefaultBoolean.Default;
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public BorderStyles ButtonsStyle { get; set; } = BorderStyles.Default;

        public TextEditStyles TextEditStyle
        {
            get => textEditStyle;
            set { textEditStyle = value; OnChanged(); }
        }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
    }
}
