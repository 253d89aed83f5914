using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// Shows the previews of its gallery tools in an area docked at the top of its container.
	/// </summary>
	public class UltraToolbarsManager : Component
	{
		private Control dockWithinContainer;

		/// <summary>
		/// Creates a manager with no tools.
		/// </summary>
		public UltraToolbarsManager()
		{
			this.Tools = new ToolsCollection(this);
		}

		/// <summary>
		/// The manager's tools.
		/// </summary>
		public ToolsCollection Tools { get; private set; }

		/// <summary>
		/// The control the toolbars dock in; setting it puts the docked area at its top.
		/// </summary>
		public Control DockWithinContainer
		{
			get
			{
				return this.dockWithinContainer;
			}
			set
			{
				this.dockWithinContainer = value;
				UltraToolbarsDockArea dockArea = new UltraToolbarsDockArea(this);
				dockArea.Dock = DockStyle.Top;
				value.Controls.Add(dockArea);
			}
		}
	}

	/// <summary>
	/// The tools of an UltraToolbarsManager.
	/// </summary>
	public class ToolsCollection : Collection<GalleryTool>
	{
		private UltraToolbarsManager manager;

		internal ToolsCollection(UltraToolbarsManager manager)
		{
			this.manager = manager;
		}

		/// <summary>
		/// Adds the tool and gives it the manager.
		/// </summary>
		protected override void InsertItem(int index, GalleryTool item)
		{
			item.ToolbarsManager = this.manager;
			base.InsertItem(index, item);
		}
	}

	/// <summary>
	/// The area docked in the manager's container, which shows the preview of each gallery tool.
	/// </summary>
	internal class UltraToolbarsDockArea : UltraControlBase
	{
		private UltraToolbarsManager manager;

		internal UltraToolbarsDockArea(UltraToolbarsManager manager)
		{
			this.manager = manager;
			this.Height = 48;
		}

		protected override ControlUIElementBase CreateMainUIElement()
		{
			return new DockAreaUIElement(this);
		}

		/// <summary>
		/// Lays out the previews side by side.
		/// </summary>
		private class DockAreaUIElement : ControlUIElementBase
		{
			internal DockAreaUIElement(UltraToolbarsDockArea dockArea) : base(dockArea)
			{
			}

			protected override void PositionChildElements()
			{
				this.ChildElements.Clear();
				int left = this.Rect.Left;
				foreach (GalleryTool tool in ((UltraToolbarsDockArea)this.Control).manager.Tools)
				{
					GalleryPreviewUIElement preview = new GalleryPreviewUIElement(this, tool);
					int width = tool.PreviewColumns * GalleryPreviewUIElement.ItemWidth + GalleryPreviewUIElement.ButtonWidth;
					preview.Rect = new Rectangle(left, this.Rect.Top, width, this.Rect.Height);
					this.ChildElements.Add(preview);
					left += width + 4;
				}
			}
		}
	}
}
