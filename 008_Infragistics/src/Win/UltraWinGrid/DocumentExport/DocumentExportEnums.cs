using System;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinGrid.DocumentExport
{
	/// <summary>
	/// Specifies the file format of an exported a document.
	/// </summary>
	public enum GridExportFileFormat
	{
		/// <summary>
		/// PDF File Format
		/// </summary>
		PDF,
		/// <summary>
		/// XPS File Format
		/// </summary>
		XPS
	}

	/// <summary>
	/// Specifies the header type for a header layout.
	/// </summary>
	/// <remarks>The band header and the group header can be differentiated by the type of the supplied object in the header layout's <b>Header</b> property. If this is a <b>Column</b> then the header is a column header. If it's a <see cref="UltraGridGroup">UltraGridGroup</see> then it is the UltraWinGrid's group header. Otherwise, it is a <see cref="UltraGridBand">UltraGridBand</see> it can be either the group or the column header of the supplied UltraGridBand. To distinguish between these use the UltraGridBand's <see cref="UltraGridBand.Layout">Layout</see>'s <see cref="Layout.GroupHeadersVisible">GroupHeadersVisible</see> property.
	/// </remarks>
	/// <seealso cref="UltraGridBand.GroupHeadersVisible"/>
	/// <seealso cref="UltraGridBand.Layout"/>
	/// <seealso cref="UltraGridGroup"/>
	public enum HeaderTypes
	{

		/// <summary>
		/// The Header is a Band header.
		/// </summary>
		/// <remarks>
		/// The header is a band header if the supplied object is neither a <see cref="UltraGridGroup">UltraGridGroup</see>, a <see cref="UltraGridColumn">UltraGridColumn</see>, nor a <see cref="UltraGridBand">UltraGridBand</see> with the <see cref="Layout">Layout</see>'s <see cref="Layout.GroupHeadersVisible">GroupHeadersVisible</see> property set to true.
		/// </remarks>
		/// <seealso cref="UltraGridColumn"/>
		/// <seealso cref="UltraGridBand"/>
		/// <seealso cref="UltraGridGroup"/>
		BandHeader,

		/// <summary>
		/// The Header is a Group header.
		/// </summary>
		/// <remarks>
		/// The header is a group header if the supplied object is a <see cref="UltraGridGroup">UltraGridGroup</see>, or a <see cref="UltraGridBand">UltraGridBand</see> with the <see cref="Layout">Layout</see>'s <see cref="Layout.GroupHeadersVisible">GroupHeadersVisible</see> property set to true.
		/// </remarks>
		/// <seealso cref="UltraGridBand"/>
		/// <seealso cref="UltraGridGroup"/>
		GroupHeader,

		/// <summary>
		/// The Header is a Column header.
		/// </summary>
		/// <remarks>
		/// The header is a column header if the supplied object is a <see cref="UltraGridColumn">UltraGridColumn</see>.
		/// </remarks>
		/// <seealso cref="UltraGridColumn"/>
		ColumnHeader
	}

	/// <summary>
	/// Specifies the auto size settings of the exported UltraGridDocument.
	/// </summary>
	public enum AutoSize
	{
		/// <summary>
		/// No Auto Size
		/// </summary>
		None,
		/// <summary>
		/// Size Columns To Content
		/// </summary>
		SizeColumnsToContent,
		/// <summary>
		/// Size Rows To Content
		/// </summary>
		SizeRowsToContent,

		/// <summary>
		/// Size Columns And Rows To Content
		/// </summary>
		SizeColumnsAndRowsToContent
	}

	#region ImageCompressorType Enum

	/// <summary>
	/// Indicates a type of image compressor that may be supplied to an <see cref="UltraGridDocument"/>.	 
	/// </summary>
	/// <seealso cref="UltraGridDocument.Export(Document, bool)"/>
	public enum ImageCompressorType
	{
		/// <summary>
		/// Flate Compressor
		/// </summary>
		/// <seealso cref="ImageCompressorFactory.CreateFlateCompressor()"/>
		Flate,
		/// <summary>
		/// JPEG Compressor
		/// </summary>
		/// <seealso cref="ImageCompressorFactory.CreateJpegCompressor()"/>
		JPEG
	}

	#endregion // ImageCompressorType Enum

	#region PropertyIds Enum

	/// <summary>
	/// Contains the ids of various properties/settings exposed by the <see cref="UltraGridDocument"/>.
	/// </summary>
	public enum PropertyIds
	{
		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.AutoSize"><c>AutoSize</c></see> property.
		/// </summary>
		AutoSize = 1,		

		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.FileBuffer"><c>FileBuffer</c></see> property.
		/// </summary>
		FileBuffer,

		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.ImageCompressorType"><c>ImageCompressorType</c></see> property.
		/// </summary>
		ImageCompressorType,		

		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.ImageTransparentMapColor"><c>ImageTransparentMapColor</c></see> property.
		/// </summary>
		ImageTransparentMapColor,	

		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.Margins"><c>Margins</c></see> property.
		/// </summary>
		Margins,			

		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.TargetPaperOrientation"><c>TargetPaperOrientation</c></see> property.
		/// </summary>
		TargetPaperOrientation,	

		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.TargetPaperSize"><c>TargetPaperSize</c></see> property.
		/// </summary>
		TargetPaperSize,	

		/// <summary>
		/// Identifies the &#60;see cref="UltraGridDocument.UseFileBuffer"><c>UseFileBuffer</c></see> property.
		/// </summary>
		UseFileBuffer
	}

	#endregion // PropertyIds Enum
}
