' Reconfigures one UltraChart control, handed in at construction, as a column, bar, line or pie
' chart and renders it to an image. Each GetReport_* method follows the same path: it sizes the
' chart, binds a DataTable or DataView, excludes every column and then includes only the requested
' ones, sets label format strings, and runs a type-specific style routine plus the shared
' DefaultProperties_Chart_R_E_S_T. It then returns a clone of the rendered image. SetChart_COLUMN
' does the same binding and styling but neither sizes the chart nor returns an image. Every call
' changes the same control, so any property one call sets and the next call does not overwrite
' stays in effect. The style routines show their exceptions in a message box instead of passing
' them to the caller.
Imports System.Data
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.Win.UltraWinChart

''' <summary>
''' SVE na jedan izmjenim properties:
''' Redefiniraj chart, PA CE biti sve dobro :)
''' </summary>
''' <remarks></remarks>
Public Class cls_CHART

    ''' <summary>
    ''' The only state in the class. Every method reads and changes this one control, so settings
    ''' from a previous chart stay on it until overwritten.
    ''' </summary>
    Private MyUltraChart As UltraChart


    ''' <summary>
    ''' Keeps a reference to the caller's control rather than a copy, so everything done later is
    ''' visible on that control.
    ''' </summary>
    Public Sub New(ByRef oChart As UltraChart)

        MyUltraChart = oChart
    End Sub

    ''' <summary>
    ''' UZIMA KLON VEC IZGENERIRANE SLIKE IZ CHARTA, bolje odabirati radije GetReport!
    ''' </summary>
    ''' <returns>Image</returns>
    ''' <remarks></remarks>
    Public Function GetReportImage() As Image
        ' Stays Nothing if reading the image or cloning it throws, because the exception is
        ' swallowed; callers must check for Nothing.
        Dim oImage As Image = Nothing
        Try
            ' The clone is a separate Image, so reconfiguring and re-rendering the chart later
            ' does not alter what was returned.
            oImage = CType(MyUltraChart.Image.Clone(), Image)
        Catch ex As Exception
        End Try
        Return oImage
    End Function

    '----------------------------------------------GENERALNE FUNKCIJE----------------------------------------------------------------
#Region "Priprema podataka"


    ''' <summary>
    ''' The format arguments are spliced into the label tokens: sFormatY "###,0.00" becomes
    ''' "&lt;DATA_VALUE:###,0.00&gt;". There is no Try block, so binding errors reach the caller;
    ''' otherwise the result is always True. Whatever ChartType is passed, the column styling
    ''' routine is still applied.
    ''' </summary>
    Public Function SetChart_COLUMN(ByVal inDTV As DataView, ByVal NameColumn As String, ByVal ValueColumn As String, sFormatX As String, sFormatY As String, Optional ByVal ChartType As Infragistics.UltraChart.Shared.Styles.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.ColumnChart) As Boolean

        MyUltraChart.ChartType = ChartType
        MyUltraChart.DataSource = inDTV
        MyUltraChart.DataBind()
        Dim iStep As Integer

        ' Columns are taken from the view's underlying table, which has the same columns as the
        ' view. After this loop and the next two calls, only NameColumn and ValueColumn are
        ' included in the chart data.
        For iStep = 0 To inDTV.Table.Columns.Count - 1
            MyUltraChart.Data.IncludeColumn(inDTV.Table.Columns(iStep).ColumnName, False)
        Next

        MyUltraChart.Data.IncludeColumn(NameColumn, True)
        MyUltraChart.Data.IncludeColumn(ValueColumn, True)

        ' No row-label column is used, so X-axis text comes from series labels, formatted by the
        ' token set below.
        MyUltraChart.Data.UseRowLabelsColumn = False

        MyUltraChart.Axis.X.Labels.SeriesLabels.Format = Infragistics.UltraChart.Shared.Styles.AxisSeriesLabelFormat.SeriesLabel
        ' For example, sFormatX "dd.MM" gives "<SERIES_LABEL:dd.MM>".
        MyUltraChart.Axis.X.Labels.ItemFormatString = "<SERIES_LABEL:" + sFormatX + ">"

        MyUltraChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:" + sFormatY + ">"
        ' Removes any per-item chart text left on the reused control by earlier calls.
        MyUltraChart.ColumnChart.ChartText.Clear()

        ' The two routines set disjoint properties (colours, axes and legend versus scroll scales,
        ' titles and background), so their order here does not change the result.
        DefaultProperties_Chart_COLUMN()
        DefaultProperties_Chart_R_E_S_T()

        Return True
    End Function

