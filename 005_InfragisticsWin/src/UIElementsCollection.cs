using System.Collections.Generic;

namespace Infragistics.Win
{
	/// <summary>
	/// The child elements of a UIElement.
	/// </summary>
	public class UIElementsCollection : List<UIElement>
	{
	}
}
