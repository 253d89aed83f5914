using System.Drawing;

namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// The preview of a gallery tool: its current rows of items and the scroll-down button at its right edge.
	/// </summary>
	public class GalleryPreviewUIElement : UIElement
	{
		/// <summary>
		/// The width of an item.
		/// </summary>
		public const int ItemWidth = 60;

		/// <summary>
		/// The width of the scroll-down button.
		/// </summary>
		public const int ButtonWidth = 16;

		private GalleryTool tool;
		private GalleryPreviewScrollDownButtonUIElement scrollDownButton;

		/// <summary>
		/// Creates the preview of the tool.
		/// </summary>
		/// <param name="parent">The parent element.</param>
		/// <param name="tool">The gallery tool shown.</param>
		public GalleryPreviewUIElement(UIElement parent, GalleryTool tool) : base(parent)
		{
			this.tool = tool;
			this.scrollDownButton = new GalleryPreviewScrollDownButtonUIElement(this);
		}

		/// <summary>
		/// The gallery tool shown.
		/// </summary>
		public override object PrimaryContext
		{
			get
			{
				return this.tool;
			}
		}

		/// <summary>
		/// Lays out the items of the current rows, then the button.
		/// </summary>
		protected override void PositionChildElements()
		{
			this.ChildElements.Clear();
			int columns = this.tool.PreviewColumns;
			int itemHeight = this.Rect.Height / this.tool.PreviewRows;
			int first = this.tool.PreviewInfo.CurrentRow * columns;
			for (int i = first; i < this.tool.Items.Count && i < first + columns * this.tool.PreviewRows; i++)
			{
				TextUIElement item = new TextUIElement(this, this.tool.Items[i]);
				item.Rect = new Rectangle(this.Rect.Left + (i - first) % columns * ItemWidth, this.Rect.Top + (i - first) / columns * itemHeight, ItemWidth, itemHeight);
				this.ChildElements.Add(item);
			}
			this.scrollDownButton.Rect = new Rectangle(this.Rect.Right - ButtonWidth, this.Rect.Top, ButtonWidth, this.Rect.Height);
			this.ChildElements.Add(this.scrollDownButton);
		}
	}
}
