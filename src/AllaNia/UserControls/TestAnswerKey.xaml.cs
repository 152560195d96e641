/*
 * Builds one row of an answer key when the control loads: the question number, then either a
 * written answer compared with the expected one or a row of lettered choice boxes marked against
 * it. Both answers are trimmed and upper-cased once in the constructor, so comparisons ignore case
 * and surrounding spaces. In written mode a horizontal StackPanel shows the student's answer alone
 * when it is right, or the student's answer, a slash and the expected answer otherwise. In choice
 * mode one Option control per choice is added to stackSecenekler. An exception during the build is
 * reported through CommonService instead of being thrown.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using AllaNia.Core.Enums;
using AllaNia.Core.Services;

// ReSharper disable CheckNamespace

namespace AllaNia.UserControls {

    public partial class TestAnswerKey {

        private readonly int _secenekSayisi;
        private readonly int _soruNo;
        private readonly string _dogruCevap;
        private readonly string _ogrenciCevap;
        private readonly bool _yaziliCevap;

        public TestAnswerKey(int secenekSayisi, int soruNo, string dogruCevap, string ogrenciCevap, bool yaziliCevap) {
            InitializeComponent();
            _secenekSayisi = secenekSayisi;
            _soruNo = soruNo;
            // Both answers are normalised here, so "b " and "B" compare equal later. A null
            // argument throws here, before Loaded is hooked.
            _dogruCevap = dogruCevap.ToUpper().Trim();
            _ogrenciCevap = ogrenciCevap.Trim().ToUpper();
            _yaziliCevap = yaziliCevap;

            Loaded += usrTestCevapAnahtari_Loaded;
        }

        private void usrTestCevapAnahtari_Loaded(object sender, RoutedEventArgs e) {
            try
            {
                // The number is shown with a trailing dot, so 7 reads "7.".
                txtsoruNo.Text = _soruNo + ".";

                if (_yaziliCevap) {

                    var stack = new StackPanel { Orientation = Orientation.Horizontal };

                    var lblDogruCevap = new TextBlock {
                        Text = _dogruCevap
                    };

                    var lblOgrenciCevap = new TextBlock {
                        Text = _ogrenciCevap
                    };

                    var lbl = new TextBlock {
                        Text = @"/",
                        Margin = new Thickness(5, 0, 5, 0)
                    };

                    // No student answer: both sides are drawn in gray, any empty side as "-", and
                    // the method returns so none of the coloured branches below run. An empty
                    // expected answer together with an empty student answer also ends here, not in
                    // the correct branch.
                    if (_ogrenciCevap == "") {
                        lblOgrenciCevap.Text = "-";
                        lblOgrenciCevap.Foreground = new SolidColorBrush(Colors.Gray);

                        lblDogruCevap.Foreground = new SolidColorBrush(Colors.Gray);
                        lblDogruCevap.Text = _dogruCevap == "" ? "-" : _dogruCevap;

                        stack.Children.Add(lblOgrenciCevap);
                        stack.Children.Add(lbl);
                        stack.Children.Add(lblDogruCevap);

                        stack.VerticalAlignment = VerticalAlignment.Center;
                        stackSecenekler.Children.Add(stack);
                        return;
                    }


                    // A match counts as correct only when the expected answer is non-empty. Then
                    // only the student's answer is shown, in the colour this control uses for
                    // correct answers.
                    if (_ogrenciCevap == _dogruCevap && _dogruCevap != "") {
                        //Doğru cevap verilmiş.
                        lblOgrenciCevap.Text = _ogrenciCevap;
                        lblOgrenciCevap.Foreground = new SolidColorBrush(Color.FromRgb(111, 177, 44));

                        stack.Children.Add(lblOgrenciCevap);

                        stack.VerticalAlignment = VerticalAlignment.Center;
                        stackSecenekler.Children.Add(stack);
                    }


                    // Equal answers reach this point only after the branch above has added its
                    // row, so returning here prevents a second row. The code below handles a wrong
                    // answer: student "A" against expected "C" shows A / C, with A in the
                    // wrong-answer colour and C in the correct-answer colour.
                    if (_ogrenciCevap == _dogruCevap)
                        return;

                    lblOgrenciCevap.Text = _ogrenciCevap;
                    lblOgrenciCevap.Foreground = new SolidColorBrush(Color.FromRgb(244, 44, 44));

                    lblDogruCevap.Foreground = new SolidColorBrush(Color.FromRgb(111, 177, 44));
                    lblDogruCevap.Text = _dogruCevap == "" ? "-" : _dogruCevap;

                    stack.Children.Add(lblOgrenciCevap);
                    stack.Children.Add(lbl);
                    stack.Children.Add(lblDogruCevap);

                    stack.VerticalAlignment = VerticalAlignment.Center;

                    stackSecenekler.Children.Add(stack);
                } else {
                    // Choice mode: one Option per choice, lettered from A by adding x to character
                    // code 65, so four choices give A, B, C, D. An answer outside those letters
                    // marks no box.
                    for (var x = 0; x < _secenekSayisi; x++) {

                        var harf = Convert.ToChar((65 + x)).ToString();

                        var ss = new Option { Answer = harf };
                        ss.brdSecenek.BorderThickness = new Thickness(1);
                        ss.txtCevap.FontWeight = FontWeights.Normal;
                        ss.txtCevap.FontSize = 16;
                        ss.brdSecenek.Width = 22;
                        ss.brdSecenek.Height = 22;
                        ss.Height = 28;
                        ss.Width = 24;

                        // Only the box the student picked gets a True or False status. When the
                        // pick was wrong, the box with the expected letter gets green bold text
                        // instead, so a wrong row shows both the pick and the key. An empty pick
                        // marks no box but still highlights the expected one.
                        if (harf == _ogrenciCevap) {
                            if (_ogrenciCevap == _dogruCevap)
                                ss.SetStatus(AnswerResult.True);
                            if (_ogrenciCevap != _dogruCevap)
                                ss.SetStatus(AnswerResult.False);
                        }

                        if (harf == _dogruCevap && _ogrenciCevap != _dogruCevap) {
                            ss.txtCevap.Foreground = new SolidColorBrush(Colors.Green);
                            ss.txtCevap.FontWeight = FontWeights.Bold;
                        }

                        stackSecenekler.Children.Add(ss);
                    }
                }

            }
            catch (Exception ex)
            {
                CommonService.ShowMessage(ex.Message, "", "E264");
            }

        }

    }
}
