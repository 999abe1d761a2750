/*
 * Hosts a dialog that edits a cloned copy of a grid column's value-based appearance as a tree of
 * conditions, and hands the result back only when OK is pressed. The constructor clones the
 * column's ValueBasedAppearance and builds a ConditionManager that this form, the main group
 * control and the row controls share. InitializeUI binds the manager's root list of SuperCondition
 * wrappers to the grid, with one band per nesting level. Each grid row shows its SuperCondition
 * through a ControlContainerEditor that pairs one editing and one rendering ConditionRowControl,
 * both created lazily. Grid events keep activation, expansion, drag and drop, validation and the
 * linked preview text in step with the manager.
 */
#region Using directives

using System;
using System.Text;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using Infragistics.Shared;
using Infragistics.Win.Misc;
using Infragistics.Win.AppStyling;
using Infragistics.Win.UltraWinGrid;
using Infragistics.Win.UltraWinEditors;
using Infragistics.Win.CalcEngine;

#endregion // Using directives

namespace Infragistics.Win.SupportDialogs.ConditionalFormatting
{
    /// <summary>
    /// A form for creating condition value appearance mappings for a UltraGridColumn.
    /// </summary>
    public class ConditionValueAppearanceForm : Form
	{
		#region Data Members

        private Type dataType = typeof( object );

		#region Private

		/// <summary>
		/// Starts as a clone of the column's ValueBasedAppearance, or null when the column has
		/// none, and is replaced by the manager's updated appearance only in okButton_Click.
		/// </summary>
		private ConditionValueAppearance conditionValueAppearance = null;

		// Reference to the UltraGridColumn used in this form.
		private UltraGridColumn associatedGridColumn = null;
		
        /// <summary>
        /// Owns the root condition list, preview updates, validity checks and drag state. It stays
        /// null on the parameterless constructor path and after Dispose, which is why several
        /// handlers test it before use.
        /// </summary>
        private ConditionManager conditionManager = null;

        /// <summary>
        /// Set in the constructor from the column's formula provider. Together with
        /// displayWarningsWhenNoCalcManagerPresent, it decides whether entering edit mode on a
        /// formula condition shows the calc manager tooltip.
        /// </summary>
        private bool isCalcManagerPresent = false;

        /// <summary>
        /// Stays true on the parameterless path; the one-argument constructor passes false through
        /// the two-argument one.
        /// </summary>
        private bool displayWarningsWhenNoCalcManagerPresent = true;

        /// <summary>
        /// Built on first use of the matching properties. Only the editing control carries the add
        /// and delete handlers, and Dispose releases whichever of the three were built.
        /// </summary>
        private ControlContainerEditor conditionControlContainerEditor = null;
        private ConditionRowControl editingConditionRowControl = null;
        private ConditionRowControl renderingConditionRowControl = null;

		// Last window state for the form.
		private FormWindowState lastWindowState = FormWindowState.Normal;

		#endregion // Private

		#region Designer

		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.TableLayoutPanel mainTableLayoutPanel;
		private Infragistics.Win.Misc.UltraLabel previewConditionLabel;
		private Infragistics.Win.Misc.UltraButton cancelButton;
		private Infragistics.Win.Misc.UltraButton okButton;
		private Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel conditionPreviewFormattedLinkLabel;
		private Infragistics.Win.Misc.UltraValidator ultraValidator1;
		private Infragistics.Win.AppStyling.Runtime.InboxControlStyler inboxControlStyler1;
		private Infragistics.Win.UltraWinGrid.UltraGrid ultraGrid1;
		/// <summary>
		/// Holds the root-level ApplyAllMatchingConditions flag that CreateConditionPreviewString
		/// reads, and raises the add-condition and PropertyChanged events handled below.
		/// </summary>
		internal ConditionGroupControl MainConditionGroupControl;

		#endregion // Designer

		#endregion // Data Members

        #region Constructors

        /// <summary>
        /// Initializes a new instance of the ConditionValueAppearanceForm class.
        /// </summary>
        public ConditionValueAppearanceForm()
        {
            // The other two constructors chain here, so all designer controls exist before the
            // manager, the group control and the grid binding are set up.
            this.InitializeComponent();
        }

        /// <summary>
		/// Initializes a new instance of the ConditionValueAppearanceForm class.
		/// </summary>
		/// <param name="column">The UltraGridColumn to be used to create ConditionValueAppearances.</param>
        public ConditionValueAppearanceForm(UltraGridColumn column)
            : this( column, false )
        {
        }

        /// <summary>
        /// Initializes a new instance of the ConditionValueAppearanceForm class.
        /// </summary>
        /// <param name="column">The UltraGridColumn to be used to create ConditionValueAppearances.</param>
        /// <param name="displayWarningsWhenNoCalcManagerPresent">
        ///     Specifies whether to display a warning message when a condition bound to the formula
        ///     suppporting UltraCalcManager is used when the UltraCalcManager is not set up to be used
        ///     in the grid.
        /// </param>
        public ConditionValueAppearanceForm( UltraGridColumn column, bool displayWarningsWhenNoCalcManagerPresent )
            : this()
        {
            this.associatedGridColumn = column;
            this.displayWarningsWhenNoCalcManagerPresent = displayWarningsWhenNoCalcManagerPresent;

            // The manager receives the column, this form and the validator. It must exist before
            // MainConditionGroupControl.Initialize and InitializeUI, which both use it.
            this.conditionManager = new ConditionManager( column, this, this.ultraValidator1,
				displayWarningsWhenNoCalcManagerPresent );

            // Clone the condition value appareance.
            this.conditionValueAppearance = null != column.ValueBasedAppearance
                ? (ConditionValueAppearance)((ICloneable)column.ValueBasedAppearance).Clone() : null;

			// Pass in the condition manager and the rowset to use.
			// 
            this.MainConditionGroupControl.Initialize( this.conditionManager, null );

            // The column's CalcManager is read through its IFormulaProvider interface.
            IFormulaProvider associatedGridColumn = this.associatedGridColumn;
            this.isCalcManagerPresent = null != associatedGridColumn && null != associatedGridColumn.CalcManager;

            // Runs last because it binds the grid to the manager's root list and resets the
            // preview label, so it needs both the manager and the cloned appearance in place.
            this.InitializeUI( );
        }

