/*
 * Runs a calculator window in which Entry is both the input buffer and the place where results
 * appear. Info shows a pending first operand and operator, and Memory shows an M while the stored
 * value is nonzero. Binary operator buttons move Entry into _value, record the operator in
 * _operator and reset Entry to "0". CalculateResult_Click later combines _value with the new
 * Entry. Unary functions and memory buttons act on Entry at once and set _operator to Clear, which
 * makes the next digit start a fresh number.
 */
using System;
using System.Globalization;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using AllaNia.Core.Models;

namespace AllaNia.Core.UserControls
{
    /// <summary>Представляет калькулятор.</summary>
    public partial class Caclulator : Window
    {
        #region СВОЙСТВА

        /// <summary>Возвращает или задает свойство состояния действия операции в качестве второго аргумента.</summary>
        private enum SecondArgumentAction { None = 0, Add = 1, Substract = 2, Multiply = 3, Divide = 4, Percent = 5, Clear = 6, }

        /// <summary>
        /// Возвращает или задает свойство действия над операцией в качестве второго аргумента.
        /// </summary>
        private SecondArgumentAction _operator;
        private readonly string _decimalDelimiter = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
        /// <summary>
        /// First operand of a pending binary operation. CalculateResult_Click overwrites it with
        /// the second operand after reading it, so after = it holds the last number typed, not the
        /// result.
        /// </summary>
        private double _value;
        /// <summary>
        /// Memory register. Memory.Text shows M only while this value is nonzero, and
        /// MemoryRecall_Click reads it only while that indicator is shown.
        /// </summary>
        private double _memValue;

        #endregion СВОЙСТВА

        #region КОНСТРУКТОРЫ

        /// <summary>Конструктор окна калькулятора.</summary>
        public Caclulator()
        {
            InitializeComponent();
            this.Loaded += Caclulator_Loaded;
        }

        #endregion КОНСТРУКТОРЫ

        #region ОБРАБОТЧИКИ СОБЫТИЙ

        private void Caclulator_Loaded(object sender, RoutedEventArgs e)
        {
            // Hands the root grid to the settings model's SetBg once the window has loaded.
            AppSettingsModel.SetBg(mainGrid);
        }

        private void EditDeleteLast_Click(object sender, RoutedEventArgs e)
        {
            // Drops the last character. When a single character is left, Substring(0, 0) yields an
            // empty string, which the check below catches.
            Entry.Text = Entry.Text.Substring(0, Entry.Text.Length - 1);
            // An empty entry, or a lone minus left by deleting the digit of a negated number such
            // as "-5", becomes "0" again so that later parsing gets a number.
            if (String.IsNullOrEmpty(Entry.Text) || Entry.Text == "-")
            {
                Entry.Text = "0";
            }
        }

        private void EditClearEntry_Click(object sender, RoutedEventArgs e)
        {
            // Clears only the current entry, keeping the pending operator and _value, so 7 + 3 CE
            // 4 = gives 11.
            Entry.Text = "0";
        }

        private void EditClearAll_Click(object sender, RoutedEventArgs e)
        {
            // Resets the pending operation and the first operand; memory is left untouched.
            _operator = SecondArgumentAction.None;
            Entry.Text = "0";
            Info.Text = "";
            _value = 0;
        }

        private void NumberZero_Click(object sender, RoutedEventArgs e)
        {
            // After a result or a unary function, the shown value is discarded so the digit starts
            // a new number. _operator goes back to None so that later digits append.
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            // A lone "0" is replaced rather than extended, so no leading zeros build up; pressing
            // 0 on "0" leaves "0".
            if (Entry.Text == "0")
            {
                Entry.Text = "0";
            }
            else
            {
                Entry.Text += "0";
            }
        }

        private void NumberOne_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            // Same pattern as the zero button: 1 typed on "0" gives "1", and on "12" gives "121".
            if (Entry.Text == "0")
            {
                Entry.Text = "1";
            }
            else
            {
                Entry.Text += "1";
            }
        }

