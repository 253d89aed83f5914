using System.Drawing;

namespace Infragistics.Win
{
	/// <summary>
	/// An element that draws a text in the resolved fore colour and horizontal alignment.
	/// </summary>
	public class TextUIElement : UIElement
	{
		/// <summary>
		/// Creates a text element under the parent.
		/// </summary>
		/// <param name="parent">The parent element.</param>
		/// <param name="text">The text to draw.</param>
		public TextUIElement(UIElement parent, string text) : base(parent)
		{
			this.Text = text;
		}

		/// <summary>
		/// The text to draw.
		/// </summary>
		public string Text { get; set; }

		/// <summary>
		/// Draws the text.
		/// </summary>
		protected override void DrawForeground(Graphics graphics, ref AppearanceData appearance)
		{
			using (StringFormat format = new StringFormat())
			using (SolidBrush brush = new SolidBrush(appearance.ForeColor))
			{
				format.LineAlignment = StringAlignment.Center;
				format.Alignment = appearance.TextHAlign == HAlign.Center ? StringAlignment.Center
					: appearance.TextHAlign == HAlign.Right ? StringAlignment.Far : StringAlignment.Near;
				graphics.DrawString(this.Text, SystemFonts.DefaultFont, brush, this.Rect, format);
			}
		}
	}
}
