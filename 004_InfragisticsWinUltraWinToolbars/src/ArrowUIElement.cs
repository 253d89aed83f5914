using System.Drawing;

namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// An arrow drawn in the fore colour, dimmed when not enabled.
	/// </summary>
	public class ArrowUIElement : UIElement
	{
		/// <summary>
		/// Where an arrow points.
		/// </summary>
		public enum ArrowOrientation
		{
			/// <summary>
			/// Up.
			/// </summary>
			Up,

			/// <summary>
			/// Down.
			/// </summary>
			Down
		}

		private ArrowOrientation orientation;

		/// <summary>
		/// Creates an arrow under the parent.
		/// </summary>
		/// <param name="parent">The parent element.</param>
		/// <param name="orientation">Where the arrow points.</param>
		public ArrowUIElement(UIElement parent, ArrowOrientation orientation) : base(parent)
		{
			this.orientation = orientation;
		}

		/// <summary>
		/// Draws a small triangle in the middle of the rect.
		/// </summary>
		protected override void DrawForeground(Graphics graphics, ref AppearanceData appearance)
		{
			Point center = new Point(this.Rect.Left + this.Rect.Width / 2, this.Rect.Top + this.Rect.Height / 2);
			int tip = this.orientation == ArrowOrientation.Down ? 2 : -2;
			Point[] points = new Point[] { new Point(center.X - 3, center.Y - tip), new Point(center.X + 3, center.Y - tip), new Point(center.X, center.Y + tip) };
			using (SolidBrush brush = new SolidBrush(this.Enabled ? appearance.ForeColor : SystemColors.GrayText))
			{
				graphics.FillPolygon(brush, points);
			}
		}
	}
}