        #endregion // Constructors

        #region Properties

        #region Public

        /// <summary>
        /// Exposes the condition grid; the preview link handler here searches its Rows to turn a
        /// clicked link into a row.
        /// </summary>
        internal Infragistics.Win.UltraWinGrid.UltraGrid Grid
        {
            get
            {
                return this.ultraGrid1;
            }
        }

		#region CreateConditionPreviewString(...)

		/// <summary>
		/// Builds the preview for the whole tree, joining the root conditions with the main group's
		/// And or Or word. With no grid rows it returns an empty string without walking the list.
		/// </summary>
		internal string CreateConditionPreviewString( )
		{
			if ( this.ultraGrid1.Rows.Count > 0 )
				return CreateConditionPreviewString( this.MainConditionGroupControl.ApplyAllMatchingConditions,
						this.conditionManager.RootConditionList, new StringBuilder( ), "" );
			else
				return string.Empty;
		}

		/// <summary>
		/// Appends each condition in the list to sb, separated by the localized And or Or word
		/// chosen by applyAllMatchingConditions. Conditions are numbered from 1, and each number is
		/// prefixed with parentString. For example, children in the group at position 2 are
		/// numbered 2.1, 2.2 and so on. Returns the builder's full text, not just the part this
		/// call added.
		/// </summary>
		internal string CreateConditionPreviewString( bool applyAllMatchingConditions, BindingList<SuperCondition> superConditions,
			StringBuilder sb, string parentString )
		{
			// A null builder is replaced, so callers may pass null. The recursive calls always
			// pass the same builder, so every part lands in one string.
			if ( null == sb )
				sb = new StringBuilder( );

			string operatorString = applyAllMatchingConditions 
				? SR.GetString( "ConditionalFormatting_LogicalOperator_And" ) 
				: SR.GetString( "ConditionalFormatting_LogicalOperator_Or" );

			int i;

			for ( i = 0; i < superConditions.Count; i++ )
			{
				SuperCondition superCondition = superConditions[i];

				if ( i > 0 )
					sb.Append( string.Format( " {0} ", operatorString ) );

				CreateConditionPreviewString( superCondition, sb, i + 1, false, parentString );
			}

			return sb.ToString( );
		}

		/// <summary>
		/// Appends one condition. In link mode (showConditionDetail false), a leaf becomes a link
		/// whose target is its dotted index. A group becomes a parenthesized list of its children,
		/// or the empty-group text when it has none. In detail mode, an operator condition becomes
		/// the column caption, operator and compare value, and a formula becomes its formula text.
		/// A group in detail mode returns an empty string and appends nothing.
		/// </summary>
		internal string CreateConditionPreviewString( SuperCondition superCondition, StringBuilder sb, 
			int conditionNumber, bool showConditionDetail, string parentString )
		{
			if ( null == sb )
				sb = new StringBuilder( );

			string italicStart = string.Empty;
			string italicEnd = string.Empty;
			string conditionText = string.Empty;
			string isComplement = string.Empty;

			// The dotted index: parentString "2." and number 1 give "2.1". It is both the link
			// target and the visible number, and FindRowAtIndexString parses it back into a row.
			string conditionIndexString = string.Format( "{0}{1}", parentString, conditionNumber );

			// Display a conditions as italic if it's the active row since condition list pops up
			// for that row when you click the link.
			//
			if ( this.ultraGrid1.ActiveRow != null && superCondition == this.ultraGrid1.ActiveRow.ListObject && ! showConditionDetail )
			{
				italicStart = "<i>";
				italicEnd = "</i>";
			}

			if ( showConditionDetail )
			{
				switch ( superCondition.ConditionType )
				{
					case ConditionType.Operator:
						conditionText = string.Format( "{0} {1} {2}", this.associatedGridColumn.Header.Caption, superCondition.ConditionOperator, superCondition.CompareValue );
						break;
					case ConditionType.Formula:
						conditionText = superCondition.Formula;
						break;
					case ConditionType.ConditionGroup:
						return string.Empty;
				}
			}
			else
			{
				conditionText = SR.GetString( "ConditionalFormatting_ConditionPreview_AbbreviationText" );
			}

			// The complement word, followed by a space, goes before the condition text, or before
			// a group's opening parenthesis.
			if ( superCondition.IsComplement )
			{
				isComplement = string.Format( "{0} ", SR.GetString( "ConditionalFormatting_IsComplement_ConditionPreviewText" ) );
			}

			if ( superCondition.ConditionType == ConditionType.ConditionGroup )
			{
				// The italic start goes before the parenthesis and the italic end after the
				// closing one, so an active group is italicized as a whole.
				sb.Append( string.Format( "{0}{1}(", italicStart, isComplement ) );

				BindingList<SuperCondition> childConditions = superCondition.ChildConditions;

				if ( childConditions.Count > 0 )
				{
					// Children are joined by the group's own ApplyAllMatchingConditions rather
					// than the parent's, and are numbered under this condition's index plus a dot.
					CreateConditionPreviewString( superCondition.ApplyAllMatchingConditions, childConditions, 
						sb, conditionIndexString + "." );
				}
				else
				{
					sb.Append( SR.GetString( "ConditionalFormatting_ConditionPreview_EmptyConditionGroupText" ) );
				}

				sb.Append( string.Format( " ){0}", italicEnd ) );
			}
			else
			{
				conditionNumber++;
				
				if ( showConditionDetail )
				{
					sb.Append( conditionText );
				}
				else
                {
                    // The leading space keeps the link apart from whatever precedes it, such as a
                    // group's opening parenthesis.
                    string firstLink = string.Format(" <a href=\"{0}\">", conditionIndexString);
                    string secondLink = "</a>";
                    // For an inactive, non-complement condition 2.1, this yields a link whose
                    // target is 2.1 and whose text is a space, the abbreviation text, a space and
                    // 2.1. When the row is active, italic markers wrap the whole link.
                    sb.Append(string.Format("{0}{1}{2} {3} {4}{5}{6}",
						italicStart, firstLink, isComplement, conditionText, conditionIndexString, secondLink, italicEnd ) );
				}
			}

			return sb.ToString( );
		}

