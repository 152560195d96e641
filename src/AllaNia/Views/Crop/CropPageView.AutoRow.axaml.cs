/*
 * Shows the current book page bitmap clipped to a crop rectangle and scaled to fit a canvas.
 * Loading derives fixed scale factors and offsets from the starting matrix, and SetTransform
 * reuses them for each new matrix.
 */
using Avalonia;
using Avalonia.Controls;
using Avalonia.Markup.Xaml;
using System.IO;
using Avalonia.Media.Imaging;
using AllaNia.Services;
using Avalonia.Controls.Primitives;
using Avalonia.Media;

namespace AllaNia.Views.Crop
{
    public class CropPageView : UserControl
    {
        public Image cropImage;
        Rect _cropArea;
        Matrix _matrixTransform;
        double _coef;
        double _transformCoefX;
        double _transformCoefY;
        double _canvasHeight;
        double _canvasWidth;
        double offsetX;
        double offsetY;
        public CropPageView()
        {
            InitializeComponent();
        }

        public CropPageView(Rect cropArea, double canvasHeight, double canvasWidth,Matrix matrixTransform)
        {
            _cropArea = cropArea;
            _matrixTransform = matrixTransform;
            _canvasHeight = canvasHeight;
            _canvasWidth = canvasWidth;
            // Runs last because the coefficients are computed from the fields just assigned.
            InitializeComponent();
        }


        /// <summary>
        /// The smaller fit is used: canvas 800x600 and crop 400x200 give 2 and 3, so 2, which times
        /// 0.8 with M11 1 gives 1.6.
        /// </summary>
        private void InitializeComponent()
        {
            
            AvaloniaXamlLoader.Load(this);
            cropImage = this.Find<Image>("cropImage");
            LoadImageSource();
            var HeightCoef = _canvasHeight / _cropArea.Height;
            var WidthCoef = _canvasWidth / _cropArea.Width;
            offsetX = _matrixTransform.M31 / _matrixTransform.M11;
            offsetY = _matrixTransform.M32 / _matrixTransform.M22;
            _coef = WidthCoef < HeightCoef ? WidthCoef : HeightCoef;
            _transformCoefX = _coef/_matrixTransform.M11*0.8;
            _transformCoefY = _coef / _matrixTransform.M22*0.8;
            SetTransform(_matrixTransform);
        }

        public void LoadImageSource()
        {
            var resourceType = ResourceType.PageResource;
            var name = "Page";
            var page = App.ToolContext.CurrentBook.CurrentPage;
            using (MemoryStream ms = new MemoryStream(ResourceReader.GetResourceBytes(resourceType, name + page.ToString() + ".adv", true
                )))
            {
                cropImage.Source = new Bitmap(ms);
            }
            RectangleGeometry clipRect = new RectangleGeometry(_cropArea);
            cropImage.Clip = clipRect;
        }


        public void SetTransform(Matrix imageMatrix)
        {
            // With the starting matrix this reduces to -Left times the X factor, moving the crop's
            // left edge to the origin.
            var setedX = imageMatrix.M31 - offsetX * imageMatrix.M11- _cropArea.Left*imageMatrix.M11 * _transformCoefX;
            var setedY = imageMatrix.M32 - offsetY * imageMatrix.M22 - _cropArea.Top*imageMatrix.M22 * _transformCoefY;
            // Absolute (0,0) applies the matrix from the top-left, not the default center.
            RenderTransformOrigin = new RelativePoint(new Point(0, 0), RelativeUnit.Absolute);
            var outMatrix = new Matrix(imageMatrix.M11 * _transformCoefX, imageMatrix.M12, imageMatrix.M21, imageMatrix.M22 * _transformCoefY, setedX, setedY);
            RenderTransform = new MatrixTransform(outMatrix);
            _matrixTransform = imageMatrix;
        }

    }
}
