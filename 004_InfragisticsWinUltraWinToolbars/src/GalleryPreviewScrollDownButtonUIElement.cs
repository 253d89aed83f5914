/*
 * Scrolls a gallery's preview down by one row on click; it draws a downward arrow and is enabled
 * only while the preview reports it can scroll down.
 */
namespace Infragistics.Win.UltraWinToolbars
{
	public class GalleryPreviewScrollDownButtonUIElement : GalleryPreviewButtonUIElement
	{
		public GalleryPreviewScrollDownButtonUIElement(Infragistics.Win.UIElement parent) : base(parent)
		{
		}
		protected internal override Infragistics.Win.UltraWinToolbars.ArrowUIElement.ArrowOrientation ArrowOrientation
		{
			get
			{
				return Infragistics.Win.UltraWinToolbars.ArrowUIElement.ArrowOrientation.Down;
			}
		}
		protected override bool ButtonClick()
		{
			// Advancing the row is handled here; if no scrolling is possible, the base class
			// handles the click instead.
			if (GalleryTool.PreviewInfo.CanScrollDown)
			{
				GalleryTool.PreviewInfo.CurrentRow += 1;
				// Repaints so the element reflects the new row.
				this.Invalidate();
				return true;
			}
			return base.ButtonClick();
		}
		public override bool Enabled
		{
			get
			{
				return GalleryTool.PreviewInfo.CanScrollDown;
			}
		}
		public override Infragistics.Win.AppStyling.UIRole UIRole
		{
			get
			{
				UltraToolbarsManager manager = GalleryTool.ToolbarsManager;
				if (manager != null)
				{
					return StyleUtils.GetRole(manager, StyleUtils.Role.PopupGalleryPreviewScrollDownButton);
				}
				// Without a toolbars manager there is no role to look up.
				return null;
			}
		}
	}
}
