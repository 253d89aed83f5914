namespace Infragistics.Win
{
	/// <summary>
	/// Implemented by the control that hosts an editor: it gives the editor its values.
	/// </summary>
	public abstract class EmbeddableEditorOwnerBase
	{
		/// <summary>
		/// The value to show for the owner's context.
		/// </summary>
		/// <param name="ownerContext">What the owner shows the editor for.</param>
		public abstract object GetValue(object ownerContext);
	}
}
