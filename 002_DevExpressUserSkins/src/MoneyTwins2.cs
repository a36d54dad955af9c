/*
 * Supplies two fixed strings through a read-only array property.
 */
using System.Resources;

using DevExpress.Utils;
using DevExpress.Skins;
namespace DevExpress.UserSkins
{
	public class MoneyTwins2{
		public MoneyTwins2() {}
		public string[] SkinInfo1 {
			get {
				// Each get builds a new array, so one caller's edits never reach another.
				string[] info = new string[] {"Money Twins 2", "money twins 2."};
				return info; 
			}
		}
	}
}
