/*
 * Lists the active saved presentations as selectable rows and lets the user create, open, edit or
 * delete one. The rows follow Presentation.PresentationList: they are filled on load, grow when
 * CreatePresentation returns a new entry, and shrink after DeletePresentation succeeds. Clicking a
 * row makes it the single selection held in _selectedPresentationDataRow. Open and edit only raise
 * events carrying that row's PresentationData and this window, leaving the work to subscribers.
 * Errors from each action are caught and shown as messages.
 */
using AllaNia.Core.Services;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media;

namespace AllaNia.Presentation
{
	public partial class PresentationControlScreen : Window
	{
		/// <summary>
		/// Raised by the close button before DialogResult is set, so subscribers run while the
		/// window is still open.
		/// </summary>
		public event VoidMethodDelegate PresentationScreenIsClosed;
		public event MethodWithDataDelegate EditPresentationClicked;
		public event MethodWithDataDelegate OpenPresentationClicked;

		/// <summary>
		/// At most one row is selected at a time; null means no selection, which the open, edit and
		/// delete actions reject with a message.
		/// </summary>
		private PresentationDataRow _selectedPresentationDataRow = null;
		private readonly SolidColorBrush _activeColor = new SolidColorBrush(Color.FromRgb(70, 170, 244));     
		private readonly SolidColorBrush _passiveColor = new SolidColorBrush(Color.FromRgb(150, 150, 150));

		// ListeRenklendir
		private SolidColorBrush _renkMouseEnter = new SolidColorBrush(Colors.OrangeRed);
		private SolidColorBrush _renkMouseLeave = new SolidColorBrush(Colors.Transparent);
		private SolidColorBrush _renkSelectedItem = new SolidColorBrush(Color.FromRgb(24, 124, 242));

		public PresentationControlScreen()
		{
			InitializeComponent();
			Loaded += frmSunumKontrolEkrani_Loaded;
		}

		private void frmSunumKontrolEkrani_Loaded(object sender, RoutedEventArgs e)
		{
			KayitliSunumlariGoster();
		}

		/// <summary>
		/// Eğer kaydedilmiş sunum(lar) varsa sunumların listesini göster
		/// </summary>
		private void KayitliSunumlariGoster()
		{
			// A null or empty list leaves the panel without rows.
			if (Presentation.PresentationList == null || !Presentation.PresentationList.Any())
				return;

			foreach (PresentationData sunumInfo in Presentation.PresentationList)
			{
				// Entries whose IsActive is anything other than 1 are not listed.
				if (sunumInfo.IsActive != 1)
					continue;

				ListeyeSatirEkle(sunumInfo);
			}
		}

		private void AnabaslikMouseDown(object sender, MouseButtonEventArgs e)
		{
			DragMove();
		}

		private void btnKapat_Click(object sender, RoutedEventArgs e)
		{
			PresentationScreenIsClosed?.Invoke();

			DialogResult = false;
		}

		private void sunumAc_MouseUp(object sender, MouseButtonEventArgs e)
		{
			try
			{
				if (_selectedPresentationDataRow == null)
					throw new Exception("Listeden açmak istediğiniz sunumu seçiniz!");

				// The window passes itself as the second argument; what opening means is up to the
				// subscriber.
				OpenPresentationClicked?.Invoke(_selectedPresentationDataRow.PresentationData, this);
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "E759");
			}
		}

		private void menu2_MouseLeave(object sender, MouseEventArgs e)
		{
			p2.Fill = _passiveColor;
			t2.Foreground = _passiveColor;
		}

		private void menu2_MouseEnter(object sender, MouseEventArgs e)
		{
			p2.Fill = _activeColor;
			t2.Foreground = _activeColor;
		}

		private void menu1_MouseEnter(object sender, MouseEventArgs e)
		{
			p1.Fill = _activeColor;
			t1.Foreground = _activeColor;
		}

		private void menu1_MouseLeave(object sender, MouseEventArgs e)
		{
			p1.Fill = _passiveColor;
			t1.Foreground = _passiveColor;
		}

