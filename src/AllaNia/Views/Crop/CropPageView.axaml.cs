/*
 * Shows one region of the current book page, clipped to a crop rectangle and scaled to fill 80% of
 * a canvas. Scale factors are derived once from the constructor's crop area, canvas size and image
 * matrix; SetTransform rebuilds the render transform from them for any later image matrix.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using Avalonia.Media;
using Avalonia.Media.Imaging;
using System.IO;
using AllaNia.Services;
using App = AllaNia.App;

namespace AllaNia.Views.Crop
{
    public class CropPageView : UserControl
    {
        public Image? cropImage;

        private Rect _cropArea;
        private Matrix _matrixTransform;
        /// <summary>
        /// Smaller of the width and height ratios, so the whole crop fits the canvas; e.g. canvas
        /// 800x600 and crop 400x200 give min(2, 3) = 2.
        /// </summary>
        private double _coef;
        private double _transformCoefX;
        private double _transformCoefY;
        private double _canvasHeight;
        private double _canvasWidth;

        private double offsetX;
        private double offsetY;

        public CropPageView()
        {
            InitializeComponent();
        }

        public CropPageView(Rect cropArea, double canvasHeight, double canvasWidth, Matrix matrixTransform)
        {
            // These are set before InitializeComponent, which reads them.
            _cropArea = cropArea;
            _matrixTransform = matrixTransform;
            _canvasHeight = canvasHeight;
            _canvasWidth = canvasWidth;

            InitializeComponent();
        }

        private void InitializeComponent()
        {
            AvaloniaXamlLoader.Load(this);
            cropImage = this.Find<Image>("cropImage");

            LoadImageSource();

            double heightCoef = _canvasHeight / _cropArea.Height;
            double widthCoef = _canvasWidth / _cropArea.Width;

            offsetX = _matrixTransform.M31 / _matrixTransform.M11;
            offsetY = _matrixTransform.M32 / _matrixTransform.M22;

            _coef = widthCoef < heightCoef ? widthCoef : heightCoef;

            _transformCoefX = _coef / _matrixTransform.M11 * 0.8;
            _transformCoefY = _coef / _matrixTransform.M22 * 0.8;

            SetTransform(_matrixTransform);
        }
        public void LoadImageSource()
        {
            string resourceType = ResourceType.PageResource;
            string fileName = $"Page{App.ToolContext.CurrentBook.CurrentPage}.adv";


            using var pageStream = new MemoryStream(ResourceReader.GetResourceBytes(resourceType, fileName, true));

            cropImage.Source = new Bitmap(pageStream);

            // Only the crop rectangle of the page is drawn.
            RectangleGeometry clipRect = new(_cropArea);
            cropImage.Clip = clipRect;
        }

        public void SetTransform(Matrix imageMatrix)
        {
            // With the constructor's matrix this reduces to -Left * coef * 0.8; e.g. Left 100,
            // coef 2 gives -160, putting the crop's left edge at x = 0.
            var offsetTransformX = imageMatrix.M31 - offsetX * imageMatrix.M11 - _cropArea.Left * imageMatrix.M11 * _transformCoefX;
            var offsetTransformY = imageMatrix.M32 - offsetY * imageMatrix.M22 - _cropArea.Top * imageMatrix.M22 * _transformCoefY;

            // Origin (0, 0) makes the matrix apply from the top-left, as the offsets assume.
            RenderTransformOrigin = new(new(0, 0), RelativeUnit.Absolute);
            Matrix cropMatrix = new Matrix(
                imageMatrix.M11 * _transformCoefX, imageMatrix.M12,
                imageMatrix.M21, imageMatrix.M22 * _transformCoefY,
                offsetTransformX, offsetTransformY
            );

            RenderTransform = new MatrixTransform(cropMatrix);

            _matrixTransform = imageMatrix;



        }
    }
}
