using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
	/// <summary>
	/// A label whose Appearance gives its colours and horizontal text alignment.
	/// </summary>
	public class UltraLabel : Label
	{
		private Appearance appearance;

		/// <summary>
		/// The label's appearance; assigning one applies the colours and alignment it sets.
		/// </summary>
		public Appearance Appearance
		{
			get
			{
				return this.appearance;
			}
			set
			{
				this.appearance = value;
				value.ApplyColors(this);
				if (value.TextHAlign != HAlign.Default)
				{
					this.TextAlign = value.TextHAlign == HAlign.Center ? ContentAlignment.MiddleCenter
						: value.TextHAlign == HAlign.Right ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
				}
			}
		}

		/// <summary>
		/// Sets the back colour.
		/// </summary>
		public Color BackColorInternal
		{
			get
			{
				return this.BackColor;
			}
			set
			{
				this.BackColor = value;
			}
		}
	}
}
