using System;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win
{
	/// <summary>
	/// A set of appearance properties; only the ones that are set take part in resolution.
	/// </summary>
	public class Appearance
	{
		#region Properties

		/// <summary>
		/// The back colour; Color.Empty when not set.
		/// </summary>
		public Color BackColor { get; set; }

		/// <summary>
		/// The fore colour; Color.Empty when not set.
		/// </summary>
		public Color ForeColor { get; set; }

		/// <summary>
		/// The border colour; Color.Empty when not set.
		/// </summary>
		public Color BorderColor { get; set; }

		/// <summary>
		/// The horizontal text alignment; Default when not set.
		/// </summary>
		public HAlign TextHAlign { get; set; }

		/// <summary>
		/// The horizontal text alignment by name, as the designer writes it.
		/// </summary>
		public string TextHAlignAsString
		{
			get
			{
				return this.TextHAlign.ToString();
			}
			set
			{
				this.TextHAlign = (HAlign)Enum.Parse(typeof(HAlign), value);
			}
		}

		#endregion Properties

		#region MergeData

		/// <summary>
		/// Copies the properties that are set and still requested into the appearance, and
		/// clears their flags.
		/// </summary>
		/// <param name="appearance">The appearance being resolved.</param>
		/// <param name="requestedProps">The properties still to be resolved.</param>
		public void MergeData(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			if ((requestedProps & AppearancePropFlags.BackColor) != 0 && !this.BackColor.IsEmpty)
			{
				appearance.BackColor = this.BackColor;
				requestedProps &= ~AppearancePropFlags.BackColor;
			}
			if ((requestedProps & AppearancePropFlags.ForeColor) != 0 && !this.ForeColor.IsEmpty)
			{
				appearance.ForeColor = this.ForeColor;
				requestedProps &= ~AppearancePropFlags.ForeColor;
			}
			if ((requestedProps & AppearancePropFlags.BorderColor) != 0 && !this.BorderColor.IsEmpty)
			{
				appearance.BorderColor = this.BorderColor;
				requestedProps &= ~AppearancePropFlags.BorderColor;
			}
			if ((requestedProps & AppearancePropFlags.TextHAlign) != 0 && this.TextHAlign != HAlign.Default)
			{
				appearance.TextHAlign = this.TextHAlign;
				requestedProps &= ~AppearancePropFlags.TextHAlign;
			}
		}

		#endregion MergeData

		#region ApplyColors

		/// <summary>
		/// Gives the control the colours that are set.
		/// </summary>
		/// <param name="control">The control the appearance is assigned to.</param>
		internal void ApplyColors(Control control)
		{
			if (!this.BackColor.IsEmpty)
			{
				control.BackColor = this.BackColor;
			}
			if (!this.ForeColor.IsEmpty)
			{
				control.ForeColor = this.ForeColor;
			}
		}

		#endregion ApplyColors
	}
}
