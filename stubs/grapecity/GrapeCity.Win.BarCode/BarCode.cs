// Stand-in for the vendor's barcode control, drawing the codes through ZXing.Net, written from the project's calls.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using ZXing;
using ZXing.Common;
using ZXing.QrCode;

namespace GrapeCity.Win.BarCode.ValueType
{
    public enum BarType
    {
        // The layouts also cast numbers: 5 Code128, 17 NW7, 18 the postal customer code, 20 QR.
        Code128 = 5, NW7 = 17, CustomerCodeC = 18, QRCode = 20,
        Code39 = 30, Code93, Code128B, Code128C,
        ITF, Industrial2of5, JAN8, JAN13, DataMatrix10, NEWv4Barcode
    }

    // The layouts also cast 1 for Millimeter.
    public enum Unit { Pixel, Millimeter }

    public struct BarSize
    {
        public BarSize(float width, float height) { Width = width; Height = height; }
        public float Width { get; set; }
        public float Height { get; set; }
    }
}

namespace GrapeCity.Win.BarCode.Options.QRCode
{
    // The layouts also cast 0 for the Default error level and 2 for ExtendedMode.
    public enum EnumErrorLevel { Default, L, M, Q, H }
    public enum EnumModel { Model1, Model2, ExtendedMode }

    public class QRCodeOptions
    {
        public EnumErrorLevel ErrorLevel { get; set; }
        public EnumModel Model { get; set; } = EnumModel.Model2;
        public int Version { get; set; }
    }
}

namespace GrapeCity.Win.BarCode
{
    using GrapeCity.Win.BarCode.ValueType;
    using GrapeCity.Win.BarCode.Options.QRCode;

    // Draws Value as the barcode of Type, BarSize big (in Unit), with the text under it when Message is set.
    public class GcBarCode : Control
    {
        const float Dpi = 600f;

        public GcBarCode() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); BackColor = Color.White; }

        public string Value { get; set; } = "";
        public BarType Type { get; set; } = BarType.Code39;
        public Unit Unit { get; set; } = Unit.Pixel;
        public BarSize BarSize { get; set; }
        public bool CheckDigit { get; set; }
        public bool Message { get; set; }
        public string MessageVal { get; set; }
        public Font MessageFont { get; set; }
        public QRCodeOptions QRCode { get; } = new QRCodeOptions();

        static BarcodeFormat FormatOf(BarType t)
        {
            switch (t)
            {
                case BarType.Code39: return BarcodeFormat.CODE_39;
                case BarType.Code93: return BarcodeFormat.CODE_93;
                case BarType.Code128: case BarType.Code128B: case BarType.Code128C:
                case BarType.CustomerCodeC: case BarType.NEWv4Barcode: return BarcodeFormat.CODE_128;
                case BarType.ITF: case BarType.Industrial2of5: return BarcodeFormat.ITF;
                case BarType.JAN8: return BarcodeFormat.EAN_8;
                case BarType.JAN13: return BarcodeFormat.EAN_13;
                case BarType.QRCode: return BarcodeFormat.QR_CODE;
                case BarType.DataMatrix10: return BarcodeFormat.DATA_MATRIX;
                default: return BarcodeFormat.CODABAR;
            }
        }

        float ToPixels(float v) => Unit == Unit.Pixel ? v : v / 25.4f * Dpi;

        // The code as a picture whose resolution makes it BarSize big when drawn at its own size.
        public Image CreateMetafile()
        {
            var fmt = FormatOf(Type);
            float w = BarSize.Width > 0 ? ToPixels(BarSize.Width) : Math.Max(Width, 100);
            float h = BarSize.Height > 0 ? ToPixels(BarSize.Height) : Math.Max(Height, 30);
            var text = Message ? (MessageVal ?? Value) : null;
            float textH = 0;
            Font font = null;
            if (!string.IsNullOrEmpty(text))
            {
                font = MessageFont ?? new Font("Courier New", 7);
                textH = Unit == Unit.Pixel ? font.GetHeight() : font.SizeInPoints / 72f * Dpi * 1.2f;
            }
            var opts = fmt == BarcodeFormat.QR_CODE
                ? new QrCodeEncodingOptions { ErrorCorrection = Level(QRCode.ErrorLevel), QrVersion = QRCode.Version > 0 ? QRCode.Version : (int?)null }
                : new EncodingOptions();
            opts.Width = Math.Max(1, (int)w);
            opts.Height = Math.Max(1, (int)(h - textH));
            opts.Margin = 0;
            opts.PureBarcode = true;
            var value = Value ?? "";
            if (fmt == BarcodeFormat.CODE_39) value = value.Trim('*');
            var bmp = new Bitmap(Math.Max(1, (int)w), Math.Max(1, (int)h));
            bmp.SetResolution(Unit == Unit.Pixel ? 96 : Dpi, Unit == Unit.Pixel ? 96 : Dpi);
            using (var g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.White);
                if (value.Length > 0)
                {
                    var writer = new BarcodeWriter { Format = fmt, Options = opts };
                    using (var code = writer.Write(value)) g.DrawImage(code, new Rectangle(0, 0, bmp.Width, Math.Max(1, (int)(h - textH))));
                }
                if (font != null)
                {
                    g.PageUnit = GraphicsUnit.Pixel;
                    using (var f = new Font(font.FontFamily, Unit == Unit.Pixel ? font.Size : textH / 1.2f, font.Style, GraphicsUnit.Pixel))
                    using (var sf = new StringFormat { Alignment = StringAlignment.Center })
                        g.DrawString(text, f, Brushes.Black, new RectangleF(0, h - textH, w, textH), sf);
                }
            }
            return bmp;
        }

        static ZXing.QrCode.Internal.ErrorCorrectionLevel Level(EnumErrorLevel l)
        {
            switch (l)
            {
                case EnumErrorLevel.L: return ZXing.QrCode.Internal.ErrorCorrectionLevel.L;
                case EnumErrorLevel.Q: return ZXing.QrCode.Internal.ErrorCorrectionLevel.Q;
                case EnumErrorLevel.H: return ZXing.QrCode.Internal.ErrorCorrectionLevel.H;
                default: return ZXing.QrCode.Internal.ErrorCorrectionLevel.M;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (string.IsNullOrEmpty(Value)) return;
            try { using (var img = CreateMetafile()) e.Graphics.DrawImage(img, ClientRectangle); }
            catch (Exception) { }
        }
    }
}
