using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;

namespace Infragistics.Win.Ink
{
	#region CommandButtonFontSize Enumeration

    /// <summary>
    /// Chooses between the two font sizes a command button can use. The values start at zero, so a
    /// default-initialized field is Small.
    /// </summary>
    internal enum CommandButtonFontSize
    {
		Small = 0,

		Large = 1
    }

	#endregion // CommandButtonFontSize Enumeration

	#region CommandButtonRole Enumeration

    /// <summary>
    /// PerformAction runs a command directly, while SimulateKey makes the button act as a key
    /// press.
    /// </summary>
    internal enum CommandButtonRole
    {
		PerformAction = 0,

		SimulateKey = 1
    }

	#endregion // CommandButtonRole Enumeration

	#region EditingMode Enumeration

	/// <summary>
	/// Decides whether recognized characters fill the input squares automatically or only when the
	/// user moves to the next square.
	/// </summary>
	internal enum EditingMode
	{
		/// <summary>
		/// When specified as the editing mode, the ink control for text area will automatically
		/// keep assigning characters to input squares as them being written.
		/// </summary>
		FreeForm = 0,
		/// <summary>
		/// When EditingMode is specified as Boxed, the input squares must be disabled. As characters
		/// are written, the ink control for the text area will continue displaying as inking them.
		/// When the end users taps inside the next square or invokes the next input square command,
		/// then the previous square content is converted to text and the current square becomes the
		/// active input square. Then the newly entered ink is no longer being displayed to the end user.
		/// </summary>
		Boxed = 1
	}

	#endregion // EditingMode Enumeration

	#region InputMode Enumeration

	/// <summary>
	/// Specifies the active instrumentation mode.
	/// </summary>
	public enum InputMode
	{
		/// <summary>
		/// Values are explicit, so code that stores or compares the numbers keeps working if
		/// members are reordered.
		/// </summary>
		Ink = 0,
		Keyboard = 1
	}

	#endregion // InputMode Enumeration

	#region PropertyIds Enumeration

	/// <summary>
	/// Property Ids
	/// </summary>
	public enum PropertyIds
	{
		/// <summary>
		/// Appearance
		/// </summary>
		Appearance = 1,
		/// <summary>
		/// Appearances
		/// </summary>
		Appearances = 2,
		/// <summary>
		/// InputMode
		/// </summary>
		InputMode = 3,
		/// <summary>
		/// InputModeSelectable
		/// </summary>
		InputModeSelectable = 4,
		/// <summary>
		/// ShowGesturePanel
		/// </summary>
		ShowGesturePanel = 5,
		/// <summary>
		/// GesturePanelAppearance
		/// </summary>
		GesturePanelAppearance = 6,
		/// <summary>
		/// InkAreaAppearance
		/// </summary>
		InkAreaAppearance = 7,
		/// <summary>
		/// TextAreaAppearance
		/// </summary>
		TextAreaAppearance = 8,
		/// <summary>
		/// TextRecognitionDelay
		/// </summary>
		TextRecognitionDelay = 9,
		/// <summary>
		/// PenThickness
		/// </summary>
		PenThickness = 10,
		/// <summary>
		/// PenPressureIgnored
		/// </summary>
		PenPressureIgnored = 11,
		/// <summary>
		/// MaskCharacterAppearance
		/// </summary>
		MaskCharacterAppearance = 12,
		/// <summary>
		/// Values are explicit and must stay unique, since each member identifies one property. Add
		/// new properties after ShowInkButton with the next number, 16.
		/// </summary>
		ActiveMaskCharacterAppearance = 13,
		/// <summary>
		/// InvalidMaskCharacterAppearance
		/// </summary>
		InvalidMaskCharacterAppearance = 14,

		/// <summary>
		/// Specifies if the UI command button to show the ink is displayed.
		/// </summary>
		ShowInkButton = 15
	}
	#endregion // PropertyIds Enumeration

	#region SegmentType Enumeration

	/// <summary>
	/// Tells apart text runs and space runs when the input is split into segments.
	/// </summary>
	internal enum SegmentType
	{
		/// <summary>
		/// Used for text.
		/// </summary>
		Text = 0,
		/// <summary>
		/// Used for spaces.
		/// </summary>
		Space = 1
	}

	#endregion // SegmentType Enumeration

	#region UltraInkProviderEventGroups Enumeration

	/// <summary>
	/// Event groups to aid developers in
	/// verifying if all events in a specific group has been handled
	/// </summary>
	public enum UltraInkProviderEventGroups
	{
		/// <summary>
		/// All Events
		/// </summary>
		AllEvents = 0,

		/// <summary>
		/// BeforeEvents
		/// </summary>
		BeforeEvents = 1,

		/// <summary>
		/// AfterEvents
		/// </summary>
		AfterEvents = 2
	}

	#endregion // UltraInkProviderEventGroups Enumeration

	#region UltraInkProviderEventIds Enumeration

	/// <summary>
	/// Identifies events provided by the UltraInkProvider
	/// </summary>
	public enum UltraInkProviderEventIds
	{
		/// <summary>
		/// MouseEnterElement
		/// </summary>
		MouseEnterElement,

		/// <summary>
		/// MouseLeaveElement
		/// </summary>
		MouseLeaveElement,

		/// <summary>
		/// Raised before the pen input panel opens; handled through
		/// PenInputPanelDroppingDownEventHandler.
		/// </summary>
		PenInputPanelDroppingDown,

		/// <summary>
		/// Raised after the pen input panel has closed; handled through
		/// PenInputPanelClosedUpEventHandler. It must stay the last member, because LastEventId is
		/// set equal to it.
		/// </summary>
		PenInputPanelClosedUp,

		/// <summary>
		/// Included for the purpose of automation
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Never )]
		LastEventId = PenInputPanelClosedUp
	}

	#endregion // UltraInkProviderEventIds Enumeration

	#region Delegates

	#region PenInputPanelClosedUpEventHandler Delegate

	/// <summary>
	/// Matches the signature of the PenInputPanelClosedUp event.
	/// </summary>
	public delegate void PenInputPanelClosedUpEventHandler( object sender, PenInputPanelClosedUpEventArgs e );

	#endregion // PenInputPanelClosedUpEventHandler Delegate

	#region PenInputPanelDroppingDownEventHandler Delegate

	/// <summary>
	/// Matches the signature of the PenInputPanelDroppingDown event.
	/// </summary>
	public delegate void PenInputPanelDroppingDownEventHandler( object sender, PenInputPanelDroppingDownEventArgs e );

	#endregion // PenInputPanelDroppingDownEventHandler Delegate

	#endregion // Delegates
}
