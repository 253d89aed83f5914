using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// A text box whose Appearance gives its colours.
	/// </summary>
	public class UltraTextEditor : TextBox, ISupportInitialize
	{
		private Appearance appearance;

		/// <summary>
		/// The editor's appearance; assigning one applies the colours it sets.
		/// </summary>
		public Appearance Appearance
		{
			get
			{
				return this.appearance;
			}
			set
			{
				this.appearance = value;
				value.ApplyColors(this);
			}
		}

		/// <summary>
		/// The look of the editor.
		/// </summary>
		public EmbeddableElementDisplayStyle DisplayStyle { get; set; }

		/// <summary>
		/// Starts the designer's initialization; nothing to do.
		/// </summary>
		public void BeginInit()
		{
		}

		/// <summary>
		/// Ends the designer's initialization; nothing to do.
		/// </summary>
		public void EndInit()
		{
		}
	}
}
