using System;

namespace Infragistics.Win
{
	/// <summary>
	/// A button shown beside an editor's edit area.
	/// </summary>
	public abstract class EditorButtonBase
	{
		/// <summary>
		/// Creates a visible button of the default width.
		/// </summary>
		protected EditorButtonBase()
		{
			this.Visible = true;
			this.Width = -1;
		}

		/// <summary>
		/// Whether the button is shown.
		/// </summary>
		public bool Visible { get; set; }

		/// <summary>
		/// The button's width in pixels; negative for the default width.
		/// </summary>
		public int Width { get; set; }

		/// <summary>
		/// The width the button takes, as resolved by the editor's CalculateButtonExtent.
		/// </summary>
		public int WidthResolved { get; internal set; }

		/// <summary>
		/// The type of the element that shows the button.
		/// </summary>
		public abstract Type UIElementType { get; }

		/// <summary>
		/// Returns the element that shows the button: the existing one where given, else a new one.
		/// </summary>
		/// <param name="existingElement">An element of the previous pass for this button, or null.</param>
		/// <param name="parent">The editor's element.</param>
		public abstract UIElement CreateUIElement(UIElement existingElement, UIElement parent);
	}
}
