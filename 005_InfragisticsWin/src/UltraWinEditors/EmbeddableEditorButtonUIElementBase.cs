#region Using directives

using System.Collections;
using System.Drawing;

using Infragistics.Shared;


using Infragistics.Win;
using Infragistics.Win.UltraWinEditors;


#endregion // Using directives

namespace Infragistics.Win.UltraWinEditors
{
	#region EmbeddableEditorButtonUIElement









	/// <summary>
	/// Base class from which embeddable editor button elements derive.
	/// </summary>
	public abstract class EmbeddableEditorButtonUIElementBase : EmbeddableUIElementBase
	{
		#region Constructor
        
		protected EmbeddableEditorButtonUIElementBase(  
			UIElement parentElement, 
			EmbeddableEditorOwnerBase owner,
            EmbeddableEditorBase editor,
            object ownerContext,
			bool includeEditElements, 
			bool reserveSpaceForEditElements, 
			bool drawOuterBorders, 
			bool isToolTip) 
            :
			base( 
                parentElement, 
                owner,
                editor,
                ownerContext,
                includeEditElements, 
				reserveSpaceForEditElements, 
				drawOuterBorders,
				isToolTip)
		{		
		}

		#endregion Constructor

		#region CreateButtonElements

		/// <summary>
		/// Creates element(s) for drawing buttons to the left and/or right of the editor element
		/// </summary>
		/// <param name="workRect">Working rectangle that bounds the editor element. This rectangle will be reduced by the width of any buttons left and/or right</param>
		/// <param name="addButtonElements">Indicates whether button elements should be added to the primary child elements. If false, only the work rect is adjusted to accommodate the left and right button extents. This is used in the measurement pass</param>
		/// <param name="displayStyle">The current display style of the editor</param>
		/// <param name="clientRect">The client rect of the elements parent</param>
		/// <param name="oldElements">The collection of elements to be reconciled with new elements created by this method. If in the previous UI pass any elements were created and are still needed reference to the existing element is passed in.</param>
		/// <returns>A collection of new elements created to represent the left and/or right buttons</returns>
        protected virtual ICollection CreateButtonElements(
            ref Rectangle workRect,
            bool addButtonElements,
            EmbeddableElementDisplayStyle displayStyle,
            Rectangle clientRect,
            UIElementsCollection oldElements)
		{
			// First check for <null> reference, and make sure we can actually render
			//
            EmbeddableEditorButtonBase buttonEditor = this.Editor as EmbeddableEditorButtonBase;
            
			// An empty work rect, a non-button editor or no buttons on either side returns null,
			// so callers must treat null as "no buttons".
			if (	buttonEditor != null 
                && (workRect.Width > 0 && workRect.Height > 0)
				&& 
                (	buttonEditor.HasButtonsLeft || buttonEditor.HasButtonsRight))
			{
				// Holds all the elements
				ArrayList buttons = null;

				// Ask the editor to compute the extents of the left and right buttons. This is done in one shared routine 
				// to guarantee consistency. A buttons extent is cached as well to prevent the extra call to the owner to get them all 
				// over again 
				//
                buttonEditor.CalculateButtonExtent(this.Owner, this.OwnerContext);

				// Two passes over one shared work rect: the right buttons are placed first (i ==
				// 0), then the left, so right buttons get space before the left ones when the edit
				// area is narrow.
				for (int i=0; i<2; i++)
				{
					// The flag is true on the second pass, so the collection read first is
					// ButtonsRight.
					bool isLeftButtonArray = i == 1;

					// Get the right EditorButton array
					//
                    EditorButtonsCollection sideButtons = isLeftButtonArray ? buttonEditor.ButtonsLeft : buttonEditor.ButtonsRight;

                    // Emptiness is checked before start is computed, since start would be -1 for
                    // an empty right collection.
                    if (sideButtons.Count > 0)
					{
						// Start right to left, order depends on whether we are using the left or right buttons
						//
						int start  = isLeftButtonArray ? 0 : sideButtons.Count - 1;

						// Loop right to left, or left to right depends on whether we are using the left or right buttons arrays
						//
						int end		= isLeftButtonArray ? sideButtons.Count : -1;
						// The loop stops at end, not at a bound check, so end is one step past the
						// last index in the walking direction.
						int increment = isLeftButtonArray ? 1 : -1;

						// Right buttons run from the last index down to 0 and left buttons from 0
						// up, so each side is filled from the outer edge inward and the last
						// button of a side lands nearest the edit area.
						for (int k = start; k != end; k += increment) 
						{
							// Keep a local reference to the button
							//
                            EditorButtonBase button = sideButtons[k];

							// Only process visible buttons
							//
							if (button.Visible)
							{
								// A visible button with a zero or negative width takes no space
								// and gets no element.
								int buttonWidth = button.WidthResolved;

								// We have to make sure the widths are non-zero to fill
								// their area
								//
								if (buttonWidth > 0)
								{

									// Calculate the bounds of the button
									//
									Rectangle buttonBounds = Utilities.CalculateButtonRect(ref workRect, isLeftButtonArray, buttonWidth);

									// create	element only if addButtonElements is <true>. This is set to true 
									//			normally and false only during measurement passes
									//
									if (addButtonElements)
									{
										// Try to find an element in the old element list that has not been repositioned that we can use as a 
										// basis to re-create this UIElement
										//
                                        UIElement existingButtonElement = null;
										
										// If passed the oldElements collection check to see if any elements are in it with a 
										// button type and not already positioned. 
										//
										if (oldElements != null)
										{
											// Passing the button as context and true lets an
											// element from the previous pass be reused only if it
											// matches this button and has not been claimed yet;
											// with no old elements a fresh one is created.
											existingButtonElement = UIElement.ExtractExistingElement(oldElements, button.UIElementType, true, button);
										}

										// Try to get an instance
										//
                                        UIElement buttonElement = button.CreateUIElement(existingButtonElement, this); 
									
										// if we have a new child button element then position it
										//
										if (buttonElement != null)
										{
											// The rect is taken out of workRect even when
											// addButtonElements is false, so the measurement pass
											// shrinks the edit area exactly as the layout pass
											// does.
											buttonElement.Rect = buttonBounds; 
                                            
											// If we did not exist before then we have to add ourselves to the list
											//
											if (buttons == null)
											{
												// Start with room for 8 child buttons
												//
												buttons = new ArrayList(8);
											}

											// Add the new button element
											//
											buttons.Add(buttonElement); 
                                    
										}
									}

									// Break out as soon as we are out of room to paint the buttons
									//
									if (workRect.Width <= 0 || workRect.Height <= 0)
										break;
		
								}
							}
						}

						// If we are at the limit then get out
						//
						if (workRect.Width <= 0 || workRect.Height <= 0)
							return buttons;
					}
				}

				// Buttons stays null when no element was created, for example in the measurement
				// pass, so null does not mean no space was taken.
				return buttons;
			}
            
			// return <null>
			return null;
		}		
		
		#endregion	// CreateButtonElements
    }
	#endregion	// EmbeddableEditorButtonUIElement
}
