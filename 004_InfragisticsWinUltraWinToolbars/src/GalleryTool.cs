using System.Collections.Generic;

namespace Infragistics.Win.UltraWinToolbars
{
	/// <summary>
	/// A tool that shows its items in a preview of a few rows, which can be scrolled.
	/// </summary>
	public class GalleryTool
	{
		/// <summary>
		/// Creates a gallery tool that previews two rows of three items.
		/// </summary>
		/// <param name="key">The tool's key.</param>
		public GalleryTool(string key)
		{
			this.Key = key;
			this.Items = new List<string>();
			this.PreviewColumns = 3;
			this.PreviewRows = 2;
			this.PreviewInfo = new GalleryToolPreviewInfo(this);
		}

		/// <summary>
		/// The tool's key.
		/// </summary>
		public string Key { get; private set; }

		/// <summary>
		/// The texts of the tool's items.
		/// </summary>
		public List<string> Items { get; private set; }

		/// <summary>
		/// How many items a row of the preview shows.
		/// </summary>
		public int PreviewColumns { get; set; }

		/// <summary>
		/// How many rows the preview shows.
		/// </summary>
		public int PreviewRows { get; set; }

		/// <summary>
		/// Which rows the preview shows.
		/// </summary>
		public GalleryToolPreviewInfo PreviewInfo { get; private set; }

		/// <summary>
		/// The manager whose tools hold this tool; null until it is added.
		/// </summary>
		public UltraToolbarsManager ToolbarsManager { get; internal set; }
	}

	/// <summary>
	/// Which rows of its items a gallery tool's preview shows.
	/// </summary>
	public class GalleryToolPreviewInfo
	{
		private GalleryTool tool;

		internal GalleryToolPreviewInfo(GalleryTool tool)
		{
			this.tool = tool;
		}

		/// <summary>
		/// The first row shown.
		/// </summary>
		public int CurrentRow { get; set; }

		/// <summary>
		/// Whether rows of items lie below the ones shown.
		/// </summary>
		public bool CanScrollDown
		{
			get
			{
				return (this.CurrentRow + this.tool.PreviewRows) * this.tool.PreviewColumns < this.tool.Items.Count;
			}
		}
	}
}
