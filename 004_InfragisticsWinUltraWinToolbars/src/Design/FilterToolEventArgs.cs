using System;

namespace Infragistics.Win.UltraWinToolbars.Design
{
	/// <summary>
	/// The arguments of a FilterTool event.
	/// </summary>
	internal class FilterToolEventArgs : EventArgs
	{
	}
}
