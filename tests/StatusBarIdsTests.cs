/*
 * Checks that each listed enum keeps its members in fixed positions: the member count must match,
 * and the i-th name must parse to i. The assembly attribute stops tests from running in parallel
 * across the whole assembly. As a result, tests that assign the static StyleManager.AppStyleSheet
 * never overlap.
 */
using System;
using Infragistics.Win.UltraWinStatusBar;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace LibraryTests
{
	/// <summary>
	/// Part 001: callers store and compare the identifiers by number.
	/// </summary>
	public class StatusBarIdsTests
	{
		[Theory]
		[InlineData(typeof(StatusBarEventIds), "MouseEnterElement MouseLeaveElement BeforeAutoSizePanel AfterAutoSizePanel BeforeDisplayCharacterPositionDialog AfterDisplayCharacterPositionDialog PanelDoubleClick ButtonClick AfterDragResize BeforeDragResize BeforeDragSizeGrip PanelClick")]
		[InlineData(typeof(StatusBarPropertyIds), "Appearance BorderStyle BorderStylePanel Text PanelAppearance ResizeStyle PanelsVisible SizeGripVisible ButtonStyle Panels Panel Width MinWidth ToolTipText Style Control Enabled Visible SizingMode ImageList DateTimeFormat ScaleImages MarqueeStyle Direction ScrollAmount Delay InterPanelSpacing ScaledImageSize ProgressBarInfo CursorPositionFormat CharacterPositionFormat Left Right Top Bottom Padding Key OnText OffText DisplayStyle KeyStateInfo ShowToolTips Index Checked KeyStateToggled Appearances ImageTransparentColor UseMnemonic WrapText FormatInfo MarqueeInfo ViewStyle")]
		[InlineData(typeof(ViewStyle), "Default Office2003 VisualStudio2005 Standard Office2007")]
		public void IdentifiersKeepTheirNumbers(Type enumType, string namesInOrder)
		{
			// Names are split on single spaces. The count check catches an added member even when
			// every listed name still parses to its index, for example Office2007 at index 4.
			string[] names = namesInOrder.Split(' ');
			Assert.Equal(names.Length, Enum.GetValues(enumType).Length);
			for (int i = 0; i < names.Length; i++)
			{
				Assert.Equal(i, (int)Enum.Parse(enumType, names[i]));
			}
		}
	}
}
