// Stand-in for DevExpress.XtraEditors.Mask (DevExpress WinForms): the mask settings of a text editor.
// The checking itself is in MaskLogic (XtraEditors.cs).
namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, Numeric, RegEx }

    public class MaskProperties
    {
        public string EditMask { get; set; } = "";
        public MaskType MaskType { get; set; } = MaskType.None;
        public bool IgnoreMaskBlank { get; set; } = true;
        public bool ShowPlaceHolders { get; set; } = true;

        public void Assign(MaskProperties source)
        {
            EditMask = source.EditMask;
            MaskType = source.MaskType;
            IgnoreMaskBlank = source.IgnoreMaskBlank;
            ShowPlaceHolders = source.ShowPlaceHolders;
        }
    }
}