		private void menu1_MouseUp(object sender, MouseButtonEventArgs e)
		{
			try
			{
				InputBox frm = new InputBox("Sunumunuza bir isim veriniz:");
				// The default name comes from the list count: with 3 entries the box starts as
				// 'Sunum - 4', and with none or a null list as 'Sunum - 1'. The count includes
				// inactive entries, so it can exceed the number of visible rows.
				frm.Text = "Sunum - " + (Presentation.PresentationList != null && Presentation.PresentationList.Count() != 0 ? Presentation.PresentationList.Count() + 1 : 1);
				if (frm.ShowDialog() != true)
					return;

				var yeniSunumInfo = Presentation.CreatePresentation(frm.Text);
				// A null result means nothing was created, so no row is added.
				if (yeniSunumInfo == null)
					return;

				ListeyeSatirEkle(yeniSunumInfo);      
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "E728");
			}
		}

		/// <summary>
		///  - Yeni oluşturuldu
		///  - Var olan sunumlar listeleniyor
		/// </summary>
		private void ListeyeSatirEkle(PresentationData sunumInfo)
		{
			var sunumSatirCtrl = new PresentationDataRow();
			// Each row reports its MouseDown to this window, which tracks the selection.
			sunumSatirCtrl.MouseDown += sunumSatirCtrl_MouseDown;
			sunumSatirCtrl.PresentationData = sunumInfo;

			stackSunumlar.Children.Add(sunumSatirCtrl);
		}

		private void sunumSatirCtrl_MouseDown(object sender, MouseButtonEventArgs e)
		{
			// The previous row is deselected first so that only one row shows the selected colour.
			if (_selectedPresentationDataRow != null)
				_selectedPresentationDataRow.IsSelected = false;

			// If the sender is not a PresentationDataRow, the cast gives null and the selection is
			// left empty.
			_selectedPresentationDataRow = sender as PresentationDataRow;
			if (_selectedPresentationDataRow == null)
				return;

			_selectedPresentationDataRow.IsSelected = true;
		}

		private void menu3_MouseEnter(object sender, MouseEventArgs e)
		{
			p3.Fill = _activeColor;
			t3.Foreground = _activeColor;
		}

		private void menu3_MouseLeave(object sender, MouseEventArgs e)
		{
			p3.Fill = _passiveColor;
			t3.Foreground = _passiveColor;
		}

		private void SunumDuzenle_MouseUp(object sender, MouseButtonEventArgs e)
		{
			try
			{
				if (_selectedPresentationDataRow == null)
					throw new Exception("Listeden düzenlemek istediğiniz sunumu seçiniz!");

				EditPresentationClicked?.Invoke(_selectedPresentationDataRow.PresentationData, this);
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "E734");
			}
		}

		private void menu4_MouseEnter(object sender, MouseEventArgs e)
		{
			p4.Fill = _activeColor;
			t4.Foreground = _activeColor;
		}

		private void menu4_MouseLeave(object sender, MouseEventArgs e)
		{
			p4.Fill = _passiveColor;
			t4.Foreground = _passiveColor;
		}

		private void SunumSilMouseUp(object sender, MouseButtonEventArgs e)
		{
			try
			{
				if (_selectedPresentationDataRow == null)
					throw new Exception("Listeden silmek istediğiniz sunumu seçiniz!");

				// Silinsin mi?
				if (CommonService.ShowMessage("'" + _selectedPresentationDataRow.PresentationData.PresentationName + "' isimli sunum silinecek. Devam edilsin mi?",
					"Onay",
					MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.No)
					return;

				// If deletion reports failure, the row stays listed and selected.
				if (!Presentation.DeletePresentation(_selectedPresentationDataRow.PresentationData))
					return;

				CommonService.ShowMessage("Sunum silindi", "Bilgi", "");

				stackSunumlar.Children.Remove(_selectedPresentationDataRow);

				// The selection is reset so the next action needs a new pick instead of pointing
				// at the removed row.
				_selectedPresentationDataRow = null;
			}
			catch (Exception ex)
			{
				CommonService.ShowMessage(ex.Message, "", "E730");
			}
		}
	}
}