		#endregion // CreateConditionPreviewString(...)

        #endregion // Public

        #region Private

        /// <summary>
        /// Created once on first access, with the delete and add-condition handlers attached.
        /// InitializeLayout reads its Height, so it may be created there before the container
        /// editor exists.
        /// </summary>
        private ConditionRowControl EditingConditionRowControl
        {
            get
            {
                if ( null == this.editingConditionRowControl )
					this.editingConditionRowControl = this.CreateConditionRowControl(true);

                return this.editingConditionRowControl;
            }
        }

        /// <summary>
        /// Created once on first access, with no event handlers; the container editor uses it only
        /// to draw rows that are not being edited.
        /// </summary>
        private ConditionRowControl RenderingConditionRowControl
        {
            get
            {
                if ( null == this.renderingConditionRowControl )
                    this.renderingConditionRowControl = this.CreateConditionRowControl(false);

                return this.renderingConditionRowControl;
            }
        }

        /// <summary>
        /// Both row controls bind through their SuperCondition property, which matches the grid
        /// column named SuperCondition. InitializeRow fills that column with the row's list object.
        /// </summary>
        private ControlContainerEditor ConditionControlContainerEditor
        {
            get
            {
                if ( null == this.conditionControlContainerEditor )
                {
                    this.conditionControlContainerEditor = new ControlContainerEditor();
                    this.conditionControlContainerEditor.EditingControl = this.EditingConditionRowControl;
                    this.conditionControlContainerEditor.EditingControlPropertyName = "SuperCondition";
                    this.conditionControlContainerEditor.RenderingControl = this.RenderingConditionRowControl;
                    this.conditionControlContainerEditor.RenderingControlPropertyName = "SuperCondition";
                    // A click enters edit mode and is also passed on to the editing control, so a
                    // button inside a row responds to the first click.
                    this.conditionControlContainerEditor.EnterEditModeMouseBehavior = EnterEditModeMouseBehavior.EnterEditModeAndClick;
                }

                return this.conditionControlContainerEditor;
            }
        }

		/// <summary>
		/// Gets the condition value appearance object that the form creates and populates.
		/// </summary>
		public ConditionValueAppearance ConditionValueAppearance
		{
			get
			{
				return this.conditionValueAppearance;
			}
		}

		/// <summary>
		/// The grid's active row; its ListObject is the SuperCondition that the add and edit-mode
		/// handlers work on.
		/// </summary>
		internal Infragistics.Win.UltraWinGrid.UltraGridRow ActiveRow
		{
			get
			{
				return this.ultraGrid1.ActiveRow;
			}
		}
		
		#region ConditionPreviewFormattedLinkLabel

		internal Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel ConditionPreviewFormattedLinkLabel
		{
			get
			{
				return this.conditionPreviewFormattedLinkLabel;
			}
			set
			{
				if ( this.conditionPreviewFormattedLinkLabel != value )
				{
					this.conditionPreviewFormattedLinkLabel = value;
				}
			}
		}

		#endregion // ConditionPreviewFormattedLinkLabel

		#endregion // Private

		#endregion // Properties

		#region Methods

		#region Public

		#region Dispose

		/// <summary>
		/// Cleanup runs only when disposing and when components exists. The manager and the lazily
		/// built editor parts are disposed and nulled, so handlers that test conditionManager for
		/// null skip their work afterwards.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if ( disposing && null != this.components )
			{
				if ( null != this.conditionManager )
				{
					this.conditionManager.Dispose( );
					this.conditionManager = null;
				}

				if ( null != this.editingConditionRowControl )
				{
					this.editingConditionRowControl.Dispose( );
					this.editingConditionRowControl = null;
				}

				if ( null != this.renderingConditionRowControl )
				{
					this.renderingConditionRowControl.Dispose( );
					this.renderingConditionRowControl = null;
				}

				if ( null != this.conditionControlContainerEditor )
				{
					this.conditionControlContainerEditor.Dispose( );
					this.conditionControlContainerEditor = null;
				}

				this.components.Dispose( );
			}
			
			base.Dispose( disposing );
		}

		#endregion // Dispose

		#region RefreshButtonEnabledStates

		/// <summary>
		/// Forwarded to the main group control; called here from ultraGrid1_AfterRowActivate.
		/// </summary>
		internal void RefreshButtonEnabledStates( )
		{
			this.MainConditionGroupControl.RefreshButtonEnabledStates( );
		}

		#endregion // RefreshButtonEnabledStates

		#region SetOKButtonStatus

		/// <summary>
		/// Driven by the manager's AreAllConditionsValid after each validation and each deletion.
		/// </summary>
		internal void SetOKButtonStatus( bool status )
		{
			this.okButton.Enabled = status;
		}

		#endregion // SetOKButtonStatus

		#endregion // Public

		#region Private
		
		/// <summary>
		/// Both instances share the manager. Only the editing instance subscribes to the delete and
		/// add-condition events, and the name tells the two apart.
		/// </summary>
		private ConditionRowControl CreateConditionRowControl( bool isEditingControl )
        {
            ConditionRowControl conditionRowControl = new ConditionRowControl(this.conditionManager, isEditingControl);
            conditionRowControl.Name = isEditingControl ? "editingConditionRowControl" : "renderingConditionRowControl";

			if ( isEditingControl )
			{
				conditionRowControl.DeleteButtonClick += 
					new EventHandler( this.conditionRowControl_DeleteButtonClick );
				conditionRowControl.AddNewConditionButtonClick +=
					new EventHandler( this.conditionRowControl_AddNewConditionButtonClick );
			}

            return conditionRowControl;
        }

