/*
 * Shows a book's home page: its cover, its title details, the publisher's logo, and buttons that
 * raise events for the host to handle. All loading waits for the Loaded event. The cover and the
 * publisher settings are read from bytes run through CommonService.Encrypt and
 * EncDec.ByteEncryptDecrypt before they are used. Clicks on Book and Presentation first set
 * CommonService.BookMode and then raise their events, so subscribers see the new mode. Most
 * failures are reported through CommonService.ShowMessage with a code string rather than thrown.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Effects;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using Newtonsoft.Json;
using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using Path = System.Windows.Shapes.Path;

namespace AllaNia.HomePage
{
	/// <summary>
	/// Interaction logic for UserHomePage.xaml
	/// </summary>
	public partial class UserHomePage : UserControl
	{
		/// <summary>
		/// The control raises these events with no arguments and does nothing if no handler is
		/// attached. The host decides what each one opens.
		/// </summary>
		public event VoidMethodDelegate BookClicked;
		public event VoidMethodDelegate ExamClicked;
		public event VoidMethodDelegate PresentationClicked;
		public event VoidMethodDelegate LibraryClicked;

		private readonly BookInfo _bookInfo;
		private LibrarySetting _settings;

		/// <summary>
		/// Errors from InitializeComponent are caught and shown with code E396, so the page can
		/// exist half built. WPF raises Loaded each time the control joins a visual tree, so the
		/// loading steps run again if it is re-added.
		/// </summary>
		public UserHomePage(BookInfo book)
		{
			try
			{
				InitializeComponent();
				_bookInfo = book;

				Loaded += usrAnaSayfa_Loaded;
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "E396");
			}
		}

		private void usrAnaSayfa_Loaded(object sender, RoutedEventArgs e)
		{
			if (!AppSettingsModel.ShowDeveloperLogo)
				imgDeveloperLogo.Visibility = Visibility.Hidden;

			// LoadBookCover and LoadPublisherInfo catch their own errors, so one failure does not
			// stop the steps after it.
			LoadBookCover();
			DisplayBookInfo();
			LoadPublisherInfo();
		}

		private void DisplayBookInfo()
		{
			try
			{
				// A null book throws here, and the catch below shows the message with code E568,
				// so no fields are filled.
				if (_bookInfo == null)
					throw new Exception("Kitap bilgileri görüntülenemiyor.");

				if (_bookInfo.ClassName != null)
					txtSinif.Text = _bookInfo.ClassName;
				else
					txtSinif.Visibility = Visibility.Collapsed;

				if (_bookInfo.BookName != null)
					txtDokumanAdi.Text = _bookInfo.BookName;
				else
					txtDokumanAdi.Visibility = Visibility.Collapsed;

				// A null TypeName leaves whatever text the XAML gives this element, and the
				// element stays visible.
				if (_bookInfo.TypeName != null) txtTurAdi.Text = _bookInfo.TypeName.ToUpper();

				// The presentation and exam buttons are hidden when the book does not offer those
				// modes.
				if (!_bookInfo.Presentation) stackSunum.Visibility = Visibility.Collapsed;
				if (!_bookInfo.Exam) stackSinav.Visibility = Visibility.Collapsed;
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "E568");
			}
		}

		private void LoadBookCover()
		{
			try
			{
				var coverPath = CommonService.Paths.BaseBookDirectory +
				                @"\Book\Images\Pages\Thumbs\cover." + AppSettingsModel.ThumbImageExtension;
				// A missing cover file and any read or decode error both lead to LoadDefaultCover.
				if (File.Exists(coverPath))
					using (var fileStream = new FileStream(coverPath, FileMode.Open, FileAccess.Read))
					{
						var memoryStream = new MemoryStream();
						fileStream.CopyTo(memoryStream);
						// The file bytes go through CommonService.Encrypt, and its output is what
						// gets decoded as the image.
						using (var decMemoryS =
						       new MemoryStream(CommonService.Encrypt(memoryStream.ToArray())))
						{
							var decryptedImg = BitmapFrame.Create(decMemoryS,
								BitmapCreateOptions.PreservePixelFormat, BitmapCacheOption.OnLoad);
							imgKapakResmi.Width = 250;
							imgKapakResmi.Source = decryptedImg;
						}
					}
				else
					LoadDefaultCover();
			}
			catch (Exception)
			{
				LoadDefaultCover();
			}
		}

		private static void LoadDefaultCover()
		{
		}

		private void txtWebUrl_MouseDown(object sender, MouseButtonEventArgs e)
		{
			try
			{
				if (!_bookInfo.WebSite.StartsWith("http"))
				{
					if (!_bookInfo.WebSite.StartsWith("www"))
						_bookInfo.WebSite = "www." + _bookInfo.WebSite;
					_bookInfo.WebSite = "http://" + _bookInfo.WebSite;
				}

				Process.Start(_bookInfo.WebSite);
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "");
			}
		}

		private void btnInfo_MouseEnter(object sender, MouseEventArgs e)
		{
			p1.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
		}

		private void btnInfo_MouseLeave(object sender, MouseEventArgs e)
		{
			p1.Fill = new SolidColorBrush(Colors.WhiteSmoke);
		}

		public void LoadPublisherInfo()
		{
			try
			{
				// LoadSettings must run first, because the logo size below is read from _settings.
				LoadSettings();
				var rm = new System.Resources.ResourceManager(CommonService.Resources.SettingsResource,
					Assembly.GetExecutingAssembly());
				if (rm.GetObject("logo") is byte[] ba)
				{
					System.Drawing.Bitmap bitmap;

					using (var ms = new MemoryStream(ba))
					{
						bitmap = new System.Drawing.Bitmap(ms);
					}

					// The logo is decoded with System.Drawing and then turned into a WPF
					// BitmapSource through a GDI bitmap handle.
					var src = System.Windows.Interop.Imaging.CreateBitmapSourceFromHBitmap(
						bitmap.GetHbitmap(),
						IntPtr.Zero,
						Int32Rect.Empty,
						BitmapSizeOptions.FromEmptyOptions());
					imgYayineviAdi.Width = _settings.LogoWidth;
					imgYayineviAdi.Height = _settings.LogoHeight;
					imgYayineviAdi.Source = src;
				}
				else
				{
					imgYayineviAdi.Visibility = Visibility.Collapsed;
				}
			}
			catch (Exception)
			{
			}
		}

		private void LoadSettings()
		{
			try
			{
				// _settings is created before the resource is read. If a later step fails, it
				// keeps LibrarySetting's defaults and LoadPublisherInfo can still use it.
				_settings = new LibrarySetting();
				var encBase64 = new System.Resources.ResourceManager(CommonService.Resources.LibraryResource,
						Assembly.GetExecutingAssembly())
					.GetObject("Publisher.library") as byte[];
				var decBase64 = EncDec.ByteEncryptDecrypt(encBase64);
				var setting =
					JsonConvert.DeserializeObject<LibrarySetting>(Encoding.UTF8.GetString(decBase64));
				// Only the four logo position and size values are copied from the stored settings.
				_settings.LogoWidth = setting.LogoWidth;
				_settings.LogoHeight = setting.LogoHeight;
				_settings.LogoTop = setting.LogoTop;
				_settings.LogoLeft = setting.LogoLeft;
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message);
			}
		}

		private void brdKitaplik_MouseEnter(object sender, MouseEventArgs e)
		{
			p2.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
		}

		private void brdKitaplik_MouseLeave(object sender, MouseEventArgs e)
		{
			p2.Fill = new SolidColorBrush(Color.FromRgb(150, 150, 150));
		}

		private void brdKitaplik_MouseDown(object sender, MouseButtonEventArgs e)
		{
			LibraryClicked?.Invoke();
		}

		private void brdKapat_MouseDown(object sender, MouseButtonEventArgs e)
		{
			// Shutdown ends the whole application, not just this page.
			Application.Current.Shutdown();
		}

		private void brdKapat_MouseEnter(object sender, MouseEventArgs e)
		{
			p3.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
		}

		private void brdKapat_MouseLeave(object sender, MouseEventArgs e)
		{
			p3.Fill = new SolidColorBrush(Color.FromRgb(150, 150, 150));
		}

		private void brdKitapAc_MouseEnter(object sender, MouseEventArgs e)
		{
			p4.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
		}

		private void brdKitapAc_MouseLeave(object sender, MouseEventArgs e)
		{
			p4.Fill = new SolidColorBrush(Color.FromRgb(150, 150, 150));
		}

		private void brdKitapAc_MouseDown(object sender, MouseButtonEventArgs e)
		{
			// The mode is set before the event is raised, so handlers can read it.
			CommonService.BookMode = BookModes.Normal;
			BookClicked?.Invoke();
		}

		private void brdSunum_MouseEnter(object sender, MouseEventArgs e)
		{
			p5.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
		}

		private void brdSunum_MouseLeave(object sender, MouseEventArgs e)
		{
			p5.Fill = new SolidColorBrush(Color.FromRgb(150, 150, 150));
		}

		private void brdSunum_MouseDown(object sender, MouseButtonEventArgs e)
		{
			CommonService.BookMode = BookModes.PreparePresentation;
			PresentationClicked?.Invoke();
		}

		private void brdSinav_MouseEnter(object sender, MouseEventArgs e)
		{
			p6.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
		}

		private void brdSinav_MouseLeave(object sender, MouseEventArgs e)
		{
			p6.Fill = new SolidColorBrush(Color.FromRgb(150, 150, 150));
		}

		private void brdSinav_MouseDown(object sender, MouseButtonEventArgs e)
		{
			// The exam click leaves CommonService.BookMode as it is.
			ExamClicked?.Invoke();
		}
	}
}
