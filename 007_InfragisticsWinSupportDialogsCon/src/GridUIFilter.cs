/*
 * Makes a grid of nested conditions look as if child rows are boxed under their parents. It does
 * this with a draw filter and a creation filter that work together. The creation filter adds a
 * narrow filler element to the left of each nested row and summary footer, one for each ancestor
 * level. The draw filter gives those fillers and the pre-row areas a left border, and gives
 * expanded condition groups an open-bottomed box. Areas whose parent row is active are filled with
 * the appearance passed to the constructor.
 */
using System.Drawing;

using Infragistics.Win.UltraWinGrid;
using Infragistics.Win.ScrollBar;
using System.Windows.Forms;

namespace Infragistics.Win.SupportDialogs.ConditionalFormatting
{    
	internal class GridUIFilter : IUIElementDrawFilter, 
        IUIElementCreationFilter
	{
        /// <summary>
        /// Merged into a fresh AppearanceData each time an area under the active row is painted.
        /// </summary>
        private AppearanceBase activeAppearance;

        internal GridUIFilter( AppearanceBase activeAppearance )
        { 
            this.activeAppearance = activeAppearance;
        }

		#region IUIElementDrawFilter methods

		public bool DrawElement( DrawPhase drawPhase, ref UIElementDrawParams drawParams )
		{ 
			if ( DrawPhase.AfterDrawElement == drawPhase )
				return true;

			// RowFillerUIElement derives from PreRowAreaUIElement, so fillers added in
			// AfterCreateChildElements take this branch too.
			PreRowAreaUIElement pre = drawParams.Element as PreRowAreaUIElement;
			if ( null != pre )
			{
				UltraGridRow row = pre.Row;
                // A first-level row has no ParentRow, so it is never painted with the active
                // appearance.
                bool isActive = null != row.ParentRow && row.ParentRow.IsActiveRow;
                if ( DrawPhase.BeforeDrawBackColor == drawPhase )
                {
                    // We have an active appearance because the cell has been selected
                    // (which leads us to believe that the LastActiveRow has been set).
                    if ( isActive )
                    {
                        AppearanceData appData = new AppearanceData( );
                        AppearancePropFlags requestedProps = AppearancePropFlags.AllRender;
                        this.activeAppearance.MergeData( ref appData, ref requestedProps );

                        // Paints the element rectangle, clipped to the invalid area; returning
                        // true keeps the grid from painting its own back color over it.
                        drawParams.DrawBackColor( ref appData, drawParams.Element.Rect, drawParams.InvalidRect, true );

                        return true;
                    }
                }
                else if ( DrawPhase.BeforeDrawBorders == drawPhase )
                {
                    // The bottom edge is closed only under a summary row or the filler flagged as
                    // last, so on other rows the left line runs on into the next row.
                    bool drawBottomBorder = row is UltraGridSummaryRow;
					RowFillerUIElement rowFiller = drawParams.Element as RowFillerUIElement;
					if ( rowFiller != null )
						drawBottomBorder |= rowFiller.IsLastRow;

                    if ( drawBottomBorder )
						drawParams.DrawBorders( UIElementBorderStyle.Solid, Border3DSide.Left | Border3DSide.Bottom );
					else
						drawParams.DrawBorders( UIElementBorderStyle.Solid, Border3DSide.Left );

                    return true;
                }

                // Returning false leaves the grid's default drawing in place.
                return false;
			}

			RowCellAreaUIElement cell = drawParams.Element as RowCellAreaUIElement;
			if ( null != cell )
			{
                // ListObject is cast to SuperCondition, so every row here is expected to bind one.
                UltraGridRow row = cell.Row;

				// Only draw an outer race around the multi -condition generator row.
				//
				if (((Infragistics.Win.SupportDialogs.ConditionalFormatting.SuperCondition)row.ListObject).ConditionType ==  ConditionType.ConditionGroup
					&& row.Expanded && row.HasChild())
				{
					Border3DSide sides = ( Border3DSide.Left | Border3DSide.Top | Border3DSide.Right );

					// We don't draw the bottom if the row is expanded (just
					// to splice into the underlying heiracrchy).
					//
					drawParams.DrawBorders( UIElementBorderStyle.Solid, sides );

					return true;
				}
                return false;
			}

            SummaryFooterUIElement summaryElement = drawParams.Element as SummaryFooterUIElement;
            if ( null != summaryElement )
            {
                // The same active test as for pre-row areas, but the parent comes from the
                // footer's row collection.
                bool isActive = null != summaryElement.Rows.ParentRow && summaryElement.Rows.ParentRow.IsActiveRow;
                if ( DrawPhase.BeforeDrawBackColor == drawPhase )
                {
                    // We have an active appearance because the cell has been selected
                    // (which leads us to believe that the LastActiveRow has been set).
                    if ( isActive )
                    {
                        AppearanceData appData = new AppearanceData( );

                        // Preempt appearance characteristics when drawing an active row's
                        // region.
                        AppearancePropFlags requestedProps = AppearancePropFlags.AllRender;

                        // Use our own merged appearance object.
                        // 
                        this.activeAppearance.MergeData( ref appData, ref requestedProps );

                        drawParams.DrawBackColor( ref appData, drawParams.Element.Rect, drawParams.InvalidRect, true );

                        return true;
                    }
                }
                else if ( DrawPhase.BeforeDrawBorders == drawPhase )
                {
					// The footer's left side is drawn by the last filler beside it.
					drawParams.DrawBorders( UIElementBorderStyle.Solid, Border3DSide.Top | Border3DSide.Right | Border3DSide.Bottom );
					return true;
                }
            }

			return false;
		}

		/// <summary>
		/// DrawElement handles only these three element types; every other element is given
		/// AfterDrawElement, which DrawElement returns on at once.
		/// </summary>
		public DrawPhase GetPhasesToFilter( ref UIElementDrawParams drawParams )
		{
            if ( drawParams.Element is PreRowAreaUIElement )
                return DrawPhase.BeforeDrawBackColor | DrawPhase.BeforeDrawBorders;

			if ( drawParams.Element is RowCellAreaUIElement )
				return DrawPhase.BeforeDrawBorders;

            if ( drawParams.Element is SummaryFooterUIElement )
                return DrawPhase.BeforeDrawBackColor | DrawPhase.BeforeDrawBorders;

			return DrawPhase.AfterDrawElement;
		}

		#endregion

		#region IUIElementCreationFilter methods

		public void AfterCreateChildElements( Infragistics.Win.UIElement parent )
		{
			// Draw a border for each of the parent rows.
			if ( parent is RowColRegionIntersectionUIElement )
			{
				foreach ( UIElement child in parent.ChildElements )
				{
					UIElement row = null;
					UltraGridRow gridRow = null;
					bool isLastRow = false;

					if ( child is RowUIElement )
					{
						row = child;
						// For a data row, the walk up the hierarchy starts one level up, at its
						// parent.
						gridRow = (row as RowUIElement).Row.ParentRow;
					}
					else if ( child is SummaryFooterUIElement )
					{
						row = child;
						// For a footer, the walk starts at a row of its own collection, so its own
						// level gets a filler, and only that first filler is marked last.
						gridRow = (row as SummaryFooterUIElement).Rows[ 0 ];
						isLastRow = true;
					}

					if ( null != row )
					{
						Rectangle childRect = row.Rect;

						// The strip runs from the region's left edge to where the child starts;
						// for example, a child at X 54 leaves room for three 18-wide fillers.
						Rectangle fillerRect = new Rectangle( 0, childRect.Y, childRect.X, childRect.Height );

						while ( null != gridRow )
						{
							// Don't add a filler for a 1st level row.
							//
							if ( gridRow.HasParent() )
							{
								RowFillerUIElement rowFiller = new RowFillerUIElement( parent, isLastRow );
								rowFiller.Initialize( gridRow );
								Rectangle adjustedRect = fillerRect;
								// Each filler takes the right end of the remaining strip: tracing
								// X 54, the fillers land at 36, then 18.
								adjustedRect.X = adjustedRect.Right - RowFillerUIElement.DefaultWidth;
								adjustedRect.Width = RowFillerUIElement.DefaultWidth;
								rowFiller.Rect = adjustedRect;
								parent.ChildElements.Add( rowFiller );

								fillerRect.Width -= RowFillerUIElement.DefaultWidth;
								isLastRow = false;
							}

							// First-level ancestors are passed over without using up strip width.
							gridRow = gridRow.ParentRow;
						}
					}
				}
			}
		}

		/// <summary>
		/// Returning true makes the grid skip creating the footer's usual children, leaving it an
		/// empty bordered area.
		/// </summary>
		public bool BeforeCreateChildElements( Infragistics.Win.UIElement parent )
		{
			if ( parent is SummaryFooterUIElement )
				return true;

			return false;
		}

		#endregion
	}

	/// <summary>
	/// A strip standing for one ancestor level beside a nested row or footer.
	/// </summary>
	internal class RowFillerUIElement : PreRowAreaUIElement
	{
		/// <summary>
		/// Width in pixels of each filler slice.
		/// </summary>
		internal const int DefaultWidth		= 18;
		
		/// <summary>
		/// Set only on the filler nearest a summary footer, so DrawElement adds a bottom border to
		/// it.
		/// </summary>
		private bool isLastRow;

		internal RowFillerUIElement( UIElement parent, bool isLastRow ) : base( parent )
		{
			this.isLastRow = isLastRow;
		}

		internal bool IsLastRow
		{
			get
			{
				return this.isLastRow;
			}
		}
	}
}