        private void NumberTwo_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "2";
            }
            else
            {
                Entry.Text += "2";
            }
        }

        private void NumberThree_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "3";
            }
            else
            {
                Entry.Text += "3";
            }
        }

        private void NumberFour_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "4";
            }
            else
            {
                Entry.Text += "4";
            }
        }

        private void NumberFife_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "5";
            }
            else
            {
                Entry.Text += "5";
            }
        }

        private void NumberSix_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "6";
            }
            else
            {
                Entry.Text += "6";
            }
        }

        private void NumberSeven_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "7";
            }
            else
            {
                Entry.Text += "7";
            }
        }

        private void NumberEight_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "8";
            }
            else
            {
                Entry.Text += "8";
            }
        }

        private void NumberNine_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (Entry.Text == "0")
            {
                Entry.Text = "9";
            }
            else
            {
                Entry.Text += "9";
            }
        }

        /// <summary>
        /// The separator is appended as is, unless the entry already has one. After a result, the entry restarts from "0", so the
        /// entry becomes "0" followed by the separator.
        /// </summary>
        private void NumberDecimalDot_Click(object sender, RoutedEventArgs e)
        {
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = "0";
                _operator = SecondArgumentAction.None;
            }
            if (!Entry.Text.Contains(_decimalDelimiter))
            {
                Entry.Text = Entry.Text + _decimalDelimiter;
            }
        }

        private void CalculateNegate_Click(object sender, RoutedEventArgs e)
        {
            // Negation leaves _operator unchanged, so it can flip the second operand while a
            // binary operation is pending. The result is printed in the current culture's format.
            double buffer = Convert.ToDouble(Entry.Text);
            buffer = -buffer;
            Entry.Text = Convert.ToString(buffer);
        }

        private void CalculateDivide_Click(object sender, RoutedEventArgs e)
        {
            // A pending binary operator is evaluated first, so 2 + 3 / 4 = computes (2 + 3) / 4 =
            // 1.25. CalculateResult_Click writes 5 to Entry, which the next lines then take as the
            // new first operand.
            if ((_operator != SecondArgumentAction.Clear) && (_operator != SecondArgumentAction.None))
            {
                CalculateResult_Click(sender, e);
            }
            _operator = SecondArgumentAction.Divide;
            // Entry is parsed and then reset to "0" so the next digit starts the second operand.
            // Info shows the operand followed by the operator symbol.
            _value = Convert.ToDouble(Entry.Text);
            Entry.Text = "0";
            Info.Text = _value + " /";
        }

        private void CalculateMultiply_Click(object sender, RoutedEventArgs e)
        {
            // Same chaining as division: 6 * after 2 + gives a first operand of 8.
            if ((_operator != SecondArgumentAction.Clear) && (_operator != SecondArgumentAction.None))
            {
                CalculateResult_Click(sender, e);
            }
            _operator = SecondArgumentAction.Multiply;
            _value = Convert.ToDouble(Entry.Text);
            Entry.Text = "0";
            Info.Text = _value + " *";
        }

        private void CalculateSubtract_Click(object sender, RoutedEventArgs e)
        {
            // Same chaining as the other binary operators; the symbol shown in Info is "-".
            if ((_operator != SecondArgumentAction.Clear) && (_operator != SecondArgumentAction.None))
            {
                CalculateResult_Click(sender, e);
            }
            _operator = SecondArgumentAction.Substract;
            _value = Convert.ToDouble(Entry.Text);
            Entry.Text = "0";
            Info.Text = _value + " -";
        }

        private void CalculateAdd_Click(object sender, RoutedEventArgs e)
        {
            // Same chaining as the other binary operators; 1 + 2 + evaluates 3 before waiting for
            // the next operand.
            if ((_operator != SecondArgumentAction.Clear) && (_operator != SecondArgumentAction.None))
            {
                CalculateResult_Click(sender, e);
            }
            _operator = SecondArgumentAction.Add;
            _value = Convert.ToDouble(Entry.Text);
            Entry.Text = "0";
            Info.Text = _value + " +";
        }

        private void CalculateSqrt_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            // Math.Sqrt returns NaN for a negative entry, so -4 shows the culture's NaN text.
            buffer = Math.Sqrt(buffer);
            Entry.Text = Convert.ToString(buffer);
            // Unary results replace Entry at once. Setting Clear makes the next digit start a new
            // number instead of appending to the result.
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateSquare_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            buffer = buffer * buffer;
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateReciprocal_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            // Double division does not throw: an entry of 0 gives positive infinity, shown as the
            // culture's infinity text.
            buffer = 1 / buffer;
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateResult_Click(object sender, RoutedEventArgs e)
        {
            // buffer takes the first operand and _value the second, so subtraction and division
            // keep their order: for 10 - 4, buffer is 10 and _value is 4.
            double buffer = _value;
            _value = Convert.ToDouble(Entry.Text);
            // None and Clear match no case, so = with nothing pending leaves Entry as it is and
            // only copies it into _value.
            switch (_operator)
            {
                case SecondArgumentAction.Add:
                    {
                        Entry.Text = Convert.ToString(buffer + _value);
                        _operator = SecondArgumentAction.Clear;
                        break;
                    }
                case SecondArgumentAction.Substract:
                    {
                        Entry.Text = Convert.ToString(buffer - _value);
                        _operator = SecondArgumentAction.Clear;
                        break;
                    }
                case SecondArgumentAction.Multiply:
                    {
                        Entry.Text = Convert.ToString(buffer * _value);
                        _operator = SecondArgumentAction.Clear;
                        break;
                    }
                case SecondArgumentAction.Divide:
                    {
                        // A zero divisor is not divided; instead the entry shows Double.MaxValue,
                        // so 5 / 0 = prints the largest double.
                        if (_value != 0)
                        {
                            Entry.Text = Convert.ToString(buffer / _value);
                        }
                        else
                        {
                            Entry.Text = Convert.ToString(Double.MaxValue);
                        }
                        _operator = SecondArgumentAction.Clear;
                        break;
                    }
                case SecondArgumentAction.Percent:
                    {
                        // Percent takes _value percent of buffer: 200 % 15 = shows 200 * 15 / 100
                        // = 30. When either operand is 0, the entry shows Double.MaxValue instead.
                        if (_value != 0 && buffer != 0)
                        {
                            Entry.Text = Convert.ToString(buffer * _value / 100);
                        }
                        else
                        {
                            Entry.Text = Convert.ToString(Double.MaxValue);
                        }
                        _operator = SecondArgumentAction.Clear;
                        break;
                    }
            }
            // Every matched case sets Clear, so the pending operand text in Info is removed once a
            // result is shown.
            if (_operator == SecondArgumentAction.Clear)
            {
                Info.Text = "";
            }
        }

        private void CalculateSin_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            // Math.Sin, Math.Cos and Math.Tan here treat the entry as radians.
            buffer = Math.Sin(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateSinh_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            // The hyperbolic functions follow the same pattern; large entries overflow to infinity
            // in Math.Sinh and Math.Cosh.
            buffer = Math.Sinh(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateCos_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            buffer = Math.Cos(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateCosh_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            buffer = Math.Cosh(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateTan_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            buffer = Math.Tan(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateTanh_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            buffer = Math.Tanh(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateLog_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            // Math.Log10 and Math.Log below return NaN for a negative entry and negative infinity
            // for 0.
            buffer = Math.Log10(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateLn_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            buffer = Math.Log(buffer);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculatePercent_Click(object sender, RoutedEventArgs e)
        {
            // Percent is entered like a binary operator: a pending operation is evaluated first,
            // and the entry becomes the base value.
            if ((_operator != SecondArgumentAction.Clear) && (_operator != SecondArgumentAction.None))
            {
                CalculateResult_Click(sender, e);
            }
            _operator = SecondArgumentAction.Percent;
            _value = Convert.ToDouble(Entry.Text);
            Entry.Text = "0";
            Info.Text = _value + " %";
        }

        private void CalculateFactorial_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            // The entry is truncated to int. 4.7 gives 1*1*2*3*4 = 24 through Aggregate seeded
            // with 1.0, and 0 gives an empty range and so 1. A value that truncates below 0 gives
            // NaN, and results past the double range become infinity.
            buffer = (int) buffer < 0 ? Double.NaN : Enumerable.Range(1, (int) buffer).Aggregate(1.0, (p, item) => p*item);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void CalculateCube_Click(object sender, RoutedEventArgs e)
        {
            double buffer = Convert.ToDouble(Entry.Text);
            // Math.Pow with exponent 3 keeps the sign, so -2 gives -8.
            buffer = Math.Pow(buffer, 3);
            Entry.Text = Convert.ToString(buffer);
            _operator = SecondArgumentAction.Clear;
        }

        private void NumberPi_Click(object sender, RoutedEventArgs e)
        {
            // Pi replaces the whole entry rather than appending. After a result the operator also
            // returns to None, so later digits append to the pi text.
            if (_operator == SecondArgumentAction.Clear)
            {
                Entry.Text = Math.PI.ToString();
                _operator = SecondArgumentAction.None;
            }
            Entry.Text = Math.PI.ToString();
        }

        private void MemoryClear_Click(object sender, RoutedEventArgs e)
        {
            // Emptying the indicator is what disables MemoryRecall_Click.
            Memory.Text = "";
            _memValue = 0;
        }

        private void MemoryRecall_Click(object sender, RoutedEventArgs e)
        {
            // Recall depends on the indicator, not on _memValue. Because the indicator is empty
            // whenever memory is 0, recalling zero does nothing.
            if (!String.IsNullOrEmpty(Memory.Text))
            {
                Entry.Text = Convert.ToString(_memValue);
            }
        }

        private void MemorySave_Click(object sender, RoutedEventArgs e)
        {
            // Setting Clear keeps the stored value visible until the next digit starts a new
            // number.
            _operator = SecondArgumentAction.Clear;
            _memValue = Convert.ToDouble(Entry.Text);
            if (_memValue != 0)
            {
                Memory.Text = "M";
            }
            else
            {
                Memory.Text = "";
            }
        }

        private void MemoryAdd_Click(object sender, RoutedEventArgs e)
        {
            _operator = SecondArgumentAction.Clear;
            // Adds the entry to memory. If the sum is 0, for example M+ with 5 on a memory of -5,
            // the indicator is hidden and recall is disabled.
            _memValue = _memValue + Convert.ToDouble(Entry.Text);
            if (_memValue != 0)
            {
                Memory.Text = "M";
            }
            else
            {
                Memory.Text = "";
            }
        }

        private void MemorySubstract_Click(object sender, RoutedEventArgs e)
        {
            _operator = SecondArgumentAction.Clear;
            // Subtracts the entry from memory, with the same indicator rule as the add button.
            _memValue = _memValue - Convert.ToDouble(Entry.Text);
            if (_memValue != 0)
            {
                Memory.Text = "M";
            }
            else
            {
                Memory.Text = "";
            }
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void _MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Window.DragMove requires the left mouse button to be pressed, so the drag starts
            // only while it is.
            if (e.LeftButton == MouseButtonState.Pressed)
            {
                this.DragMove();
            }
        }

        #endregion ОБРАБОТЧИКИ СОБЫТИЙ
    }
}
