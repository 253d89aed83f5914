namespace Infragistics.Win.UltraWinStatusBar
{
	/// <summary>
	/// Identifies event ids that occur on the all controls.
	/// </summary>
	public enum StatusBarEventIds
	{
		/// <summary>
		/// Occurs when the mouse enters an element
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter to the delegate for this event can be cast to a <see cref="Infragistics.Win.UIElementEventArgs"/> instance.</p>
		/// <p class="body">Occurs when the mouse enters an element.</p>
		/// <p class="body">For example, if the mouse enters an element with a ToolTip then you could cast the sender to a 
		/// <see cref="Infragistics.Win.ToolTipItem"/> and according to the <see cref="UIElement.Rect">Element Rectangle</see> you can display a ToolTip balloon underneath the element which describes the element.</p>
		/// </remarks>
		MouseEnterElement,

		/// <summary>
		/// Occurs when the mouse leaves an element
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter to the delegate for this event can be cast to a <see cref="Infragistics.Win.UIElementEventArgs"/> instance.</p>
		/// <p class="body">Occurs when the mouse leaves an element.</p>
		/// </remarks>
		MouseLeaveElement,

		/// <summary>
		/// Occurs before a panel is sized to its contents when <see cref="Infragistics.Win.UltraWinStatusBar.StatusBarPanel.SizingMode"/> is set to <b>AutoSize</b>
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.UltraStatusBar"/> instance.</p>
		/// </remarks>
		BeforeAutoSizePanel,

		/// <summary>
		/// Occurs after a panel is sized to its contents when <see cref="Infragistics.Win.UltraWinStatusBar.StatusBarPanel.SizingMode"/> is set to <b>AutoSize</b>
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.AfterAutoSizePanelEventArgs"/> instance.</p>
		/// <seealso cref="Infragistics.Win.UltraWinStatusBar.AfterAutoSizePanelEventArgs"/>
		/// </remarks>
		AfterAutoSizePanel,
		/// <summary>
		/// Occurs before the Character Map dialog box is displayed for the specified panel. This feature requires ComCtl32 version 6.
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.UltraStatusBar"/> instance.</p>
		/// </remarks>
		BeforeDisplayCharacterPositionDialog,
		/// <summary>
		/// Occurs after the Character Map dialog box is dismissed for the specified panel. This feature requires ComCtl32 version 6.
		/// </summary>
		AfterDisplayCharacterPositionDialog,
		/// <summary>
		/// Occurs when the panel is double-clicked.
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.UltraStatusBar"/> instance.</p>
		/// </remarks>
		PanelDoubleClick,
		/// <summary>
		/// Occurs when the <see cref="Infragistics.Win.UltraWinStatusBar.StatusBarButton"/> is clicked.
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.UltraStatusBar"/> instance.</p>
		/// </remarks>
		ButtonClick,
		/// <summary>
		/// Occurs after the <see cref="Infragistics.Win.UltraWinStatusBar.ResizeStyle"/> is set to DragSize and you have completed resizing a panel. You can reset the minimum size of the panel in this event. 
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.AfterDragResizeEventArgs"/> instance. </p> 
		/// <seealso cref="Infragistics.Win.UltraWinStatusBar.AfterDragResizeEventArgs"/>
		/// </remarks>
		AfterDragResize,
		/// <summary>
		/// Occurs before you initiate sizing a panel. This event can be canceled to stop the resizing.
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.BeforeDragResizeEventArgs"/> instance. </p> 
		/// <seealso cref="Infragistics.Win.UltraWinStatusBar.BeforeDragResizeEventArgs"/> 
		/// </remarks>
		BeforeDragResize,
		/// <summary>
		/// Occurs before the status bar resizes the panels in the parent control at run time.
		/// </summary>
		BeforeDragSizeGrip,
		/// <summary>
		/// Occurs when the panel is clicked.
		/// </summary>
		/// <remarks>
		/// <p class="body">The parameter passed to the delegate for this event is a <see cref="Infragistics.Win.UltraWinStatusBar.UltraStatusBar"/> instance.</p>
		/// </remarks>
		PanelClick		
	}
}
