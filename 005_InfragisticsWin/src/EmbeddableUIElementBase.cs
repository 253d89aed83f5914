namespace Infragistics.Win
{
	/// <summary>
	/// Base class of the elements that show an editor for an owner.
	/// </summary>
	public abstract class EmbeddableUIElementBase : UIElement
	{
		#region Constructor

		/// <summary>
		/// Creates the element of the editor for the owner's context.
		/// </summary>
		/// <param name="parent">The parent element.</param>
		/// <param name="owner">The owner that hosts the editor.</param>
		/// <param name="editor">The editor shown.</param>
		/// <param name="ownerContext">What the owner shows the editor for.</param>
		/// <param name="includeEditElements">Whether the elements used for editing are included.</param>
		/// <param name="reserveSpaceForEditElements">Whether space is kept for them.</param>
		/// <param name="drawOuterBorders">Whether the outer borders are drawn.</param>
		/// <param name="isToolTip">Whether the element shows a tooltip.</param>
		protected EmbeddableUIElementBase(UIElement parent, EmbeddableEditorOwnerBase owner, EmbeddableEditorBase editor, object ownerContext,
			bool includeEditElements, bool reserveSpaceForEditElements, bool drawOuterBorders, bool isToolTip) : base(parent)
		{
			this.Owner = owner;
			this.Editor = editor;
			this.OwnerContext = ownerContext;
		}

		#endregion Constructor

		#region Properties

		/// <summary>
		/// The editor shown.
		/// </summary>
		public EmbeddableEditorBase Editor { get; private set; }

		/// <summary>
		/// The owner that hosts the editor.
		/// </summary>
		public EmbeddableEditorOwnerBase Owner { get; private set; }

		/// <summary>
		/// What the owner shows the editor for.
		/// </summary>
		public object OwnerContext { get; private set; }

		#endregion Properties
	}
}
