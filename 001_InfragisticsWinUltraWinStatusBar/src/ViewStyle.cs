namespace Infragistics.Win.UltraWinStatusBar
{
    /// <summary>
    /// Identifies whether how the status bars look should match the look of the container.
    /// </summary>
    public enum ViewStyle
    {
        /// <summary>
        /// Use Office2007 view style if Appearance is set to Office2007. Otherwise, the view style of the form that owns the control is used.
        /// </summary>
        Default,

        /// <summary>
        /// Uses the Office2003 view style to display buttons and other elements.
        /// </summary>
        Office2003,

        /// <summary>
        /// Uses the VisualStudio2005 view style to display buttons and other elements.
        /// </summary>
        VisualStudio2005,

        /// <summary>
        /// Uses the standard Windows components to display buttons and other elements.
        /// </summary>
        Standard,

        /// <summary>
        /// Uses the Office2007 view style to display buttons and other elements.
        /// </summary>
        Office2007,
  
    }

}
