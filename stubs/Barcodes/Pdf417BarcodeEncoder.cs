// Stands in for Pdf417EncoderLibrary.Pdf417BarcodeEncoder (PDF417 2D barcodes), encoding with ZXing.Net.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using ZXing;
using ZXing.Common;
using ZXing.PDF417;

namespace Pdf417EncoderLibrary
{
    public class Pdf417BarcodeEncoder
    {
        private string text;
        private float ratio = 2f;
        private BitMatrix matrix;

        public void Encode(string stringData) { text = stringData; matrix = null; }

        public void WidthToHeightRatio(double widthToHeight) { ratio = (float)widthToHeight; }

        public void CreateBarcodeMatrix()
        {
            if (text == null) throw new InvalidOperationException("Encode must be called first.");
            var options = new PDF417EncodingOptions { ImageAspectRatio = ratio, Margin = 10, CharacterSet = "ISO-8859-2" };
            matrix = new BarcodeWriter { Format = BarcodeFormat.PDF_417, Options = options }.Encode(text);
        }

        public void SaveBarcodeToBitmap(Stream output, ImageFormat format)
        {
            if (matrix == null) CreateBarcodeMatrix();
            using (Bitmap bmp = new BarcodeWriter { Format = BarcodeFormat.PDF_417 }.Write(matrix))
                bmp.Save(output, format);
        }
    }
}
