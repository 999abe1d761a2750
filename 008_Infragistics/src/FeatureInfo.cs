/*
 * Holds string constants that pair release version labels with the names of features and
 * sub-features added in each release. Each region declares one Version_ constant followed by the
 * names that belong to it. The class has no logic or state, so callers read these values directly,
 * and because they are const their text is compiled into each caller within the assembly.
 */
#region Using directives

using System;
using Infragistics.Shared;

#endregion // Using directives
namespace Infragistics
{
	#region FeatureInfo

	/// <summary>
	/// Internal and static, so it serves only as a container for constants inside this assembly and
	/// can never be instantiated.
	/// </summary>
	internal static class FeatureInfo
	{
		#region 9.2 Version

		/// <summary>
		/// Version labels use major.minor text, such as "9.2" or "10.1". They are strings, so they
		/// compare by text rather than by number.
		/// </summary>
		internal const string Version_9_2 = "9.2";
		internal const string FeatureName_ColumnMovingIndicators = "ColumnMovingIndicators";
		internal const string FeatureName_ControlContainerEditor = "ControlContainerEditor";
		internal const string FeatureName_RowSelectorStateSpecificImages = "RowSelectorStateSpecificImages";
		internal const string FeatureName_UltraTilePanel = "UltraTilePanel";
		internal const string FeatureName_UltraTimeLineView = "UltraTimeLineView";
		internal const string FeatureName_CellActiveAppearance = "CellActiveAppearance";

		#endregion // 9.2 Version

		#region 10.1 Version

		internal const string Version_10_1 = "10.1";
		internal const string FeatureName_AutoSuggestFilterMode= "AutoSuggestFilterMode";
		internal const string FeatureName_UltraGanttView = "UltraGanttView";
		internal const string FeatureName_UltraSplitter = "UltraSplitter";
		internal const string FeatureName_ActivityIndicator = "ActivityIndicator";
		internal const string FeatureName_UltraMessageBox = "UltraMessageBox";

		#endregion // 10.1 Version

		#region 10.2 Version

		internal const string Version_10_2 = "10.2";
		internal const string FeatureName_UltraGanttView_TaskWorkingHourMode = "UltraGanttView_TaskWorkingHourMode";
		internal const string FeatureName_UltraFormManager = "UltraFormManager";
        internal const string FeatureName_RuntimeDialogRestyling = "RuntimeDialogRestyling";
		internal const string FeatureName_TimeSpanEditor = "TimeSpanEditor";
        /// <summary>
        /// Sub-feature names are shorter than feature names. This one holds just "TaskSettings",
        /// with no prefix naming the Gantt view feature it sits under.
        /// </summary>
        internal const string SubFeatureName_UltraGanttView_TaskSettings = "TaskSettings";

		#endregion // 10.2 Version

		#region 10.3 Version

		internal const string Version_10_3 = "10.3";
		internal const string FeatureName_Office2010BackStage = "Office2010BackStage";
		internal const string FeatureName_Editors_WindowsMessages = "Editors_WindowsMessages";
		internal const string FeatureName_Office2010Ribbon = "Office2010Ribbon";

		#endregion // 10.3 Version

		#region 11.1 Version

		internal const string Version_11_1 = "11.1";
		internal const string FeatureName_IGWord = "IGWord";
		internal const string FeatureName_WinGridWordWriter = "WinGridWordWriter";
		internal const string FeatureName_RibbonCustomizaton = "RibbonCustomization";
		internal const string FeatureName_FormattedTextWordWriter = "FormattedTextWordWriter";
		internal const string FeatureName_IGWordDOM = "IGWordDOM";

		#endregion // 11.1 Version

		#region 11.2 Version

		internal const string Version_11_2 = "11.2";
		/// <summary>
		/// Unlike most earlier values, this name contains spaces, so any comparison against it must
		/// use the exact text, spaces included.
		/// </summary>
		internal const string FeatureName_WinGridAsynchronousExporting = "WinGrid Asynchronous Exporting";
		internal const string FeatureName_ExcelAdditions = "ExcelAdditions";
		internal const string FeatureName_GanttViewCustomColumns = "GanttView Custom Columns";
		internal const string FeatureName_ExcelShapesSupport = "ExcelShapesSupport";
		internal const string FeatureName_IGGrammar = "IGGrammar";
		/// <summary>
		/// Its value repeats the parent feature's text with " Sorting" appended, unlike the 10.2
		/// sub-feature name, which leaves out its parent.
		/// </summary>
		internal const string SubFeatureName_GanttViewCustomColumns_Sorting = "GanttView Custom Columns Sorting";

		#endregion // 11.2 Version

	}

	#endregion FeatureInfo
}
