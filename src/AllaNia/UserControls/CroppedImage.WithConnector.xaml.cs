using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Helpers;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;
using System.Windows.Media.Imaging;

namespace AllaNia.UserControls
{
	public class CroppedImage : UserControl, IComponentConnector
	{
		private bool _imageUploaded;

		private readonly Image _image = new Image();

		private readonly string _imgPath;

		private double _imageWidth;

		private double _imageHeight;

		private readonly InkCanvas _inkCanvas;

		internal Border brdtestTool;

		internal Button btnZoomOut;

		internal Slider sliderZoom;

		internal Button btnZoomIn;

		internal Button btnKapat;

		private bool _contentLoaded;

		public event CloseObjectEventDelegate CroppedImageClosed;

		public CroppedImage(string imageUri, InkCanvas inkCanvas)
		{
			try
			{
				InitializeComponent();
				_inkCanvas = inkCanvas;
				_inkCanvas.MouseMove += inkCanvas__MouseMove;
				_inkCanvas.MouseUp += inkCanvas__MouseUp;
				_imgPath = imageUri;
				base.Loaded += usrPoster_Loaded;
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "E364");
			}
		}

		private void inkCanvas__MouseUp(object sender, MouseButtonEventArgs e)
		{
			Move.IsMoving = false;
			Move.ImageControl = null;
		}

		private void inkCanvas__MouseMove(object sender, MouseEventArgs e)
		{
			if (Move.IsMoving && AppSettingsModel.CurrentToolMode == ToolMode.Default)
			{
				Point position = e.GetPosition(_inkCanvas);
				InkCanvas.SetLeft(Move.ImageControl, Move.ImageFirstPosition.X + position.X - Move.MouseFirstPosition.X);
				InkCanvas.SetTop(Move.ImageControl, Move.ImageFirstPosition.Y + position.Y - Move.MouseFirstPosition.Y);
			}
		}

		private void usrPoster_Loaded(object sender, RoutedEventArgs e)
		{
			try
			{
				CommonService.ActivityIsShowing = true;
				AppSettingsModel.SetBg(brdtestTool);
				if (string.IsNullOrEmpty(_imgPath))
				{
					return;
				}
				byte[] array = File.ReadAllBytes(_imgPath);
				if (array.Length == 0)
				{
					throw new Exception("Kırpma işlemi başarısız!\n" + _imgPath);
				}
				using (MemoryStream memoryStream = new MemoryStream(array))
				{
					BitmapFrame bitmapFrame = BitmapFrame.Create(memoryStream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
					_imageWidth = bitmapFrame.PixelWidth;
					_imageHeight = bitmapFrame.PixelHeight;
					double num = 1.0;
					_image.Width = _imageWidth * num;
					_image.Height = _imageHeight * num;
					_image.Source = bitmapFrame;
					_image.Tag = true;
					sliderZoom.Minimum = num / 2.0;
					sliderZoom.Maximum = 4.0 * num;
					sliderZoom.Value = num;
					double left = (MainWindow.BoardWidth - _image.Width) / 2.0;
					double top = (MainWindow.BoardHeight - _image.Height) / 2.0;
					InkCanvas.SetLeft(_image, left);
					InkCanvas.SetTop(_image, top);
					_imageUploaded = true;
					_inkCanvas.Children?.Add(_image);
					memoryStream.Close();
					memoryStream.Dispose();
				}
				_image.MouseLeftButtonDown += imgQuestion_MouseDown;
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "A298");
			}
		}

		private void PlaceCroppedImage(double coef)
		{
			_image.Width = _imageWidth * coef;
			_image.Height = _imageHeight * coef;
			double left = (MainWindow.BoardWidth - _image.Width) / 2.0;
			double top = (MainWindow.BoardHeight - _image.Height) / 2.0;
			InkCanvas.SetLeft(_image, left);
			InkCanvas.SetTop(_image, top);
		}

		private void imgQuestion_MouseDown(object sender, MouseButtonEventArgs e)
		{
			if (e.ClickCount != 2)
			{
				Move.IsMoving = true;
				Move.MouseFirstPosition = e.GetPosition(_inkCanvas);
				Move.ImageFirstPosition.X = InkCanvas.GetLeft((Image)sender);
				Move.ImageFirstPosition.Y = InkCanvas.GetTop((Image)sender);
				Move.ImageControl = (Image)sender;
			}
		}

		private void btnClose_Click(object sender, RoutedEventArgs e)
		{
			_inkCanvas.MouseMove -= inkCanvas__MouseMove;
			_inkCanvas.MouseUp -= inkCanvas__MouseUp;
			this.CroppedImageClosed?.Invoke(this);
		}

		private void sliderZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
		{
			if (_imageUploaded)
			{
				PlaceCroppedImage(sliderZoom.Value);
			}
		}

		private void BtnZoomOut_OnClick(object sender, RoutedEventArgs e)
		{
			sliderZoom.Value -= 0.15;
		}

		private void BtnZoomIn_OnClick(object sender, RoutedEventArgs e)
		{
			sliderZoom.Value += 0.15;
		}

		[DebuggerNonUserCode]
		[GeneratedCode("PresentationBuildTasks", "4.0.0.0")]
		public void InitializeComponent()
		{
			if (!_contentLoaded)
			{
				_contentLoaded = true;
				Application.LoadComponent(this, new Uri("/AllaNia;component/usercontrols/croppedimage.xaml", UriKind.Relative));
			}
		}

		[GeneratedCode("PresentationBuildTasks", "4.0.0.0")]
		[DebuggerNonUserCode]
		[EditorBrowsable(EditorBrowsableState.Never)]
		void IComponentConnector.Connect(int connectionId, object target)
		{
			switch (connectionId)
			{
				case 1:
					brdtestTool = (Border)target;
					break;
				case 2:
					btnZoomOut = (Button)target;
					btnZoomOut.Click += BtnZoomOut_OnClick;
					break;
				case 3:
					sliderZoom = (Slider)target;
					sliderZoom.ValueChanged += sliderZoom_ValueChanged;
					break;
				case 4:
					btnZoomIn = (Button)target;
					btnZoomIn.Click += BtnZoomIn_OnClick;
					break;
				case 5:
					btnKapat = (Button)target;
					btnKapat.Click += btnClose_Click;
					break;
				default:
					_contentLoaded = true;
					break;
			}
		}
	}
}
