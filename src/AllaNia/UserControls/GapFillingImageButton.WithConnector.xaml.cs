using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Shapes;

namespace AllaNia.UserControls
{
	public class GapFillingImageButton : UserControl, IComponentConnector
	{
		private bool _isOpen;

		internal Grid grdCevap;

		internal Viewbox imgSekil;

		internal Path btnIcon;

		private bool _contentLoaded;

		public GapFillingImageButton(double width, double height)
		{
			InitializeComponent();
			imgSekil.Width = width;
			imgSekil.Height = height;
			grdCevap.MouseDown += grdCevap_MouseDown;
			grdCevap.TouchDown += grdCevap_MouseDown;
		}

		private void grdCevap_MouseDown(object sender, EventArgs e)
		{
			SetStatus();
		}

		public void SetStatus()
		{
			_isOpen = !_isOpen;
			if (_isOpen)
			{
				imgSekil.Visibility = Visibility.Visible;
			}
			else
			{
				imgSekil.Visibility = Visibility.Hidden;
			}
		}

		[DebuggerNonUserCode]
		[GeneratedCode("PresentationBuildTasks", "4.0.0.0")]
		public void InitializeComponent()
		{
			if (!_contentLoaded)
			{
				_contentLoaded = true;
				Application.LoadComponent(this, new Uri("/AllaNia;component/usercontrols/gapfillingimagebutton.xaml", UriKind.Relative));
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
					grdCevap = (Grid)target;
					break;
				case 2:
					imgSekil = (Viewbox)target;
					break;
				case 3:
					btnIcon = (Path)target;
					break;
				default:
					_contentLoaded = true;
					break;
			}
		}
	}
}