        /// <summary>
        /// Finds the grid row at the indicated position. indext string should be something like 1.1.2 etc.
        /// </summary>
        /// <param name="conditionIndexString"></param>
        /// <param name="rows"></param>
        /// <returns></returns>
        private UltraGridRow FindRowAtIndexString( string conditionIndexString, RowsCollection rows )
        {
            // Takes the part before the first dot as a 1-based row number, then recurses into that
            // row's first child band with the rest of the string. For "2.1" it picks rows[1], then
            // calls itself with "1" on that row's children and returns their rows[0]. A part that
            // is not a number, a number larger than the row count, or a path through a row without
            // children returns null.
            int firstDotIndex = conditionIndexString.IndexOf( '.' );

            string conditionNumberString = firstDotIndex < 0
                ? conditionIndexString
                : conditionIndexString.Substring( 0, firstDotIndex );

            int conditionNumber = -1;

            if ( int.TryParse( conditionNumberString, out conditionNumber ) )
            {
                if ( conditionNumber <= rows.Count )
                {
                    conditionNumber--; // change to based-0 index

                    UltraGridRow row = rows[ conditionNumber ];

                    if ( firstDotIndex < 0 )
                    {
                        // last string so the whole string is only a number. we found our row
                        return row;
                    }
                    else
                    {
                        if ( row.HasChild( ) )
                        {
                            // Only the first child band of the row is searched for the remaining
                            // index.
                            return this.FindRowAtIndexString( conditionIndexString.Substring( firstDotIndex + 1 ),
                                row.ChildBands[ 0 ].Rows );
                        }
                    }
                }
            }

            return null;
        }
		
		private void InitializeUI( )
		{
			this.cancelButton.Text = SR.GetString( "Button_Cancel" );
			this.okButton.Text = SR.GetString( "Button_OK" );
			this.Text = SR.GetString( "ConditionalFormatting_AddConditionAppearanceMappings" );
            this.previewConditionLabel.Text = SR.GetString("ConditionalFormatting_ConditionValueAppearanceForm_PreviewConditionLabelText");
            // Set the formattedlinklabel's Text to empty to avoid any issues in the next couple of lines
            // while the rows collection is being set up.
            //
            this.conditionPreviewFormattedLinkLabel.Text = string.Empty;

            this.ultraGrid1.UseAppStyling = false;

            // One filter object serves as both draw filter and creation filter, built with the
            // manager's active-row appearance.
            GridUIFilter uiFilter = new GridUIFilter( ConditionManager.ActiveRowAppearance );
            this.ultraGrid1.DrawFilter = uiFilter;
            this.ultraGrid1.CreationFilter = uiFilter;

			// Use this.ConditionValueAppearance so any changes the user makes are not applied to the
			// column until he clicks the Ok button.
			// 
            BindingList<SuperCondition> bindingList = ConditionManager.CreateConditionWrapperList( this.ConditionValueAppearance );

            // Create one empty condition if the list is empty. 
            if (bindingList.Count == 0)
                bindingList.Add(new SuperCondition( null, true ));

            // Max band depth starts at 7 and is raised to the first root condition's GetMaxDepth
            // when that is larger. For example, a first condition nested 9 levels deep raises it
            // to 9.
            int depth = 7;
            
            // Set the max depth of the grid based on the maximum depth of the binding list.
            if (bindingList.Count > 0)
                depth = Math.Max(bindingList[0].GetMaxDepth(), depth);

            this.ultraGrid1.DisplayLayout.MaxBandDepth = depth;

            // With syncing off, the grid's active row is kept separate from the bound list's
            // current position.
            this.ultraGrid1.SyncWithCurrencyManager = false;     
            
            BindingSource bindingSource = new BindingSource(bindingList, null);
            // The grid is bound to this same list, so the root conditions added later through the
            // manager's RootConditionList appear as grid rows.
            this.conditionManager.RootConditionList = bindingList;

            this.ultraGrid1.SetDataBinding( this.conditionManager.RootConditionList, null );

            // All levels are expanded so nested conditions show at once. Activating the first row
            // then raises AfterRowActivate, which produces the first preview.
            this.ultraGrid1.Rows.ExpandAll( true );

            if ( this.ultraGrid1.Rows.Count > 0 )
                this.ultraGrid1.Rows[0].Activate( );

            this.MainConditionGroupControl.AddNewConditionButtonClick += 
                new EventHandler( this.MainConditionGroupControl_AddNewConditionButtonClick );
        }

        /// <summary>
        /// Queued through BeginInvoke from ultraGrid1_SizeChanged. The grid is refreshed first so
        /// its layout matches the new size before the active row is scrolled into view.
        /// </summary>
        private void ScrollActiveRowIntoView( )
        {
            UltraGridRow activeRow = this.ultraGrid1.ActiveRow;

            if ( activeRow != null && this.ultraGrid1.ActiveRowScrollRegion != null )
            {
                // Make sure we don't already need to scroll
                this.ultraGrid1.Refresh();
                
                this.ultraGrid1.ActiveRowScrollRegion.ScrollRowIntoView( activeRow );
            }
        }

        #endregion // Private 

		#region Event Handlers

		#region Events

		#region conditionRowControl_DeleteButtonClick

		/// <summary>
		/// Picks the row to activate before deleting: the previous sibling, else the next sibling,
		/// else the parent. Delete(false) deletes without the grid's confirmation prompt. When
		/// there is no row to activate, AfterRowActivate will not fire, so the preview is updated
		/// directly. The OK button is then enabled only if all remaining conditions are valid.
		/// </summary>
		private void conditionRowControl_DeleteButtonClick( object sender, EventArgs e )
		{
			if ( null != this.conditionManager )
			{
				UltraGridRow activeRow = this.ultraGrid1.ActiveRow;

				if ( null == activeRow )
					return;

				UltraGridRow rowToActivate = null;

				if ( activeRow.HasPrevSibling( false, true ) )
					rowToActivate = activeRow.GetSibling( SiblingRow.Previous, false, false, false );
				else if ( activeRow.HasNextSibling( false, true ) )
					rowToActivate = activeRow.GetSibling( SiblingRow.Next, false, false, false );
				else
					rowToActivate = activeRow.ParentRow;

				activeRow.Delete( false );

				if ( null != rowToActivate )
					rowToActivate.Activate( );
				else
					this.conditionManager.UpdateConditionPreview( );

				this.SetOKButtonStatus( this.conditionManager.AreAllConditionsValid( ) );
			}
		}
		
		#endregion // conditionRowControl_DeleteButtonClick

		#region okButton_Click

