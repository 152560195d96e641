using AllaNia.Core.Enums;
using AllaNia.Core.Models;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media;

namespace AllaNia.UserControls
{
	public class OpenEndAnswer : UserControl, IComponentConnector
	{
		public AnswerResult Status;

		private string _answer;

		internal Border brdInfo;

		internal TextBlock txtQuestionNo;

		internal Border brdTextCevap;

		internal TextBlock txtCevap;

		internal Border brdImageCevap;

		internal Image acikUcluResimCevap;

		private bool _contentLoaded;

		public string Answer
		{
			get { return _answer; }
			set
			{
				_answer = value;
				txtCevap.Text = _answer;
			}
		}

		public bool IsHint
		{
			set
			{
				if (value)
				{
					brdTextCevap.BorderBrush = new SolidColorBrush(Color.FromRgb(111, 177, 44));
					txtCevap.Foreground = new SolidColorBrush(Color.FromRgb(111, 177, 44));
				}
			}
		}

		public OpenEndAnswer(Question question)
		{
			InitializeComponent();
			txtQuestionNo.Text = $"Cevap {question.QuestionNo}";
		}

		public void SetStatus(AnswerResult sonuc)
		{
			Status = sonuc;
			switch (sonuc)
			{
				case AnswerResult.True:
					brdTextCevap.Background = new SolidColorBrush(Color.FromRgb(111, 177, 44));
					brdTextCevap.BorderBrush = new SolidColorBrush(Colors.Black);
					txtCevap.Foreground = new SolidColorBrush(Colors.Black);
					break;
				case AnswerResult.False:
					brdTextCevap.Background = new SolidColorBrush(Color.FromRgb(244, 44, 44));
					brdTextCevap.BorderBrush = new SolidColorBrush(Colors.Black);
					txtCevap.Foreground = new SolidColorBrush(Colors.Black);
					break;
				case AnswerResult.Empty:
				case AnswerResult.Null:
					brdTextCevap.Background = new SolidColorBrush(Colors.Transparent);
					brdTextCevap.BorderBrush = new SolidColorBrush(Color.FromRgb(150, 150, 150));
					txtCevap.Foreground = new SolidColorBrush(Color.FromRgb(150, 150, 150));
					break;
			}
		}

		[DebuggerNonUserCode]
		[GeneratedCode("PresentationBuildTasks", "4.0.0.0")]
		public void InitializeComponent()
		{
			if (!_contentLoaded)
			{
				_contentLoaded = true;
				Application.LoadComponent(this, new Uri("/AllaNia;component/usercontrols/openendanswer.xaml", UriKind.Relative));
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
					brdInfo = (Border)target;
					break;
				case 2:
					txtQuestionNo = (TextBlock)target;
					break;
				case 3:
					brdTextCevap = (Border)target;
					break;
				case 4:
					txtCevap = (TextBlock)target;
					break;
				case 5:
					brdImageCevap = (Border)target;
					break;
				case 6:
					acikUcluResimCevap = (Image)target;
					break;
				default:
					_contentLoaded = true;
					break;
			}
		}
	}
}
