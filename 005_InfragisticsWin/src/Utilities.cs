using System;
using System.Drawing;

namespace Infragistics.Win
{
	/// <summary>
	/// Layout helpers.
	/// </summary>
	public static class Utilities
	{
		/// <summary>
		/// Takes the button's width (at most what is left) off the left or right of the work rect
		/// and returns the button's rect.
		/// </summary>
		/// <param name="workRect">The rect left for the editor; reduced by the button.</param>
		/// <param name="isLeft">Whether the button goes on the left.</param>
		/// <param name="width">The button's width.</param>
		public static Rectangle CalculateButtonRect(ref Rectangle workRect, bool isLeft, int width)
		{
			int buttonWidth = Math.Min(width, workRect.Width);
			Rectangle buttonRect = new Rectangle(isLeft ? workRect.Left : workRect.Right - buttonWidth, workRect.Top, buttonWidth, workRect.Height);
			if (isLeft)
			{
				workRect.X += buttonWidth;
			}
			workRect.Width -= buttonWidth;
			return buttonRect;
		}
	}
}