		private void okButton_Click(object sender, EventArgs e)
		{
			// Update the condition value appearance first before setting DialogResult to 
			// DialogResult.OK because it results in the form closing.
			// 
			this.conditionManager.UpdateConditionValueAppearance( );

			// Grab the reference to the condition value appearance after it's been updated.
			// 
			this.conditionValueAppearance = this.conditionManager.ConditionValueAppearance;

            this.DialogResult = DialogResult.OK;

			this.conditionManager.Dispose( );

            this.Close( );
        }

        #endregion // okButton_Click

        #region cancelButton_Click

        /// <summary>
        /// The designer gives this button DialogResult.Cancel, so the form returns Cancel and
        /// conditionValueAppearance keeps the clone made in the constructor.
        /// </summary>
        private void cancelButton_Click(object sender, EventArgs e)
        {
            this.conditionManager.Dispose();
            this.Close();
        }

        #endregion // cancelButton_Click

        #region ultraValidator1_Validating

        /// <summary>
        /// Handles the validating and validated method of the ultravalidator to 
        /// show icons in the rowcontrols if there is an error.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void ultraValidator1_Validating( object sender, ValidatingEventArgs e )
        {
            // Walks up from the validated control to the nearest ConditionRowControl ancestor. A
            // control outside any row control only updates the OK button.
            ConditionRowControl conditionRowControl = null;
            Control parentControl = e.Control.Parent;

            while (parentControl != null)
            {
                if (parentControl is ConditionRowControl)
                {
                    conditionRowControl = parentControl as ConditionRowControl;
                    break;
                }
                parentControl = parentControl.Parent;
            }

            if (conditionRowControl != null)
                conditionRowControl.SetValidationStatus( e.IsValid );

            if ( null != this.conditionManager )
                this.SetOKButtonStatus( this.conditionManager.AreAllConditionsValid( ) );
        }

        #endregion // ultraValidator1_Validating

        #region ultraGrid1_DragDrop

        /// <summary>
        /// Ends a drop inside the grid with false. QueryContinueDrag passes true instead when the
        /// drag is cancelled or dropped outside the grid.
        /// </summary>
        private void ultraGrid1_DragDrop(object sender, DragEventArgs e)
        {
            this.conditionManager.DragEnd( false );
        }

        #endregion // ultraGrid1_DragDrop

        #region ultraGrid1_DragOver

        private void ultraGrid1_DragOver(object sender, DragEventArgs e)
        {
            // The drag position is passed to the manager in screen coordinates, and a move is
            // allowed only where DragMove returns true.
            e.Effect = this.conditionManager.DragMove( new Point( e.X, e.Y ) )
                    ? DragDropEffects.Move
                    : DragDropEffects.None;
        }
        #endregion // ultraGrid1_DragOver

        #region ultraGrid1_InitializeLayout

        private void ultraGrid1_InitializeLayout(object sender, InitializeLayoutEventArgs e)
        {
            // Hides every bound column in every band and adds one unbound SuperCondition column
            // edited by the container editor, so each row shows only a condition row control. Root
            // rows are not indented, and each child band is indented by 18. Child bands get a
            // formula summary on that column, shown in a bottom-fixed footer with no caption or
            // spacing. MouseDown treats clicks on that footer as activating the parent row.
            UltraGridLayout layout = e.Layout;
            UltraGridOverride overrides = layout.Override;

            layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn;
			// Set interband spacing to 0.
			// 
			layout.InterBandSpacing = 0;
            layout.ScrollBounds = ScrollBounds.ScrollToLastItem;
            layout.RowConnectorStyle = RowConnectorStyle.None;
            layout.ScrollBounds = ScrollBounds.ScrollToLastItem;
            layout.ScrollStyle = ScrollStyle.Immediate;
            layout.MaxColScrollRegions = 1;
            layout.MaxRowScrollRegions = 1;

            overrides.RowSelectors = DefaultableBoolean.False;
            overrides.ExpansionIndicator = ShowExpansionIndicator.Never;
            overrides.RowSizing = RowSizing.AutoFree;
            overrides.AllowColSizing = AllowColSizing.None;
            overrides.AllowColMoving = AllowColMoving.NotAllowed;
            overrides.AllowRowSummaries = AllowRowSummaries.BasedOnDataType;
            overrides.SummaryDisplayArea = SummaryDisplayAreas.BottomFixed;
            overrides.SummaryFooterCaptionVisible = DefaultableBoolean.False;
            overrides.SummaryFooterSpacingAfter = 0;
            overrides.SummaryFooterSpacingBefore = 0;
            overrides.TipStyleScroll = TipStyle.Hide;
            overrides.ActiveRowAppearance = ConditionManager.ActiveRowAppearance;
			overrides.RowAppearance = ConditionManager.InActiveRowAppearance;

			// Rows are at least as tall as the editing row control, which is created here if it
			// does not exist yet.
			overrides.MinRowHeight = this.EditingConditionRowControl.Height;

            foreach (UltraGridBand band in layout.Bands)
            {
                if (band.Index == 0)
                    band.Indentation = 0;
                else
                // Indentation
                    band.Indentation = 18;

                // Hide all the columns for each band
                foreach (UltraGridColumn column in band.Columns)
                {
                    column.Hidden = true;
                }

                // The Exists check keeps the column from being added twice if the layout is
                // initialized again.
                if (!band.Columns.Exists( "SuperCondition" ))
                {
                    // Create a column so we can stick the control container editor in here.
                    UltraGridColumn containerColumn = band.Columns.Add( "SuperCondition" );
                    containerColumn.DataType = typeof(SuperCondition);
                    containerColumn.Hidden = false;

                    band.Columns["SuperCondition"].Editor = ConditionControlContainerEditor;
                }

                band.ColHeadersVisible = false;

                if (band.Index != 0)
				{
                    band.Summaries.Add( SummaryType.Formula, band.Columns["SuperCondition"] );
				}
            }
        }

        #endregion // ultraGrid1_InitializeLayout

        #region ultraGrid1_InitializeRow

