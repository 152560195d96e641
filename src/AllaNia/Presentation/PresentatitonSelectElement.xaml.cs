/*
 * A clickable element that toggles its own selection on each mouse press. Each change turns its
 * colour bar green or grey and raises PresentaitonIsSelected or PresentaitonIsCanceled with the
 * ActivitySource given at construction. Because the setter raises the events, setting IsSelected
 * from code fires them too, even when the value is unchanged.
 */
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using AllaNia.Core.Services;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;

namespace AllaNia.Presentation
{
	public partial class PresentatitonSelectElement : UserControl
	{
		public event MethodWithDataDelegate PresentaitonIsSelected;
		public event MethodWithDataDelegate PresentaitonIsCanceled;

		private bool _isSelected = false;
		public ActivitySource ElementInfo = null;
		public bool IsSelected
		{
			get { return _isSelected; }
			set
			{
				_isSelected = value;
				if (_isSelected)
				{
					brdRenk.Background = new SolidColorBrush(Color.FromRgb(35, 255, 105));
					PresentaitonIsSelected?.Invoke(ElementInfo, this);
				}
				else
				{
					brdRenk.Background = new SolidColorBrush(Color.FromRgb(193, 193, 193));
					PresentaitonIsCanceled?.Invoke(ElementInfo, this);
				}
			}
		}

		public PresentatitonSelectElement(ActivitySource elemanTag)
		{
			InitializeComponent();
			ElementInfo = elemanTag;

			this.MouseDown += usrSunumElemanSec_MouseDown;
		}

		private void usrSunumElemanSec_MouseDown(object sender, MouseButtonEventArgs e)
		{
			IsSelected = !IsSelected;
		}
	}
}
