using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
	/// <summary>
	/// A push button.
	/// </summary>
	public class UltraButton : Button
	{
	}
}
