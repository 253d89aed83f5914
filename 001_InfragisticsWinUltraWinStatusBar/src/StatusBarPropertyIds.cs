using System;
using System.Drawing.Design;

namespace Infragistics.Win.UltraWinStatusBar
{
	/// <summary>
	/// Identifies property ids
	/// </summary>
	public enum StatusBarPropertyIds
	{
		/// <summary>
		/// Appearance
		/// </summary>
		Appearance,
		/// <summary>
		/// BorderStyle
		/// </summary>
		BorderStyle,
        /// <summary>
        /// BorderStylePanel
        /// </summary>
        BorderStylePanel,
		/// <summary>
		/// Text
		/// </summary>
		Text,
		/// <summary>
		/// PanelAppearance
		/// </summary>
		PanelAppearance,
		/// <summary>
		/// ResizeStyle
		/// </summary>
		ResizeStyle,
		/// <summary>
		/// PanelsVisible
		/// </summary>
		PanelsVisible,
		/// <summary>
		/// SizeGripVisible
		/// </summary>
		SizeGripVisible,
		/// <summary>
		/// ButtonStyle
		/// </summary>
		ButtonStyle,
		/// <summary>
		/// Panels
		/// </summary>
		Panels,
		/// <summary>
		/// Panel
		/// </summary>
		Panel,
		/// <summary>
		/// Width
		/// </summary>
		Width,
		/// <summary>
		/// MinWidth
		/// </summary>
		MinWidth,
		/// <summary>
		/// ToolTipText
		/// </summary>
		ToolTipText,
		/// <summary>
		/// Style
		/// </summary>
		Style,
		/// <summary>
		/// Control
		/// </summary>
		Control,
		/// <summary>
		/// Enabled
		/// </summary>
		Enabled,
		/// <summary>
		/// Visible
		/// </summary>
		Visible,
		/// <summary>
		/// SizingMode
		/// </summary>
		SizingMode,
		/// <summary>
		/// ImageList
		/// </summary>
		ImageList,
		/// <summary>
		/// DateTimeFormat
		/// </summary>
		DateTimeFormat,
		/// <summary>
		/// ScaleImages
		/// </summary>
		ScaleImages,
		/// <summary>
		/// MarqueeStyle
		/// </summary>
		MarqueeStyle,
		/// <summary>
		/// Direction
		/// </summary>
		Direction,
		/// <summary>
		/// ScrollAmount
		/// </summary>
		ScrollAmount,
		/// <summary>
		/// Delay
		/// </summary>
		Delay,
		/// <summary>
		/// InterPanelSpacing
		/// </summary>
		InterPanelSpacing,
		/// <summary>
		/// ScaledImageSize
		/// </summary>
		ScaledImageSize,
		/// <summary>
		/// ProgressBarInfo
		/// </summary>
		ProgressBarInfo,
		/// <summary>
		/// CursorPositionFormat
		/// </summary>
		CursorPositionFormat,
		/// <summary>
		/// CharacterPositionFormat
		/// </summary>
		CharacterPositionFormat,
		/// <summary>
		/// Left
		/// </summary>
		Left,
		/// <summary>
		/// Right
		/// </summary>
		Right,
		/// <summary>
		/// Top
		/// </summary>
		Top,
		/// <summary>
		/// Bottom
		/// </summary>
		Bottom,
		/// <summary>
		/// Padding
		/// </summary>
		Padding,
		/// <summary>
		/// Key
		/// </summary>
		Key,
		/// <summary>
		/// OnText
		/// </summary>
		OnText,
		/// <summary>
		/// OffText
		/// </summary>
		OffText,
		/// <summary>
		/// DisplayStyle
		/// </summary>
		DisplayStyle,
		/// <summary>
		/// KeyStateInfo
		/// </summary>
		KeyStateInfo,
		/// <summary>
		/// ShowToolTips
		/// </summary>
		ShowToolTips,
		/// <summary>
		/// Index
		/// </summary>
		Index,
		/// <summary>
		/// Checked
		/// </summary>
		Checked,
		/// <summary>
		/// KeyStateToggled
		/// </summary>
		KeyStateToggled,
		/// <summary>
		/// Appearances
		/// </summary>
		Appearances,
		/// <summary>
		/// ImageTransparentColor
		/// </summary>
		ImageTransparentColor,
		/// <summary>
		/// UseMnemonic
		/// </summary>
		UseMnemonic,
		/// <summary>
		/// WrapText
		/// </summary>
		WrapText,
		/// <summary>
		/// FormatInfo
		/// </summary>
		FormatInfo,
		/// <summary>
		/// MarqueeInfo
		/// </summary>
		MarqueeInfo,
        /// <summary>
        /// ViewStyle
        /// </summary>
        ViewStyle
	}

}
