/*
 * Tests the gallery preview's scroll-down button on a toolbar docked in a form, and checks the
 * numeric values of several toolbar enums. ShownItems reads the text of each TextUIElement child
 * of the preview, which gives the visible gallery items in order. The scroll test clicks through
 * the dock area and checks the current row, the shown items and the button state. It then restyles
 * the button through the static app style sheet.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Win.AppStyling;
using Infragistics.Win.UltraWinToolbars;
using Xunit;

namespace LibraryTests
{
	/// <summary>
	/// Part 004: the gallery preview's scroll-down button and the toolbar identifiers.
	/// </summary>
	public class ToolbarsTests
	{
		/// <summary>
		/// Skips children that are not text elements, such as the scroll button itself.
		/// </summary>
		private static List<string> ShownItems(UIElement preview)
		{
			List<string> texts = new List<string>();
			foreach (UIElement element in preview.ChildElements)
			{
				if (element is TextUIElement)
				{
					texts.Add(((TextUIElement)element).Text);
				}
			}
			return texts;
		}

		[Fact]
		public void ScrollDownButtonMovesTheDockedPreviewARowDownWhileRowsLieBelow()
		{
			GalleryTool tool = new GalleryTool("colours");
			tool.Items.AddRange(new string[] { "a", "b", "c", "d", "e", "f", "g" });
			UltraToolbarsManager manager = new UltraToolbarsManager();
			manager.Tools.Add(tool);
			using (Form form = new Form())
			{
				manager.DockWithinContainer = form;
				form.Show();
				UltraControlBase dockArea = (UltraControlBase)form.Controls[0];
				Assert.Equal(DockStyle.Top, dockArea.Dock);
				// Aims past three item widths in the first row. ElementFromPoint returns an inner
				// element, so its Parent is the button.
				Point buttonPoint = new Point(3 * GalleryPreviewUIElement.ItemWidth + 8, 10);
				GalleryPreviewScrollDownButtonUIElement button = (GalleryPreviewScrollDownButtonUIElement)dockArea.MainUIElement.ElementFromPoint(buttonPoint).Parent;
				UIElement preview = button.Parent;
				// Seven items show six at first (a to f); after one row down, d to g fill the view
				// with nothing below, so the button becomes disabled.
				Assert.Equal(new string[] { "a", "b", "c", "d", "e", "f" }, ShownItems(preview));
				Assert.True(button.Enabled);

				// OnMouseClick is protected on Control, so reflection is used to raise a click
				// without real mouse input.
				MethodInfo onMouseClick = typeof(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic | BindingFlags.Instance);
				MouseEventArgs click = new MouseEventArgs(MouseButtons.Left, 1, buttonPoint.X, buttonPoint.Y, 0);
				onMouseClick.Invoke(dockArea, new object[] { click });
				Assert.Equal(1, tool.PreviewInfo.CurrentRow);
				// The same button element is found again after the preview lays out anew.
				Assert.Same(button, dockArea.MainUIElement.ElementFromPoint(buttonPoint).Parent);
				Assert.Equal(new string[] { "d", "e", "f", "g" }, ShownItems(preview));
				Assert.False(button.Enabled);
				// A click on the disabled button leaves the row at 1.
				onMouseClick.Invoke(dockArea, new object[] { click });
				Assert.Equal(1, tool.PreviewInfo.CurrentRow);

				AppStyleSheet sheet = new AppStyleSheet();
				sheet.GetRoleAppearance("PopupGalleryPreviewScrollDownButton").BackColor = Color.Green;
				StyleManager.AppStyleSheet = sheet;
				using (Bitmap bitmap = new Bitmap(dockArea.Width, dockArea.Height))
				using (Graphics graphics = Graphics.FromImage(bitmap))
				{
					dockArea.MainUIElement.Draw(graphics);
					// Samples 2 pixels inside the button's rect, clear of any border, to see the
					// role's green BackColor.
					Assert.Equal(Color.Green.ToArgb(), bitmap.GetPixel(button.Rect.Left + 2, button.Rect.Top + 2).ToArgb());
				}
			}
			// A preview built outside any control, with a null first argument, gives its scroll
			// button no UI role.
			Assert.Null(new GalleryPreviewScrollDownButtonUIElement(new GalleryPreviewUIElement(null, new GalleryTool("loose"))).UIRole);
		}

		[Fact]
		public void ToolbarIdentifiersKeepTheirNumbers()
		{
			Assert.Equal(8, (int)ToolbarChangeType.EndDrag);
			Assert.Equal(5, (int)ToolbarStyle.Office2007);
			Assert.Equal(7, (int)ToolbarType.MdiParentMenuBar);
			Assert.Equal(1, (int)VerticalDisplayStyle.Hide);
			Assert.Equal(2, (int)WmPaintEvents.WM_ERASEBKGND);
			// Every id from 0 to 49 is defined and LastEventId is 49, so the event ids have no
			// gaps.
			for (int id = 0; id <= 49; id++)
			{
				Assert.True(Enum.IsDefined(typeof(ToolbarEventIds), id));
			}
			Assert.Equal(ToolbarEventIds.AfterRibbonGroupCloseUp, ToolbarEventIds.LastEventId);
			Assert.Equal(49, (int)ToolbarEventIds.LastEventId);
			// In this flags enum Default is 1 rather than 0, None is 0, and All is -1, which sets
			// every bit.
			Assert.True(typeof(ToolbarTransitionAreas).IsDefined(typeof(FlagsAttribute), false));
			Assert.Equal(new int[] { 1, 0, 2, 4, 8, 16, 32, -1 }, new int[] { (int)ToolbarTransitionAreas.Default, (int)ToolbarTransitionAreas.None,
				(int)ToolbarTransitionAreas.GalleryItems, (int)ToolbarTransitionAreas.MenuItems, (int)ToolbarTransitionAreas.Ribbon,
				(int)ToolbarTransitionAreas.RibbonTools, (int)ToolbarTransitionAreas.ToolbarTools, (int)ToolbarTransitionAreas.All });
		}
	}
}