#End Region

#Region "Default properties"

    ''' <summary>
    ''' Same data setup as SetChart_COLUMN, but for a DataTable and with fixed formats. Values get
    ''' the base currency code appended. Under a culture with comma grouping and a decimal point,
    ''' 1234.5 is shown as "1,234.50" followed by that code. Exceptions propagate, unlike
    ''' GetReportImage.
    ''' </summary>
    Public Function GetReport_COLUMN(ByVal ImgWidth As Integer, ByVal ImgHeigth As Integer, ByVal inDTable As DataTable, ByVal NameColumn As String, ByVal ValueColumn As String) As Image

        ' Set before rendering so the image cloned at the end has the requested pixel size.
        MyUltraChart.Width = ImgWidth
        MyUltraChart.Height = ImgHeigth

        MyUltraChart.ChartType = ChartType.ColumnChart
        MyUltraChart.DataSource = inDTable
        MyUltraChart.DataBind()

        Dim iStep As Integer

        For iStep = 0 To inDTable.Columns.Count - 1
            MyUltraChart.Data.IncludeColumn(inDTable.Columns(iStep).ColumnName, False)
        Next

        MyUltraChart.Data.IncludeColumn(NameColumn, True)
        MyUltraChart.Data.IncludeColumn(ValueColumn, True)

        MyUltraChart.Data.UseRowLabelsColumn = False

        MyUltraChart.Axis.X.Labels.SeriesLabels.Format = Infragistics.UltraChart.Shared.Styles.AxisSeriesLabelFormat.SeriesLabel
        MyUltraChart.Axis.X.Labels.ItemFormatString = "<SERIES_LABEL>"

        MyUltraChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:###,0.00> " + G_Postavke_DB.BASE_VALUTA_ISO

        MyUltraChart.ColumnChart.ChartText.Clear()

        DefaultProperties_Chart_COLUMN()
        DefaultProperties_Chart_R_E_S_T()

        ' Cloned so the returned image is independent of later re-renders of the shared control.
        Return CType(MyUltraChart.Image.Clone(), Image)

    End Function

    ''' <summary>
    ''' Horizontal bars: category names go on the Y axis and currency-formatted values on the X
    ''' axis, the reverse of GetReport_COLUMN.
    ''' </summary>
    Public Function GetReport_BAR(ByVal ImgWidth As Integer, ByVal ImgHeigth As Integer, ByVal inDTable As DataTable, ByVal NameColumn As String, ByVal ValueColumn As String) As Image

        MyUltraChart.Width = ImgWidth
        MyUltraChart.Height = ImgHeigth

        MyUltraChart.ChartType = ChartType.BarChart
        MyUltraChart.DataSource = inDTable
        MyUltraChart.DataBind()

        Dim iStep As Integer

        For iStep = 0 To inDTable.Columns.Count - 1
            MyUltraChart.Data.IncludeColumn(inDTable.Columns(iStep).ColumnName, False)
        Next

        MyUltraChart.Data.IncludeColumn(NameColumn, True)
        MyUltraChart.Data.IncludeColumn(ValueColumn, True)

        MyUltraChart.Data.UseRowLabelsColumn = False

        MyUltraChart.Axis.Y.Labels.SeriesLabels.Format = Infragistics.UltraChart.Shared.Styles.AxisSeriesLabelFormat.SeriesLabel
        ' No other routine in this class resets this, so series labels stay visible on the control
        ' for later chart types too.
        MyUltraChart.Axis.Y.Labels.SeriesLabels.Visible = True
        MyUltraChart.Axis.Y.Labels.ItemFormatString = "<SERIES_LABEL>"

        MyUltraChart.Axis.X.Labels.ItemFormatString = "<DATA_VALUE:###,0.00> " + G_Postavke_DB.BASE_VALUTA_ISO

        ' The shared routine runs first here, but it touches different properties from the bar
        ' routine, so the order does not matter.
        DefaultProperties_Chart_R_E_S_T()
        DefaultProperties_Chart_BAR()
        Return CType(MyUltraChart.Image.Clone(), Image)

    End Function


    ''' <summary>
    ''' Only ValueColumn is plotted. TimeColumn is used solely as the row-label source, and points
    ''' follow the row order of the view passed in.
    ''' </summary>
    Public Function GetReport_LINE(ByVal ImgWidth As Integer, ByVal ImgHeigth As Integer, ByVal inDV As DataView, ByVal TimeColumn As String, ByVal ValueColumn As String) As Image

        MyUltraChart.Width = ImgWidth
        MyUltraChart.Height = ImgHeigth

        MyUltraChart.ChartType = ChartType.LineChart
        MyUltraChart.DataSource = inDV ' mora biti DataView jer samo DataView ima sort :)
        MyUltraChart.DataBind()

        Dim iStep As Integer

        For iStep = 0 To inDV.Table.Columns.Count - 1
            MyUltraChart.Data.IncludeColumn(inDV.Table.Columns(iStep).ColumnName, False)
        Next

        ' The time column is deliberately left excluded from the data; it reaches the chart only
        ' through RowLabelsColumn below.
        MyUltraChart.Data.IncludeColumn(ValueColumn, True)

        MyUltraChart.Data.UseRowLabelsColumn = True
        ' The index comes from the underlying table, which matches the view's columns. If
        ' TimeColumn is not present, IndexOf returns -1.
        MyUltraChart.Data.RowLabelsColumn = inDV.Table.Columns.IndexOf(TimeColumn)

        ' Labels are written as two-digit day and month and a four-digit year, separated by dots,
        ' when the label values are dates.
        MyUltraChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL:dd.MM.yyyy>"

        ' Unlike the other report methods, no currency code is appended to line values.
        MyUltraChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:###,0.00>"

        MyUltraChart.LineChart.Thickness = 3
        MyUltraChart.LineChart.ChartText.Clear()

        DefaultProperties_Chart_R_E_S_T()
        ' The line routine turns SwapRowsAndColumns on. Each other type routine explicitly sets it
        ' back to False, so the swap never carries over to a later chart.
        DefaultProperties_Chart_LINE()

        Return CType(MyUltraChart.Image.Clone(), Image)

    End Function

    ''' <summary>
    ''' NameColumn has two roles: it is included in the data and it supplies the slice labels
    ''' through RowLabelsColumn.
    ''' </summary>
    Public Function GetReport_PIE(ByVal ImgWidth As Integer, ByVal ImgHeigth As Integer, ByVal inDTable As DataTable, ByVal NameColumn As String, ByVal ValueColumn As String) As Image

        MyUltraChart.Width = ImgWidth
        MyUltraChart.Height = ImgHeigth

        MyUltraChart.ChartType = ChartType.PieChart
        MyUltraChart.DataSource = inDTable
        MyUltraChart.DataBind()

        Dim iStep As Integer

        For iStep = 0 To inDTable.Columns.Count - 1
            MyUltraChart.Data.IncludeColumn(inDTable.Columns(iStep).ColumnName, False)
        Next

        MyUltraChart.Data.IncludeColumn(NameColumn, True)
        MyUltraChart.Data.IncludeColumn(ValueColumn, True)

        ' A threshold of 0 percent keeps every row as its own slice instead of merging small ones
        ' into an Others slice.
        MyUltraChart.PieChart.OthersCategoryPercent = 0

        MyUltraChart.Data.UseRowLabelsColumn = True
        ' Slice labels come from NameColumn, so the table must contain it; otherwise IndexOf
        ' gives -1.
        MyUltraChart.Data.RowLabelsColumn = inDTable.Columns.IndexOf(NameColumn)

        MyUltraChart.PieChart.Labels.Format = Infragistics.UltraChart.Shared.Styles.PieLabelFormat.Custom
        ' Each label shows the row name, a line break, then the value and currency code in
        ' parentheses; for example, value 1500 appears as "(1,500.00" plus the code and ")" under
        ' a comma-grouping culture.
        MyUltraChart.PieChart.Labels.FormatString = "<ITEM_LABEL>" + vbCrLf + "(<DATA_VALUE:###,0.00> " + G_Postavke_DB.BASE_VALUTA_ISO + ")"
        MyUltraChart.PieChart.Labels.Font = New Font("Tahoma", 12)


        ' Doughnut labels get the same format, so the labels match if this control is later
        ' switched to a doughnut chart.
        MyUltraChart.DoughnutChart.Labels.Format = Infragistics.UltraChart.Shared.Styles.PieLabelFormat.Custom
        MyUltraChart.DoughnutChart.Labels.FormatString = "<ITEM_LABEL>" + vbCrLf + "(<DATA_VALUE:###,0.00> " + G_Postavke_DB.BASE_VALUTA_ISO + ")"
        MyUltraChart.DoughnutChart.Labels.Font = New Font("Tahoma", 12)
        DefaultProperties_Chart_R_E_S_T()
        DefaultProperties_Chart_PIE()

        Return CType(MyUltraChart.Image.Clone(), Image)

    End Function

