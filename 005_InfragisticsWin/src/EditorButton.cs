using System;
using System.Windows.Forms;

namespace Infragistics.Win
{
	/// <summary>
	/// An editor button that shows a text.
	/// </summary>
	public class EditorButton : EditorButtonBase
	{
		/// <summary>
		/// The text on the button.
		/// </summary>
		public string Text { get; set; }

		/// <summary>
		/// The type of the element that shows the button.
		/// </summary>
		public override Type UIElementType
		{
			get
			{
				return typeof(EditorButtonUIElement);
			}
		}

		/// <summary>
		/// Returns the existing element where given, else a new one.
		/// </summary>
		public override UIElement CreateUIElement(UIElement existingElement, UIElement parent)
		{
			return existingElement != null ? existingElement : new EditorButtonUIElement(parent, this);
		}
	}

	/// <summary>
	/// The element of an EditorButton: its text in a solid border.
	/// </summary>
	public class EditorButtonUIElement : TextUIElement
	{
		private EditorButton button;

		/// <summary>
		/// Creates the element of the button.
		/// </summary>
		public EditorButtonUIElement(UIElement parent, EditorButton button) : base(parent, button.Text)
		{
			this.button = button;
		}

		/// <summary>
		/// The button shown.
		/// </summary>
		public override object PrimaryContext
		{
			get
			{
				return this.button;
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
	}
}