        /// <summary>
        /// On first initialization, the unbound SuperCondition cell receives the row's list object,
        /// which the container editor hands to the row controls. Each row is then auto-sized and
        /// its expansion set from the bound Expanded value. IsRoot becomes true only for rows that
        /// have no parent row.
        /// </summary>
        private void ultraGrid1_InitializeRow(object sender, InitializeRowEventArgs e)
        {
            // Set the supercondition column's value. 
            if (!e.ReInitialize && e.Row.Cells.Exists( "SuperCondition" ) )
                e.Row.Cells["SuperCondition"].Value = (SuperCondition)e.Row.ListObject;

            e.Row.PerformAutoSize();
            e.Row.Expanded = (bool)e.Row.Cells["Expanded"].Value;

            ((SuperCondition)e.Row.ListObject).IsRoot = e.Row.ParentRow == null;
        }

        #endregion // ultraGrid1_InitializeRow

        #region ultraGrid1_QueryContinueDrag

        /// <summary>
        /// Acts only while the manager is dragging. A cancel, or a drop outside the grid, ends the
        /// drag with true. A drop over the grid ends it with false and turns the action into
        /// Cancel. Any other action passes the current mouse position to DragMove.
        /// </summary>
        private void ultraGrid1_QueryContinueDrag(object sender, QueryContinueDragEventArgs e)
        {
            DragAction dragAction = e.Action;

            // The grid's Bounds are in its parent's coordinates, so they are converted to screen
            // coordinates through the parent before testing the mouse position.
            bool isOverMe = this.ultraGrid1.Parent.RectangleToScreen(this.ultraGrid1.Bounds)
                .Contains(Control.MousePosition);


            if (this.conditionManager.IsDragging)
            {
                if (dragAction == DragAction.Cancel || (dragAction == DragAction.Drop && !isOverMe)) // The drag ended.
                {
                    this.conditionManager.DragEnd( true );                    
                }
                else if (dragAction == DragAction.Drop)
                {
                    this.conditionManager.DragEnd( false );
                    e.Action = DragAction.Cancel;
                }
                else
                {
                    this.conditionManager.DragMove( Control.MousePosition );
                }
            }
        }

        #endregion // ultraGrid1_QueryContinueDrag

		#region ultraGrid1_AfterRowActivate

		private void ultraGrid1_AfterRowActivate(object sender, EventArgs e)
		{
			// Mark the display layout element as dirty so the grid will redraw. We need to redraw
			// so the custom drawing will do a repaint to set the colors.
			//
			this.ultraGrid1.DisplayLayout.UIElement.DirtyChildElements( true );

            // CreateConditionPreviewString marks the active row in italics, so the preview is
            // updated on every activation.
            if ( null != this.conditionManager )
                this.conditionManager.UpdateConditionPreview( );

            this.RefreshButtonEnabledStates();
        }

        #endregion // ultraGrid1_AfterRowActivate

        #region ultraGrid1_Enter

        private void ultraGrid1_Enter(object sender, EventArgs e)
        {
            // If we're entering the grid by clicking on it, don't jump into edit mode.
			//
            bool isMouseDown = ((Control.MouseButtons & System.Windows.Forms.MouseButtons.Left) == System.Windows.Forms.MouseButtons.Left);
            if (isMouseDown)
                return;

            UltraGrid grid = (UltraGrid)sender;
            if (grid.Rows.Count == 0)
                return;

            // Initialize the grid by activating the first row
			//
            UltraGridRow activeRow = grid.ActiveRow;
            if (activeRow == null)
                activeRow = grid.Rows[0];

            // Initialize the active cell
			//
            UltraGridCell activeCell = grid.ActiveCell;
            // Activating the SuperCondition cell lets EnterEditMode open the editing row control.
            // When a cell is already active, it is kept as is.
            if (activeCell == null)
                activeRow.Cells["SuperCondition"].Activate();

            // Enter edit mode (TextBoxes populated with text so we can start typing right away)
			//
            grid.PerformAction(UltraGridAction.EnterEditMode, false, false);
        }

        #endregion // ultraGrid1_Enter

        #region MainConditionGroupControl_AddNewConditionButtonClick

        /// <summary>
        /// Appends a new root condition to the bound list, which adds a grid row, then activates
        /// the last row. Activation raises AfterRowActivate, which updates the preview and the
        /// buttons.
        /// </summary>
        private void MainConditionGroupControl_AddNewConditionButtonClick(object sender, EventArgs e)
        {
            if (this.conditionManager != null)
            {
                SuperCondition newCondition = new SuperCondition( null, true );

				this.conditionManager.RootConditionList.Add( newCondition );

				UltraGridRow lastRow = this.ultraGrid1.Rows[ this.ultraGrid1.Rows.Count - 1 ];

                if ( ! lastRow.IsActiveRow )
                    lastRow.Activate( );
            }
        }

        #endregion // MainConditionGroupControl_AddNewConditionButtonClick

        #region MainConditionGroupControl_PropertyChanged

