using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;
using System.Windows.Media.Imaging;

namespace AllaNia.UserControls
{
	public class RootQuestionControl : Window, IComponentConnector
	{
		public int rootQuestionIdPub;

		internal Grid grdPerdeZemin;

		internal Image rootQuestionImage;

		internal Button btnKapat;

		internal System.Windows.Shapes.Path p5;

		private bool _contentLoaded;

		public RootQuestionControl(Question rootQuestion)
		{
			rootQuestionIdPub = rootQuestion.QuestionId;
			InitializeComponent();
			base.StateChanged += Window_StateChanged;
			RenderQuestionImage(rootQuestion);
		}

		public void RenderQuestionImage(Question rootQuestion)
		{
			BitmapFrame bitmapFrame = ToImage(rootQuestion.Page, (int)rootQuestion.QuestionPositionLeft, (int)rootQuestion.QuestionPositionTop, (int)rootQuestion.W, (int)rootQuestion.H);
			double num = bitmapFrame.PixelWidth;
			double num2 = bitmapFrame.PixelHeight;
			double width = num;
			double height = num2;
			if (num > MainWindow.BoardWidth * 0.7 || num2 > MainWindow.BoardHeight * 0.65)
			{
				double num3 = Math.Min(MainWindow.BoardWidth * 0.7 / num, MainWindow.BoardHeight * 0.65 / num2);
				width = num3 * (double)bitmapFrame.PixelWidth;
				height = num3 * (double)bitmapFrame.PixelHeight;
			}
			base.Width = width;
			base.Height = height;
			rootQuestionImage.Source = bitmapFrame;
		}

		private void btnClose_Click(object sender, RoutedEventArgs e)
		{
			Close();
		}

		private void Window_StateChanged(object sender, EventArgs e)
		{
			if (base.WindowState == WindowState.Maximized)
			{
				base.WindowState = WindowState.Normal;
			}
		}

		private void _MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			DragMove();
		}

		public BitmapFrame ToImage(int sayfaNo, int x, int y, int width, int height)
		{
			using (MemoryStream stream = new MemoryStream(CommonService.Encrypt(new ResourceManager(CommonService.Resources.PageResource, System.Reflection.Assembly.GetExecutingAssembly()).GetObject("Page" + sayfaNo + "." + AppSettingsModel.PageImageExtension) as byte[])))
			{
				BitmapImage bitmapImage = new BitmapImage();
				bitmapImage.BeginInit();
				bitmapImage.CacheOption = BitmapCacheOption.OnLoad;
				bitmapImage.StreamSource = stream;
				bitmapImage.EndInit();
				int num = width * ((bitmapImage.Format.BitsPerPixel + 7) / 8);
				Int32Rect sourceRect = new Int32Rect(x, y, width, height);
				byte[] array = new byte[num * height];
				bitmapImage.CopyPixels(sourceRect, array, num, 0);
				WriteableBitmap source = new WriteableBitmap(width, height, 96.0, 96.0, bitmapImage.Format, bitmapImage.Palette);
				source.WritePixels(new Int32Rect(0, 0, width, height), array, num, 0);
				return BitmapFrame.Create(source);
			}
		}

		[DebuggerNonUserCode]
		[GeneratedCode("PresentationBuildTasks", "4.0.0.0")]
		public void InitializeComponent()
		{
			if (!_contentLoaded)
			{
				_contentLoaded = true;
				Application.LoadComponent(this, new Uri("/AllaNia;component/usercontrols/rootquestioncontrol.xaml", UriKind.Relative));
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
					((RootQuestionControl)target).MouseDown += _MouseLeftButtonDown;
					break;
				case 2:
					grdPerdeZemin = (Grid)target;
					break;
				case 3:
					rootQuestionImage = (Image)target;
					break;
				case 4:
					btnKapat = (Button)target;
					btnKapat.Click += btnClose_Click;
					break;
				case 5:
					p5 = (System.Windows.Shapes.Path)target;
					break;
				default:
					_contentLoaded = true;
					break;
			}
		}
	}
}