#Region "Set default properties"

    ''' <summary>
    ''' Any exception stops the remaining settings and is only shown to the user. Properties set
    ''' before the failure stay in effect, and the calling method still renders and returns an
    ''' image.
    ''' </summary>
    Private Sub DefaultProperties_Chart_COLUMN()

        Try
            ' Set explicitly because the line routine turns it on and the control is shared
            ' between chart types.
            MyUltraChart.Data.SwapRowsAndColumns = False
            ' Series colours run on a custom linear scale from gold to red.
            MyUltraChart.ColorModel.ModelStyle = ColorModels.CustomLinear
            MyUltraChart.ColorModel.ColorBegin = System.Drawing.Color.Gold
            MyUltraChart.ColorModel.ColorEnd = System.Drawing.Color.Red
            ' Background color / border color
            MyUltraChart.BackColor = System.Drawing.Color.White
            MyUltraChart.Border.Color = System.Drawing.Color.LightGray
            'Use translucent color model to achieve 3D-GradientEffect
            MyUltraChart.ColorModel.AlphaLevel = CType(255, Byte)

            'MY AXIS ------------------------------------------------------------------------------------------------------------
            'Enable Axis Y
            MyUltraChart.Axis.Y.Visible = True
            'Enable Axis Labels
            MyUltraChart.Axis.Y.Visible = True : MyUltraChart.Axis.Y.Labels.Visible = True : MyUltraChart.Axis.Y.Labels.Visible = True
            'Enable Major Grids
            MyUltraChart.Axis.Y.MajorGridLines.Visible = True : MyUltraChart.Axis.Y.MajorGridLines.Visible = True
            'Enable Major Gridlines color
            MyUltraChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.LightGray
            MyUltraChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.LightGray
            'font for descrption (X-labels)
            MyUltraChart.Axis.X.Labels.FontColor = System.Drawing.Color.Black
            MyUltraChart.Axis.Y.Labels.FontColor = System.Drawing.Color.Black
            'rotate X axis label descriptions
            MyUltraChart.Axis.X.Labels.Layout.Behavior = AxisLabelLayoutBehaviors.None
            ' Vertical X labels with layout behaviour None, so long category names are not
            ' rearranged by the chart.
            MyUltraChart.Axis.X.Labels.Orientation = TextOrientation.VerticalLeftFacing
            MyUltraChart.Axis.X.Labels.LabelStyle.Orientation = TextOrientation.VerticalLeftFacing
            'auto fit of X axis
            MyUltraChart.Axis.X.RangeType = AxisRangeType.Automatic
            'Rotate Y axis label descriptions
            MyUltraChart.Axis.Y.Labels.Layout.Behavior = AxisLabelLayoutBehaviors.None
            MyUltraChart.Axis.Y.Labels.VerticalAlign = StringAlignment.Near
            MyUltraChart.Axis.Y.Labels.Orientation = TextOrientation.VerticalRightFacing
            MyUltraChart.Axis.Y.Labels.LabelStyle.Orientation = TextOrientation.VerticalRightFacing
            MyUltraChart.Axis.Y.TickmarkStyle = AxisTickStyle.Smart
            'auto fit of Y axis
            MyUltraChart.Axis.Y.RangeType = AxisRangeType.Automatic

            ' Turn on the legend (disabled by default) but keep settings 
            MyUltraChart.Legend.Visible = True
            ' Legend margins are zeroed so the legend uses its whole span.
            MyUltraChart.Legend.Margins.Bottom = 0 : MyUltraChart.Legend.Margins.Right = 0
            MyUltraChart.Legend.Margins.Left = 0 : MyUltraChart.Legend.Margins.Top = 0
            'Legend Position
            MyUltraChart.Legend.Location = LegendLocation.Right
            ' With the legend on the right, this span is the share of the chart it occupies, 9
            ' percent.
            MyUltraChart.Legend.SpanPercentage = 9
            'Legend Border
            MyUltraChart.Legend.BorderStyle = LineDrawStyle.Solid
            MyUltraChart.Legend.BorderThickness = 1
            ' Alpha 0 makes the legend background fully transparent, while the border set here
            ' stays visible.
            MyUltraChart.Legend.AlphaLevel = CType(0, Byte)
            MyUltraChart.Legend.BorderColor = System.Drawing.Color.Black
            MyUltraChart.Legend.FontColor = System.Drawing.Color.Black

        Catch ex As Exception
            ' The caption means "Error"; the exception is reported only here and does not reach
            ' the caller.
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Bar styling: the legend is hidden, X value labels are tilted at a custom angle, and Y
    ''' category labels are vertical and centred.
    ''' </summary>
    Private Sub DefaultProperties_Chart_BAR()

        Try
            MyUltraChart.Data.SwapRowsAndColumns = False
            'Use a gradient-like color model
            MyUltraChart.ColorModel.ModelStyle = ColorModels.CustomLinear
            MyUltraChart.ColorModel.ColorBegin = System.Drawing.Color.Gold
            MyUltraChart.ColorModel.ColorEnd = System.Drawing.Color.SteelBlue
            ' Background color / border color
            MyUltraChart.BackColor = System.Drawing.Color.White
            MyUltraChart.Border.Color = System.Drawing.Color.LightGray

            'Use translucent color model to achieve 3D-GradientEffect
            MyUltraChart.ColorModel.AlphaLevel = CType(255, Byte)

            'MY OWN--------------------------------------------------------------------------------------------------------
            'Enable Axis Y
            MyUltraChart.Axis.Y.Visible = True
            'Enable Axis Labels
            MyUltraChart.Axis.Y.Visible = True : MyUltraChart.Axis.Y.Labels.Visible = True : MyUltraChart.Axis.Y.Labels.Visible = True
            'Enable Major Grids
            MyUltraChart.Axis.Y.MajorGridLines.Visible = True : MyUltraChart.Axis.Y.MajorGridLines.Visible = True
            'Enable Major Gridlines color
            MyUltraChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.LightGray
            MyUltraChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.LightGray
            'font for descrption (X-labels)
            MyUltraChart.Axis.X.Labels.FontColor = System.Drawing.Color.Black
            MyUltraChart.Axis.Y.Labels.FontColor = System.Drawing.Color.Black
            'Rotate X axis label descriptions
            MyUltraChart.Axis.X.Labels.Layout.Behavior = AxisLabelLayoutBehaviors.None
            MyUltraChart.Axis.X.Labels.VerticalAlign = StringAlignment.Near
            MyUltraChart.Axis.X.Labels.Orientation = TextOrientation.Custom
            MyUltraChart.Axis.X.Labels.LabelStyle.Orientation = TextOrientation.Custom
            ' A negative angle tilts the value labels so long currency strings do not overlap.
            MyUltraChart.Axis.X.Labels.LabelStyle.RotationAngle = -55
            MyUltraChart.Axis.X.TickmarkStyle = AxisTickStyle.Smart
            'auto fit of X axis
            MyUltraChart.Axis.X.RangeType = AxisRangeType.Automatic
            'Rotate Y axis label descriptions
            MyUltraChart.Axis.Y.Labels.Layout.Behavior = AxisLabelLayoutBehaviors.None
            MyUltraChart.Axis.Y.Labels.VerticalAlign = StringAlignment.Center
            MyUltraChart.Axis.Y.Labels.Orientation = TextOrientation.VerticalRightFacing
            MyUltraChart.Axis.Y.Labels.LabelStyle.Orientation = TextOrientation.VerticalRightFacing
            'auto fit of Y axis
            MyUltraChart.Axis.Y.RangeType = AxisRangeType.Automatic

            ' Turn off all legends
            MyUltraChart.Legend.Visible = False

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Line styling: a linear-range colour model starting at red, a hidden legend, and X and Y
    ''' labels rotated at custom angles.
    ''' </summary>
    Private Sub DefaultProperties_Chart_LINE()

        Try
            'swap to make X=String and Y=Values
            MyUltraChart.Data.SwapRowsAndColumns = True
            MyUltraChart.ColorModel.ModelStyle = ColorModels.LinearRange
            MyUltraChart.ColorModel.ColorBegin = System.Drawing.Color.Red
            ' Background color / border color
            MyUltraChart.BackColor = System.Drawing.Color.White
            MyUltraChart.Border.Color = System.Drawing.Color.LightGray

            'Use translucent color model to achieve 3D-GradientEffect
            MyUltraChart.ColorModel.AlphaLevel = CType(255, Byte)
            ' Turn off all legends
            MyUltraChart.Legend.Visible = False

            'X AXIS -------------------------------------------------------------------------------------------------------------
            'Enable Axis Y
            MyUltraChart.Axis.Y.Visible = True
            'Enable Axis Labels
            MyUltraChart.Axis.Y.Visible = True : MyUltraChart.Axis.Y.Labels.Visible = True : MyUltraChart.Axis.Y.Labels.Visible = True
            'Enable Major Grids
            MyUltraChart.Axis.Y.MajorGridLines.Visible = True : MyUltraChart.Axis.Y.MajorGridLines.Visible = True
            'Enable Major Gridlines color
            MyUltraChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.LightGray
            MyUltraChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.LightGray
            'font for descrption (X-labels)
            MyUltraChart.Axis.X.Labels.FontColor = System.Drawing.Color.Black
            MyUltraChart.Axis.Y.Labels.FontColor = System.Drawing.Color.Black
            'rotate X axis label descriptions
            MyUltraChart.Axis.X.Labels.Layout.Behavior = AxisLabelLayoutBehaviors.Auto
            MyUltraChart.Axis.X.Labels.VerticalAlign = StringAlignment.Near
            MyUltraChart.Axis.X.Labels.Orientation = TextOrientation.Custom
            MyUltraChart.Axis.X.Labels.LabelStyle.Orientation = TextOrientation.Custom
            MyUltraChart.Axis.X.Labels.LabelStyle.RotationAngle = -55
            MyUltraChart.Axis.X.TickmarkStyle = AxisTickStyle.Smart
            'auto fit of X axis
            MyUltraChart.Axis.X.RangeType = AxisRangeType.Automatic
            'Rotate Y axis label descriptions
            MyUltraChart.Axis.Y.Labels.Layout.Behavior = AxisLabelLayoutBehaviors.None
            MyUltraChart.Axis.Y.Labels.VerticalAlign = StringAlignment.Near
            MyUltraChart.Axis.Y.Labels.Orientation = TextOrientation.Custom
            MyUltraChart.Axis.Y.Labels.LabelStyle.Orientation = TextOrientation.Custom
            ' Y value labels are tilted at a shallow 22 degrees rather than standing vertical.
            MyUltraChart.Axis.Y.Labels.LabelStyle.RotationAngle = 22
            MyUltraChart.Axis.Y.TickmarkStyle = AxisTickStyle.Smart
            'auto fit of Y axis
            MyUltraChart.Axis.Y.RangeType = AxisRangeType.Automatic

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Pie styling: colours range from light steel blue to red, the legend is hidden because each
    ''' slice label already names its row, and label text and leader lines are black.
    ''' </summary>
    Private Sub DefaultProperties_Chart_PIE()

        Try
            MyUltraChart.Data.SwapRowsAndColumns = False

            MyUltraChart.ColorModel.ModelStyle = ColorModels.LinearRange
            MyUltraChart.ColorModel.ColorBegin = System.Drawing.Color.LightSteelBlue
            MyUltraChart.ColorModel.ColorEnd = System.Drawing.Color.Red
            MyUltraChart.BackColor = System.Drawing.Color.White
            MyUltraChart.Border.Color = System.Drawing.Color.LightGray
            MyUltraChart.ColorModel.AlphaLevel = CType(255, Byte)

            ' Turn off all legends
            MyUltraChart.Legend.Visible = False

            MyUltraChart.PieChart.Labels.FontColor = System.Drawing.Color.Black
            MyUltraChart.PieChart.Labels.LeaderLineColor = System.Drawing.Color.Black

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by every report method and by SetChart_COLUMN. It clears scroll scales, top and
    ''' bottom titles and any background image the control already had, so they do not appear in the
    ''' exported image.
    ''' </summary>
    Private Sub DefaultProperties_Chart_R_E_S_T()

        Try
            'Disable the zooming scroll scale
            MyUltraChart.Axis.X.ScrollScale.Visible = False
            MyUltraChart.Axis.Y.ScrollScale.Visible = False

            ' Hide the TopTitle text and the BottomTitle text
            MyUltraChart.TitleTop.Visible = False
            ' Titles are hidden rather than cleared, so their text stays on the control.
            MyUltraChart.TitleBottom.Visible = False

            'No background image
            MyUltraChart.BackgroundImage = Nothing

        Catch ex As Exception
            ' As in the other style routines, failures are shown here and not rethrown.
            MessageBox.Show(ex.ToString, "Greška", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
#End Region

End Class
