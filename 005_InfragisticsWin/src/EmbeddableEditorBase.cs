namespace Infragistics.Win
{
	/// <summary>
	/// An editor that an owner control shows through an embeddable element.
	/// </summary>
	public abstract class EmbeddableEditorBase
	{
		/// <summary>
		/// Returns the element that shows the editor for the owner's context, reusing the previous one where it fits.
		/// </summary>
		/// <param name="parent">The parent of the element.</param>
		/// <param name="owner">The owner that hosts the editor.</param>
		/// <param name="ownerContext">What the owner shows the editor for.</param>
		/// <param name="previousElement">The element of the previous pass, or null.</param>
		public abstract EmbeddableUIElementBase GetEmbeddableElement(UIElement parent, EmbeddableEditorOwnerBase owner, object ownerContext, EmbeddableUIElementBase previousElement);
	}
}
