using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Reflection;
using System.Resources;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media.Imaging;

namespace AllaNia.UserControls
{
	public class RemoteSolutionImage : UserControl, IComponentConnector
	{
		private readonly Question _question;

		internal Border border;

		internal Grid grdSoru;

		internal Image imgSoru;

		internal TextBlock txtQuestionNo;

		internal Grid grdCozum;

		internal Image imgCozum;

		private bool _contentLoaded;

		public RemoteSolutionImage(Question question)
		{
			try
			{
				InitializeComponent();
				_question = question;
				base.Loaded += solutionImage_Loaded;
				base.Unloaded += solutionImage_Unloaded;
			}
			catch (Exception ex)
			{
				CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
			}
		}

		private void solutionImage_Unloaded(object sender, RoutedEventArgs e)
		{
			imgCozum.Source = null;
			imgSoru.Source = null;
		}

		private void solutionImage_Loaded(object sender, RoutedEventArgs e)
		{
			LoadQuestionImage();
			LoadSoluitonImage();
			txtQuestionNo.Text = $"SORU - {_question.QuestionNo}";
		}

		private void LoadSoluitonImage()
		{
			try
			{
				if (!File.Exists(CommonService.Paths.BaseBookDirectory + "Book\\Video\\QuizVideo\\C_" + _question.QuestionId + ".jpg"))
				{
					if (CommonService.IsOnline())
					{
						_question.VideoSolutionUrl.Replace("https", "http");
					}
					else
					{
						throw new Exception("Çözüm için internet bağlantısı gereklidir.");
					}
				}
				string localPath = CommonService.Paths.BaseBookDirectory + "Book\\Video\\QuizVideo\\C_" + _question.QuestionId + ".jpg";
				using (Stream stream = File.Exists(localPath) ? (Stream)File.OpenRead(localPath) : GetStreamFromUrl(_question.VideoSolutionUrl))
				{
					imgCozum.Source = BitmapFrame.Create(stream, BitmapCreateOptions.None, BitmapCacheOption.OnLoad);
					imgCozum.MaxHeight = imgCozum.Source.Height * 1.5;
					imgCozum.MaxWidth = imgCozum.Source.Width * 1.5;
				}
			}
			catch (Exception ex)
			{
				CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
			}
		}

		private static Stream GetStreamFromUrl(string url)
		{
			byte[] buffer = null;
			using (WebClient webClient = new WebClient())
			{
				buffer = webClient.DownloadData(url);
			}
			return new MemoryStream(buffer);
		}

		private void LoadQuestionImage()
		{
			try
			{
				imgSoru.Source = ToImage(_question);
				imgSoru.MaxHeight = imgSoru.Source.Height * 1.5;
				imgSoru.MaxWidth = imgSoru.Source.Width * 1.5;
			}
			catch (Exception ex)
			{
				CommonService.ShowError(ex.Message, "Hata", "SI", MessageBoxButton.OK, MessageBoxImage.Exclamation);
			}
		}

		public BitmapFrame ToImage(Question question)
		{
			using (MemoryStream stream = new MemoryStream(CommonService.Encrypt(new ResourceManager(CommonService.Resources.PageResource, Assembly.GetExecutingAssembly()).GetObject("Page" + question.Page + "." + AppSettingsModel.PageImageExtension) as byte[])))
			{
				BitmapImage bitmapImage = new BitmapImage();
				bitmapImage.BeginInit();
				bitmapImage.CacheOption = BitmapCacheOption.OnLoad;
				bitmapImage.StreamSource = stream;
				bitmapImage.EndInit();
				int num = (int)question.W * ((bitmapImage.Format.BitsPerPixel + 7) / 8);
				Int32Rect sourceRect = new Int32Rect((int)question.QuestionPositionLeft, (int)question.QuestionPositionTop, (int)question.W, (int)question.H);
				byte[] array = new byte[num * (int)question.H];
				bitmapImage.CopyPixels(sourceRect, array, num, 0);
				WriteableBitmap source = new WriteableBitmap((int)question.W, (int)question.H, 96.0, 96.0, bitmapImage.Format, bitmapImage.Palette);
				source.WritePixels(new Int32Rect(0, 0, (int)question.W, (int)question.H), array, num, 0);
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
				Application.LoadComponent(this, new Uri("/AllaNia;component/usercontrols/remotesolutionimage.xaml", UriKind.Relative));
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
					border = (Border)target;
					break;
				case 2:
					grdSoru = (Grid)target;
					break;
				case 3:
					imgSoru = (Image)target;
					break;
				case 4:
					txtQuestionNo = (TextBlock)target;
					break;
				case 5:
					grdCozum = (Grid)target;
					break;
				case 6:
					imgCozum = (Image)target;
					break;
				default:
					_contentLoaded = true;
					break;
			}
		}
	}
}