        /// <summary>
        /// Only a change to ApplyAllMatchingConditions affects the preview, since it picks the And
        /// or Or word between root conditions.
        /// </summary>
        private void MainConditionGroupControl_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            switch( e.PropertyName )
            {
                case "ApplyAllMatchingConditions":
                    if ( null != this.conditionManager )
                        this.conditionManager.UpdateConditionPreview( );
                    break;
            }
        }

        #endregion // MainConditionGroupControl_PropertyChanged

        #region conditionRowControl_AddNewConditionButtonClick

        /// <summary>
        /// Adds a child condition under the active row's SuperCondition, so an active row is
        /// required. The preview is updated, but the active row does not change.
        /// </summary>
        private void conditionRowControl_AddNewConditionButtonClick( object sender, EventArgs e )
        {
			SuperCondition activeSuperCondition = this.ultraGrid1.ActiveRow.ListObject as SuperCondition;

            activeSuperCondition.ChildConditions.Add( new SuperCondition() );

            if ( null != this.conditionManager )
                this.conditionManager.UpdateConditionPreview( );
        }

        #endregion // conditionRowControl_AddNewConditionButtonClick

        #region ultraGrid1_AfterEnterEditMode

        /// <summary>
        /// Shows the calc manager tooltip only for a formula condition, when the column has no calc
        /// manager and warnings were requested in the constructor.
        /// </summary>
        private void ultraGrid1_AfterEnterEditMode(object sender, EventArgs e)
        {
			SuperCondition superCondition = this.ultraGrid1.ActiveRow.ListObject as SuperCondition;
			if ( null != superCondition && ConditionType.Formula == superCondition.ConditionType &&
                ! this.isCalcManagerPresent && this.displayWarningsWhenNoCalcManagerPresent )
			{
                this.EditingConditionRowControl.ShowCalcManagerRequiredToolTip();
			}
        }

        #endregion // ultraGrid1_AfterEnterEditMode

        #region ultraGrid1_MouseDown

        /// <summary>
        /// Finds the UI element under the mouse and checks its ancestors. A pre-row area on a row
        /// without a parent changes nothing, and clicks elsewhere in a row leave activation to the
        /// grid.
        /// </summary>
        private void ultraGrid1_MouseDown(object sender, MouseEventArgs e)
        {
            UIElement element = this.ultraGrid1.DisplayLayout.UIElement.ElementFromPoint(e.Location);

			if ( null != element )
			{
				PreRowAreaUIElement preRowAreaElement = 
					element.GetAncestor( typeof( PreRowAreaUIElement ) ) as PreRowAreaUIElement;

				if ( preRowAreaElement != null )
				{
					// Activate the parent row so we continue to get row activated event anyways.
					// 
					if ( preRowAreaElement.Row.HasParent( ) )
						preRowAreaElement.Row.ParentRow.Activate( );
				}
				else
				{
					SummaryFooterUIElement summaryFooterElement = 
						element.GetAncestor( typeof( SummaryFooterUIElement ) ) as SummaryFooterUIElement;

					// If you click on the summary footer element, activate the parent.
					if ( summaryFooterElement != null )
						summaryFooterElement.Rows.ParentRow.Activate( );
				}
			}
        }

        #endregion // ultraGrid1_MouseDown

        #region ultraGrid1_AfterRowExpanded

        /// <summary>
        /// Copies the grid's expansion state back to the condition, where InitializeRow reads it
        /// through the Expanded cell.
        /// </summary>
        private void ultraGrid1_AfterRowExpanded(object sender, RowEventArgs e)
        {
            ((SuperCondition)e.Row.ListObject).Expanded = e.Row.Expanded;
        }

        #endregion // ultraGrid1_AfterRowExpanded

        #region ultraGrid1_SizeChanged

        /// <summary>
        /// Acts only when the window state differs from the last recorded state and the form is not
        /// minimized, for example when it goes from Normal to Maximized. The scroll is queued with
        /// BeginInvoke so it runs after this event returns.
        /// </summary>
        private void ultraGrid1_SizeChanged(object sender, EventArgs e)
        {
            if ( WindowState != FormWindowState.Minimized && WindowState != this.lastWindowState)
            {
                this.ultraGrid1.BeginInvoke(new MethodInvoker(this.ScrollActiveRowIntoView));
                lastWindowState = WindowState;
            }
        }

        #endregion // ultraGrid1_SizeChanged

        #region conditionPreviewFormattedLinkLabel_LinkClicked

        /// <summary>
        /// Stops the label from opening or recording the link, then treats the link target as a
        /// dotted index such as 2.1 and walks the grid rows to it. An index that matches no row is
        /// ignored.
        /// </summary>
        private void conditionPreviewFormattedLinkLabel_LinkClicked(object sender, Infragistics.Win.FormattedLinkLabel.LinkClickedEventArgs e)
        {
            e.AddToVisitedLinks = false;
            e.OpenLink = false;

			// Navigate the condition rows so we get to the appropriate row.
			//
			UltraGridRow row = this.FindRowAtIndexString( e.LinkRef, this.Grid.Rows );

			if ( null != row )
				row.Activate( );
        }

        #endregion // conditionPreviewFormattedLinkLabel_LinkClicked

		#endregion // Events
		#endregion // Event Handlers

		#region Windows Form Designer generated code

		/// <summary>
		/// Places the group control, grid, preview label and link label in a table, with the grid
		/// and the group control spanning three columns. All the grid, validator, button and label
		/// event handlers above are wired here.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ConditionValueAppearanceForm));
			Infragistics.Win.Appearance appearance1 = new Infragistics.Win.Appearance();
			Infragistics.Win.Appearance appearance2 = new Infragistics.Win.Appearance();
			this.mainTableLayoutPanel = new System.Windows.Forms.TableLayoutPanel();
			this.previewConditionLabel = new Infragistics.Win.Misc.UltraLabel();
			this.cancelButton = new Infragistics.Win.Misc.UltraButton();
			this.okButton = new Infragistics.Win.Misc.UltraButton();
			this.conditionPreviewFormattedLinkLabel = new Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel();
			this.ultraGrid1 = new Infragistics.Win.UltraWinGrid.UltraGrid();
			this.MainConditionGroupControl = new ConditionGroupControl();
			this.ultraValidator1 = new Infragistics.Win.Misc.UltraValidator(this.components);
			this.inboxControlStyler1 = new Infragistics.Win.AppStyling.Runtime.InboxControlStyler(this.components);
			this.mainTableLayoutPanel.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.ultraGrid1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.ultraValidator1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.inboxControlStyler1)).BeginInit();
			this.SuspendLayout();
			// 
			// mainTableLayoutPanel
			// 
			resources.ApplyResources(this.mainTableLayoutPanel, "mainTableLayoutPanel");
			this.mainTableLayoutPanel.Controls.Add(this.previewConditionLabel, 1, 3);
			this.mainTableLayoutPanel.Controls.Add(this.cancelButton, 3, 4);
			this.mainTableLayoutPanel.Controls.Add(this.okButton, 2, 4);
			this.mainTableLayoutPanel.Controls.Add(this.conditionPreviewFormattedLinkLabel, 1, 4);
			this.mainTableLayoutPanel.Controls.Add(this.ultraGrid1, 1, 2);
			this.mainTableLayoutPanel.Controls.Add(this.MainConditionGroupControl, 1, 1);
			this.mainTableLayoutPanel.Name = "mainTableLayoutPanel";
			this.inboxControlStyler1.SetStyleSettings(this.mainTableLayoutPanel, new Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.Default));
			// 
			// previewConditionLabel
			// 
			resources.ApplyResources(appearance1.FontData, "appearance1.FontData");
			resources.ApplyResources(appearance1, "appearance1");
			appearance1.ForceApplyResources = "FontData|";
			this.previewConditionLabel.Appearance = appearance1;
			resources.ApplyResources(this.previewConditionLabel, "previewConditionLabel");
			this.previewConditionLabel.MinimumSize = new System.Drawing.Size(140, 23);
			this.previewConditionLabel.Name = "previewConditionLabel";
			// 
			// cancelButton
			// 
			resources.ApplyResources(this.cancelButton, "cancelButton");
			this.cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel;
			this.cancelButton.MinimumSize = new System.Drawing.Size(75, 23);
			this.cancelButton.Name = "cancelButton";
			this.cancelButton.Click += new System.EventHandler(this.cancelButton_Click);
			// 
			// okButton
			// 
			resources.ApplyResources(this.okButton, "okButton");
			this.okButton.DialogResult = System.Windows.Forms.DialogResult.OK;
			this.okButton.MinimumSize = new System.Drawing.Size(75, 23);
			this.okButton.Name = "okButton";
			this.okButton.Click += new System.EventHandler(this.okButton_Click);
			// 
			// conditionPreviewFormattedLinkLabel
			// 
			resources.ApplyResources(this.conditionPreviewFormattedLinkLabel, "conditionPreviewFormattedLinkLabel");
			this.conditionPreviewFormattedLinkLabel.MinimumSize = new System.Drawing.Size(700, 43);
			this.conditionPreviewFormattedLinkLabel.Name = "conditionPreviewFormattedLinkLabel";
			this.conditionPreviewFormattedLinkLabel.TabStop = true;
			this.conditionPreviewFormattedLinkLabel.UnderlineLinks = Infragistics.Win.FormattedLinkLabel.UnderlineLink.WhenHovered;
			this.conditionPreviewFormattedLinkLabel.LinkClicked += new Infragistics.Win.FormattedLinkLabel.LinkClickedEventHandler(this.conditionPreviewFormattedLinkLabel_LinkClicked);
			// 
			// ultraGrid1
			// 
			this.ultraGrid1.AllowDrop = true;
			this.mainTableLayoutPanel.SetColumnSpan(this.ultraGrid1, 3);
			appearance2.BackColor = System.Drawing.SystemColors.Window;
			appearance2.BorderColor = System.Drawing.SystemColors.ActiveBorder;
			appearance2.ForeColor = System.Drawing.SystemColors.WindowText;
			resources.ApplyResources(appearance2.FontData, "appearance2.FontData");
			resources.ApplyResources(appearance2, "appearance2");
			appearance2.ForceApplyResources = "FontData|";
			this.ultraGrid1.DisplayLayout.Appearance = appearance2;
			this.ultraGrid1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid;
			resources.ApplyResources(this.ultraGrid1, "ultraGrid1");
			this.ultraGrid1.Name = "ultraGrid1";
			this.ultraGrid1.InitializeLayout += new Infragistics.Win.UltraWinGrid.InitializeLayoutEventHandler(this.ultraGrid1_InitializeLayout);
			this.ultraGrid1.InitializeRow += new Infragistics.Win.UltraWinGrid.InitializeRowEventHandler(this.ultraGrid1_InitializeRow);
			this.ultraGrid1.AfterEnterEditMode += new System.EventHandler(this.ultraGrid1_AfterEnterEditMode);
			this.ultraGrid1.AfterRowActivate += new System.EventHandler(this.ultraGrid1_AfterRowActivate);
			this.ultraGrid1.AfterRowExpanded += new Infragistics.Win.UltraWinGrid.RowEventHandler(this.ultraGrid1_AfterRowExpanded);
			this.ultraGrid1.SizeChanged += new System.EventHandler(this.ultraGrid1_SizeChanged);
			this.ultraGrid1.DragDrop += new System.Windows.Forms.DragEventHandler(this.ultraGrid1_DragDrop);
			this.ultraGrid1.DragOver += new System.Windows.Forms.DragEventHandler(this.ultraGrid1_DragOver);
			this.ultraGrid1.QueryContinueDrag += new System.Windows.Forms.QueryContinueDragEventHandler(this.ultraGrid1_QueryContinueDrag);
			this.ultraGrid1.Enter += new System.EventHandler(this.ultraGrid1_Enter);
			this.ultraGrid1.MouseDown += new System.Windows.Forms.MouseEventHandler(this.ultraGrid1_MouseDown);
			// 
			// MainConditionGroupControl
			// 
			resources.ApplyResources(this.MainConditionGroupControl, "MainConditionGroupControl");
			this.MainConditionGroupControl.BackColor = System.Drawing.Color.Transparent;
			this.mainTableLayoutPanel.SetColumnSpan(this.MainConditionGroupControl, 3);
			this.MainConditionGroupControl.Name = "MainConditionGroupControl";
			this.MainConditionGroupControl.PropertyChanged += new System.ComponentModel.PropertyChangedEventHandler(this.MainConditionGroupControl_PropertyChanged);
			// 
			// ultraValidator1
			// 
			this.ultraValidator1.Validating += new Infragistics.Win.Misc.ValidatingHandler(this.ultraValidator1_Validating);
			// 
			// ConditionValueAppearanceForm
			// 
			this.AcceptButton = this.okButton;
			resources.ApplyResources(this, "$this");
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.SystemColors.Window;
			this.CancelButton = this.cancelButton;
			this.Controls.Add(this.mainTableLayoutPanel);
			this.Name = "ConditionValueAppearanceForm";
			this.inboxControlStyler1.SetStyleSettings(this, new Infragistics.Win.AppStyling.Runtime.InboxControlStyleSettings(Infragistics.Win.DefaultableBoolean.Default));
			this.mainTableLayoutPanel.ResumeLayout(false);
			this.mainTableLayoutPanel.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.ultraGrid1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.ultraValidator1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.inboxControlStyler1)).EndInit();
			this.ResumeLayout(false);
		}

		#endregion // Windows Form Designer generated code

		#endregion // Methods
	}
}
