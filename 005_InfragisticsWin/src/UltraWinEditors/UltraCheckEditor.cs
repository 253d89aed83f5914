using System;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// A check box that raises CheckedValueChanged when it is checked or unchecked.
	/// </summary>
	public class UltraCheckEditor : CheckBox
	{
		/// <summary>
		/// Raised when Checked changes.
		/// </summary>
		public event EventHandler CheckedValueChanged;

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

		/// <summary>
		/// Raises CheckedValueChanged.
		/// </summary>
		protected override void OnCheckedChanged(EventArgs e)
		{
			base.OnCheckedChanged(e);
			if (this.CheckedValueChanged != null)
			{
				this.CheckedValueChanged(this, e);
			}
		}
	}
}
