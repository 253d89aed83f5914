using System;

namespace Infragistics.Win
{
	/// <summary>
	/// The appearance properties still to be resolved.
	/// </summary>
	[Flags]
	public enum AppearancePropFlags
	{
		/// <summary>
		/// Nothing left to resolve.
		/// </summary>
		None = 0,

		/// <summary>
		/// The back colour.
		/// </summary>
		BackColor = 1,

		/// <summary>
		/// The fore colour.
		/// </summary>
		ForeColor = 2,

		/// <summary>
		/// The border colour.
		/// </summary>
		BorderColor = 4,

		/// <summary>
		/// The horizontal text alignment.
		/// </summary>
		TextHAlign = 8,

		/// <summary>
		/// Every property an element draws with.
		/// </summary>
		AllRender = BackColor | ForeColor | BorderColor | TextHAlign
	}
}
