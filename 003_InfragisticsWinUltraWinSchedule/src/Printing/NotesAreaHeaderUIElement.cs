using System.Windows.Forms;

namespace Infragistics.Win.UltraWinSchedule.Printing
{
    /// <summary>
    /// UIElement for the NotesArea header. Every printed note section will have its own (just like other controls' Headers).
    /// </summary>
    public class NotesAreaHeaderUIElement : TextUIElement
    {
        /// <summary>
        /// Height, in pixels, of the single bottom border line; it must agree with the one-pixel
        /// solid bottom edge returned by BorderStyle and BorderSides.
        /// </summary>
        internal const int NotesAreaHeaderBorderHeight = 1;
		
		/// <summary>
		/// Initializes a new instance of the <see cref="NotesAreaHeaderUIElement"/> class.
		/// </summary>
		/// <param name="parent">The UIElement which will be the parent of the newly crated UIElement.</param>
		/// <param name="text">The initial text displayed in the UIElement.</param>
		public NotesAreaHeaderUIElement(UIElement parent, string text) : base( parent, text )
		{
		}

		#region InitAppearance

		/// <summary>
		/// Resolves the notes area header appearance from the print document.
		/// </summary>
		protected override void InitAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			// The element can be hosted by a control other than the print control; in that case no
			// notes header appearance is resolved and the incoming appearance is left unchanged.
			UltraSchedulePrintControl printControl = this.Control as UltraSchedulePrintControl;
			if (null != printControl)
				printControl.PrintDocument.ResolveNotesAreaHeaderAppearance(ref appearance, ref requestedProps);
		}
		#endregion //InitAppearance

		/// <summary>
		/// Intialize the border properties
		/// </summary>
		public override UIElementBorderStyle BorderStyle
		{
			get
			{
                return UIElementBorderStyle.Solid;
			}
		}
		/// <summary>
		/// Border sides.
		/// </summary>
		public override System.Windows.Forms.Border3DSide BorderSides
		{
			get
			{
				// Only the bottom edge is drawn, which separates the header from the notes below
				// it.
				return System.Windows.Forms.Border3DSide.Bottom;
			}
		}
		

		/// <summary>
		/// Returns true;
		/// </summary>
		protected override bool DrawsBackColor
		{
			get
			{
				// The element paints its own background with the resolved back color.
				return true;
			}
		}
	}
}
