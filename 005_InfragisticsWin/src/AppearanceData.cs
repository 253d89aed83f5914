using System.Drawing;

namespace Infragistics.Win
{
	/// <summary>
	/// The resolved appearance an element draws with.
	/// </summary>
	public struct AppearanceData
	{
		/// <summary>
		/// The back colour.
		/// </summary>
		public Color BackColor;

		/// <summary>
		/// The fore colour.
		/// </summary>
		public Color ForeColor;

		/// <summary>
		/// The border colour.
		/// </summary>
		public Color BorderColor;

		/// <summary>
		/// The horizontal text alignment.
		/// </summary>
		public HAlign TextHAlign;

		/// <summary>
		/// Fills the properties still requested with plain defaults and clears their flags.
		/// </summary>
		/// <param name="appearance">The appearance being resolved.</param>
		/// <param name="requestedProps">The properties still to be resolved.</param>
		public static void ResolveDefaults(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			if ((requestedProps & AppearancePropFlags.BackColor) != 0)
			{
				appearance.BackColor = SystemColors.Control;
			}
			if ((requestedProps & AppearancePropFlags.ForeColor) != 0)
			{
				appearance.ForeColor = SystemColors.ControlText;
			}
			if ((requestedProps & AppearancePropFlags.BorderColor) != 0)
			{
				appearance.BorderColor = SystemColors.ControlDark;
			}
			if ((requestedProps & AppearancePropFlags.TextHAlign) != 0)
			{
				appearance.TextHAlign = HAlign.Left;
			}
			requestedProps = AppearancePropFlags.None;
		}
	}
}
