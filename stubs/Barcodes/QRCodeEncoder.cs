// Stands in for ThoughtWorks.QRCode.Codec.QRCodeEncoder, encoding with ZXing.Net.
using System.Drawing;
using ZXing;
using ZXing.QrCode;
using ZXing.QrCode.Internal;

namespace ThoughtWorks.QRCode.Codec
{
    public class QRCodeEncoder
    {
        public enum ENCODE_MODE { ALPHA_NUMERIC, NUMERIC, BYTE }
        public enum ERROR_CORRECTION { L, M, Q, H }

        public ENCODE_MODE QRCodeEncodeMode { get; set; } = ENCODE_MODE.BYTE;
        public int QRCodeScale { get; set; } = 4;
        public int QRCodeVersion { get; set; } = 7;
        public ERROR_CORRECTION QRCodeErrorCorrect { get; set; } = ERROR_CORRECTION.M;

        /// <summary>QRCodeScale pixels per module at the fixed QRCodeVersion; text too long for that version throws.</summary>
        public Bitmap Encode(string content)
        {
            // QRCodeEncodeMode is never read here, because ZXing picks the encoding mode from the
            // text. The ThoughtWorks encoder encodes in the mode that is set.
            var options = new QrCodeEncodingOptions
            {
                ErrorCorrection = new[] { ErrorCorrectionLevel.L, ErrorCorrectionLevel.M, ErrorCorrectionLevel.Q, ErrorCorrectionLevel.H }[(int)QRCodeErrorCorrect],
                QrVersion = QRCodeVersion > 0 ? QRCodeVersion : (int?)null,
                Margin = 4
            };
            var writer = new BarcodeWriter { Format = BarcodeFormat.QR_CODE, Options = options };
            var matrix = writer.Encode(content);
            options.Width = matrix.Width * QRCodeScale;
            options.Height = matrix.Height * QRCodeScale;
            return writer.Write(content);
        }
    }
}
