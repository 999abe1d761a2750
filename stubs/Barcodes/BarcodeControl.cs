// Stands in for TechnoRiver.BarcodeDeveloper.BarcodeControl (linear barcodes), drawn by ZXing.Net.
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using ZXing;
using ZXing.Common;

namespace TechnoRiver.BarcodeDeveloper
{
    public class BarcodeControl
    {
        public enum BarcodeSymbology { Code128, EAN13 }
        public enum BarcodeDisplayText { No, Yes }
        public enum BarcodeDisplayCheckBar { No, Yes }
        public enum BarcodeDisplayCheckDigitText { No, Yes }
        public enum BarcodeDisplayStartStopCharacter { No, Yes }
        public enum BarcodeBearersBar { None }

        private const float PixelsPerMilli = 8f;   // about 200 dpi

        public string BarcodeData { get; set; } = "";
        public BarcodeSymbology Symbology { get; set; } = BarcodeSymbology.Code128;
        public BarcodeDisplayText DisplayText { get; set; } = BarcodeDisplayText.Yes;
        public BarcodeDisplayCheckBar DisplayCheckBar { get; set; }
        public BarcodeDisplayCheckDigitText DisplayCheckDigitText { get; set; } = BarcodeDisplayCheckDigitText.Yes;
        public BarcodeDisplayStartStopCharacter DisplayStartStopCharacter { get; set; }
        public BarcodeBearersBar BearersBar { get; set; }
        public double BarcodeWidthMilli { get; set; } = 40;
        public double BarcodeHeightMilli { get; set; } = 15;

        public byte[] GetImageJPG() => Image(ImageFormat.Jpeg);
        public byte[] GetImageBMP() => Image(ImageFormat.Bmp);

        /// <summary>EAN13 takes 12 or 13 digits; 7 or 8 digits are written as the short EAN-8 form.</summary>
        private byte[] Image(ImageFormat format)
        {
            var data = BarcodeData ?? "";
            var writer = new BarcodeWriter
            {
                Format = Symbology == BarcodeSymbology.EAN13 ? (data.Length <= 8 ? BarcodeFormat.EAN_8 : BarcodeFormat.EAN_13) : BarcodeFormat.CODE_128,
                Options = new EncodingOptions
                {
                    Width = (int)(BarcodeWidthMilli * PixelsPerMilli),
                    Height = (int)(BarcodeHeightMilli * PixelsPerMilli),
                    Margin = 10,
                    PureBarcode = DisplayText == BarcodeDisplayText.No
                }
            };
            using (Bitmap bmp = writer.Write(data))
            using (var ms = new MemoryStream())
            {
                bmp.Save(ms, format);
                return ms.ToArray();
            }
        }
    }
}
