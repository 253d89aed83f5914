using System;
using System.Collections;
using System.Drawing;
using Infragistics.Win.UltraWinEditors;

namespace Infragistics.Win
{
	/// <summary>
	/// An editor that shows the owner's value as text between its buttons.
	/// </summary>
	public class EditorWithText : EmbeddableEditorButtonBase
	{
		/// <summary>
		/// Returns the editor's element, reusing the previous one when it shows the same context.
		/// </summary>
		public override EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, EmbeddableUIElementBase previousElement)
		{
			EditorWithTextUIElement element = previousElement as EditorWithTextUIElement;
			if (element != null && element.Owner == owner && Equals(element.OwnerContext, ownerContext))
			{
				return element;
			}
			return new EditorWithTextUIElement(parent, owner, this, ownerContext);
		}
	}

	/// <summary>
	/// The element of an EditorWithText: its buttons, and the owner's value in the rect they leave.
	/// </summary>
	public class EditorWithTextUIElement : EmbeddableEditorButtonUIElementBase
	{
		/// <summary>
		/// Creates the element of the editor for the owner's context.
		/// </summary>
		public EditorWithTextUIElement(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext)
			: base(parent, owner, editor, ownerContext, true, true, true, false)
		{
		}

		/// <summary>
		/// Lays out the buttons, then the text in the rect that is left.
		/// </summary>
		protected override void PositionChildElements()
		{
			UIElementsCollection oldElements = new UIElementsCollection();
			oldElements.AddRange(this.ChildElements);
			this.ChildElements.Clear();

			Rectangle workRect = this.Rect;
			ICollection buttons = this.CreateButtonElements(ref workRect, true, EmbeddableElementDisplayStyle.Standard, this.Rect, oldElements);
			if (buttons != null)
			{
				foreach (UIElement button in buttons)
				{
					this.ChildElements.Add(button);
				}
			}
			if (workRect.Width > 0 && workRect.Height > 0)
			{
				TextUIElement text = new TextUIElement(this, Convert.ToString(this.Owner.GetValue(this.OwnerContext)));
				text.Rect = workRect;
				this.ChildElements.Add(text);
			}
		}
	}
}
