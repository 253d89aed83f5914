using System.Windows.Forms;

namespace Infragistics.Win
{
	/// <summary>
	/// The main element of a control, sized to its client area.
	/// </summary>
	public class ControlUIElementBase : UIElement
	{
		private Control control;

		/// <summary>
		/// Creates the main element of the control.
		/// </summary>
		/// <param name="control">The control the element fills.</param>
		public ControlUIElementBase(Control control) : base(null)
		{
			this.control = control;
			this.Rect = control.ClientRectangle;
		}

		/// <summary>
		/// The control the element fills.
		/// </summary>
		public override Control Control
		{
			get
			{
				return this.control;
			}
		}
	}
}
