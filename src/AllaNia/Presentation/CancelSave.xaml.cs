/*
 * Shows an image in a draggable confirmation dialog whose OK and Cancel buttons set DialogResult
 * to true or false. Assigning ImgPath loads the picture from disk.
 */
using System.IO;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media.Imaging;

namespace AllaNia.Presentation
{
	public partial class CancelSave : Window
	{
		
		private string _imgPath = "";

		public string ImgPath
		{
			get
			{
				return _imgPath;
			}
			set
			{
				_imgPath = value;

				// A path to a missing file is still stored, but the previously shown image stays
				// in place.
				if (!File.Exists(_imgPath))
					return;

				// With OnLoad, the bitmap is fully decoded before the stream is disposed, so the
				// image outlives the using block.
				byte[] imageData = File.ReadAllBytes(_imgPath);

				// Resim dosyası kaynaktan kilitli olduğundan using bloklarında işlendi
				using (MemoryStream stream = new MemoryStream(imageData))
				{
					imgResim.Source = BitmapFrame.Create(
						stream,
						BitmapCreateOptions.None,
						BitmapCacheOption.OnLoad);
				}
			}
		}

		public CancelSave()
		{
			InitializeComponent();

			MouseLeftButtonDown += frmKaydetIptal_MouseLeftButtonDown;
		}

		private void frmKaydetIptal_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			DragMove();
		}

		private void btnIptal_Click(object sender, RoutedEventArgs e)
		{
			DialogResult = false;
		}

		private void btnTamam_Click(object sender, RoutedEventArgs e)
		{
			DialogResult = true;
		}
	}
}
