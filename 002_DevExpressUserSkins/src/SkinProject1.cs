namespace DevExpress.UserSkins
{
	/// <summary>
	/// Marks the skin project assembly; MainMenu registers the assembly that holds it.
	/// </summary>
	public class SkinProject1{
		public SkinProject1() {}
	}
}
