/*
 * Shows one saved presentation as a list row with its name and creation time. The row turns
 * orange-red while the mouse is over it and blue while selected. The hosting list sets IsSelected,
 * and leaving the row restores the colour matching that flag.
 */
using AllaNia.Core.Services;
using AllaNia.Core.Models;
using System;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace AllaNia.Presentation
{
	public partial class PresentationDataRow : UserControl
	{
		private bool _isSelected;
		private PresentationData _s;

		public bool IsSelected
		{
			get { return _isSelected; }
			set
			{
				_isSelected = value;
				Background = _isSelected
					? new SolidColorBrush(Color.FromRgb(24, 124, 242))
					: new SolidColorBrush(Colors.Transparent);
			}
		}

		public PresentationData PresentationData
		{
			get { return _s; }
			set
			{
				_s = value;
				// A null value is stored, but the texts from the previous value stay on screen.
				if (_s == null)
					return;

				txtSunumAdi.Text = _s.PresentationName;
				// CreatedDateTick is read as DateTime ticks and shown as day, abbreviated month,
				// four-digit year and 24-hour time, with two spaces after the comma.
				txtTarih.Text = new DateTime(_s.CreatedDateTick).ToString("d MMM yyyy,  HH:mm");
			}
		}

		public PresentationDataRow()
		{
			InitializeComponent();

			MouseEnter += usrSunumDataSatir_MouseEnter;
			MouseLeave += usrSunumDataSatir_MouseLeave;
		}

		private void usrSunumDataSatir_MouseLeave(object sender, MouseEventArgs e)
		{
			Background = IsSelected
				? new SolidColorBrush(Color.FromRgb(24, 124, 242))
				: new SolidColorBrush(Colors.Transparent);
		}

		private void usrSunumDataSatir_MouseEnter(object sender, MouseEventArgs e)
		{
			Background = new SolidColorBrush(Colors.OrangeRed);
		}
	}
}
