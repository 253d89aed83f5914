namespace Infragistics.Win
{
	/// <summary>
	/// An editor with buttons to the left and right of its edit area.
	/// </summary>
	public abstract class EmbeddableEditorButtonBase : EmbeddableEditorBase
	{
		/// <summary>
		/// The width of a button whose Width is not set.
		/// </summary>
		public const int DefaultButtonWidth = 16;

		private EditorButtonsCollection buttonsLeft = new EditorButtonsCollection();
		private EditorButtonsCollection buttonsRight = new EditorButtonsCollection();

		/// <summary>
		/// The buttons on the left, from the outer edge inward.
		/// </summary>
		public EditorButtonsCollection ButtonsLeft
		{
			get
			{
				return this.buttonsLeft;
			}
		}

		/// <summary>
		/// The buttons on the right, from the edit area outward.
		/// </summary>
		public EditorButtonsCollection ButtonsRight
		{
			get
			{
				return this.buttonsRight;
			}
		}

		/// <summary>
		/// Whether there are buttons on the left.
		/// </summary>
		public bool HasButtonsLeft
		{
			get
			{
				return this.buttonsLeft.Count > 0;
			}
		}

		/// <summary>
		/// Whether there are buttons on the right.
		/// </summary>
		public bool HasButtonsRight
		{
			get
			{
				return this.buttonsRight.Count > 0;
			}
		}

		/// <summary>
		/// Resolves the width of every button: its Width, or the default width where that is not set.
		/// </summary>
		/// <param name="owner">The owner that hosts the editor.</param>
		/// <param name="ownerContext">What the owner shows the editor for.</param>
		public void CalculateButtonExtent(EmbeddableEditorOwnerBase owner, object ownerContext)
		{
			foreach (EditorButtonsCollection buttons in new EditorButtonsCollection[] { this.buttonsLeft, this.buttonsRight })
			{
				foreach (EditorButtonBase button in buttons)
				{
					button.WidthResolved = button.Width < 0 ? DefaultButtonWidth : button.Width;
				}
			}
		}
	}
}
