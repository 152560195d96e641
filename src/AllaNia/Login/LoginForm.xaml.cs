/*
 * Shows a draggable login dialog that asks for a mail address and, when the constructor flag is
 * set, a password. Pressing OK, or Return in the password box, runs Enter, which validates the
 * input and closes the dialog with DialogResult true. With the flag set, the pair is checked
 * through CommonService.VerifyUser and stored in UserLoginInfo. Without it, the password border is
 * collapsed on load and only a loose mail check is done.
 */
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;

namespace AllaNia.Login
{
	//A220 Email adresini kontrol et!

	public partial class LoginForm : Window
	{
		private readonly bool _dokIndirIcinParolaGerekli;
		/// <summary>
		/// Filled only when the password path succeeds; in the mail-only path it keeps the values
		/// of a freshly created UserInfo.
		/// </summary>
		public UserInfo UserLoginInfo = new UserInfo();

		public LoginForm(bool dokIndirIcinParolaGerekli)
		{
			InitializeComponent();

			_dokIndirIcinParolaGerekli = dokIndirIcinParolaGerekli;
			MouseLeftButtonDown += frmLogin_MouseLeftButtonDown;
			Loaded += frmLogin_Loaded;
		}

		private void frmLogin_Loaded(object sender, RoutedEventArgs e)
		{
			// The password border stays visible only when a password is required; otherwise it is
			// collapsed once the window has loaded.
			if (_dokIndirIcinParolaGerekli)
				return;

			brdParola.Visibility = Visibility.Collapsed;
		}

		private void frmLogin_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
		{
			DragMove();
		}

		private void txtMail_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.Key == Key.Return)
			{
				txtParola.Focus();
				return;
			}

			txtIpucu1.Text = txtMail.Text.Trim() != "" ? "" : "Mail";
		}

		private void btnIptal_Click(object sender, RoutedEventArgs e)
		{
			DialogResult = false;
		}

		private void Enter()
		{
			try
			{
				var txt = txtMail.Text.Trim();
				var parola = txtParola.Password.Trim();
				// Exceptions thrown here are caught below and shown as messages, so any validation
				// failure leaves the dialog open.
				if (txt == "")
					throw new Exception("Mail adresinizi giriniz.");

				// Eğer bu Login, doküman indirmek için kulllanılıyorsa
				// parola ile beraber GercekAbone mi kontrol et
				if (_dokIndirIcinParolaGerekli)
				{
					if (parola == "")
						throw new Exception("Parolanızı giriniz.");

					// An empty string from VerifyUser means success; any other value is the error
					// text shown to the user.
					string hata = CommonService.VerifyUser(txt, parola);
					if (hata != "")
					{
						CommonService.ShowMessage(hata, "", "");
						// Only the password is cleared and refocused for retyping; the mail
						// address is kept.
						txtParola.Password = "";

						txtParola.Focus();
						return;
					}

					UserLoginInfo.Mail = txt;
					UserLoginInfo.Password = parola;

					DialogResult = true;
				}
				else
				{
					// This is only a shape check: 'a@b' fails for lack of a dot, while 'a.b@c'
					// passes.
					if (!txt.Contains('@') || !txt.Contains('.'))
					{
						throw new Exception("Geçerli bir mail adresi giriniz.");
					}

					DialogResult = true;
				}
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "A220");
			}
		}

		private void btnTamam_Click(object sender, RoutedEventArgs e)
		{
			Enter();
		}

		private void txtParola_KeyDown(object sender, KeyEventArgs e)
		{
			txtIpucu2.Text = txtParola.Password.Trim() != "" ? "" : "Parola";

			if (e.Key != Key.Return)
				return;

			// Return in the password box submits the form, the same as the OK button.
			Enter();
		}

		private void btnIptal_MouseEnter(object sender, MouseEventArgs e)
		{
			p1.Fill = new SolidColorBrush(Color.FromRgb(24, 124, 242));
		}

		private void btnIptal_MouseLeave(object sender, MouseEventArgs e)
		{
			p1.Fill = new SolidColorBrush(Colors.WhiteSmoke);
		}
	}
}
