using AllaNia.Core.Enums;
using AllaNia.Core.Events;
using AllaNia.Core.Models;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media.Imaging;

namespace AllaNia.UserControls
{
	public class PlacedMediaElement : UserControl, IComponentConnector
	{
		public ActivitySource ElementTag;

		public ActivityModel ActivityModel;

		private readonly double _left;

		private readonly double _top;

		internal Image imgIcon;

		private bool _contentLoaded;

		public event IconClickedEvetnHandler IconClicked;

		public PlacedMediaElement(ActivitySource elemanTag, double areaTop, double areaLeft)
		{
			InitializeComponent();
			ElementTag = elemanTag;
			_left = areaLeft;
			_top = areaTop;
			base.Loaded += usrEleman_Loaded;
			base.PreviewMouseUp += usrEleman_PreviewMouseUp;
			TouchDown += usrEleman_PreviewMouseUp;
		}

		private void usrEleman_PreviewMouseUp(object sender, EventArgs e)
		{
			this.IconClicked?.Invoke(this, _top, _left);
		}

		private void usrEleman_Loaded(object sender, RoutedEventArgs e)
		{
			LoadIcons();
		}

		private void LoadIcons()
		{
			string iconName = null;
			switch (ElementTag.IconImage)
			{
				case Icon.Sound:
					iconName = "sound";
					break;
				case Icon.Video:
					iconName = "video";
					break;
				case Icon.Link:
					iconName = "link";
					break;
			}
			if (!string.IsNullOrEmpty(iconName))
			{
				imgIcon.Source = new BitmapImage(new Uri("pack://application:,,,/AllaNia;component/Resources/" + iconName + ".png"));
			}
		}

		[DebuggerNonUserCode]
		[GeneratedCode("PresentationBuildTasks", "4.0.0.0")]
		public void InitializeComponent()
		{
			if (!_contentLoaded)
			{
				_contentLoaded = true;
				Application.LoadComponent(this, new Uri("/AllaNia;component/usercontrols/placedmediaelement.xaml", UriKind.Relative));
			}
		}

		[GeneratedCode("PresentationBuildTasks", "4.0.0.0")]
		[DebuggerNonUserCode]
		[EditorBrowsable(EditorBrowsableState.Never)]
		void IComponentConnector.Connect(int connectionId, object target)
		{
			if (connectionId == 1)
			{
				imgIcon = (Image)target;
			}
			else
			{
				_contentLoaded = true;
			}
		}
	}
}
