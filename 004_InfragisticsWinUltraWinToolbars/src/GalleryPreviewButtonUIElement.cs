namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Base class of the buttons of a gallery preview: an arrow that acts on a click while enabled.
	/// </summary>
	public abstract class GalleryPreviewButtonUIElement : UIElement
	{
		/// <summary>
		/// Creates the button under the parent.
		/// </summary>
		/// <param name="parent">The parent element, inside the preview of a gallery tool.</param>
		protected GalleryPreviewButtonUIElement(UIElement parent) : base(parent)
		{
		}

		/// <summary>
		/// The gallery tool of the preview the button is in.
		/// </summary>
		public GalleryTool GalleryTool
		{
			get
			{
				for (UIElement element = this.Parent; element != null; element = element.Parent)
				{
					GalleryTool tool = element.PrimaryContext as GalleryTool;
					if (tool != null)
					{
						return tool;
					}
				}
				return null;
			}
		}

		/// <summary>
		/// Where the button's arrow points.
		/// </summary>
		protected internal abstract ArrowUIElement.ArrowOrientation ArrowOrientation { get; }

		/// <summary>
		/// Acts on a click; returns true when it did. The base does nothing.
		/// </summary>
		protected virtual bool ButtonClick()
		{
			return false;
		}

		/// <summary>
		/// Hands the click to ButtonClick while enabled, and has the preview laid out again when it acted.
		/// </summary>
		protected override bool OnClick()
		{
			if (this.Enabled && this.ButtonClick())
			{
				this.Parent.DirtyChildElements(true);
				return true;
			}
			return false;
		}

		/// <summary>
		/// The button fills its rect with its back colour.
		/// </summary>
		protected override bool DrawsBackColor
		{
			get
			{
				return true;
			}
		}

		/// <summary>
		/// A solid border.
		/// </summary>
		public override UIElementBorderStyle BorderStyle
		{
			get
			{
				return UIElementBorderStyle.Solid;
			}
		}

		/// <summary>
		/// Shows the arrow over the whole button.
		/// </summary>
		protected override void PositionChildElements()
		{
			if (this.ChildElements.Count == 0)
			{
				this.ChildElements.Add(new ArrowUIElement(this, this.ArrowOrientation));
			}
			this.ChildElements[0].Rect = this.Rect;
		}
	}
}
