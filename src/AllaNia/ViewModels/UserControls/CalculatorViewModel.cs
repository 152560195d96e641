/*
 * Runs a left-to-right calculator. Digit keys build the text in Display, an operation key folds
 * that number into _accumulator using the pending operation, and "=" ends the chain. _newNumber
 * marks that the next digit starts a fresh number instead of extending the shown one. Every result
 * goes through Show, which rounds it and turns infinite or NaN results into "Hata"; Value reads
 * the shown text back with the invariant culture.
 */
using System;
using System.Globalization;

namespace AllaNia.ViewModels.UserControls
{
    /// <summary>
    /// The calculator window's keys, display, expression line and memory.
    /// </summary>
    public class CalculatorViewModel : ViewModelBase
    {
        private string _display = "0";
        private string _fullExpression = "";
        private string _memory = "";
        private double _memoryValue;
        private double _accumulator;
        private string _pendingOperation;
        private bool _newNumber = true;

        public string Display
        {
            get => _display;
            set => Update(ref _display, value);
        }

        public string FullExpression
        {
            get => _fullExpression;
            set => Update(ref _fullExpression, value);
        }

        /// <summary>
        /// "M" while a number is stored in memory.
        /// </summary>
        public string Memory
        {
            get => _memory;
            set => Update(ref _memory, value);
        }

        private double Value => double.Parse(Display, CultureInfo.InvariantCulture);

        private void Show(double value)
        {
            // Rounding to 10 places hides binary noise, so 0.1 + 0.2 shows 0.3 rather than
            // 0.30000000000000004.
            Display = double.IsFinite(value) ? Math.Round(value, 10).ToString(CultureInfo.InvariantCulture) : "Hata";
            _newNumber = true;
        }

        private void SetMemory(double value)
        {
            _memoryValue = value;
            // The indicator follows the stored value, so an M+ or M- that brings memory back to 0
            // also clears it.
            Memory = value != 0 ? "M" : "";
        }

        /// <summary>
        /// Digits, the decimal point, sign, pi, the clear and delete keys and the memory keys.
        /// </summary>
        public void DigitButtonPress(object parameter)
        {
            var button = (string)parameter;
            switch (button)
            {
                case "C":
                    _accumulator = 0;
                    _pendingOperation = null;
                    FullExpression = "";
                    Show(0);
                    break;
                case "CE":
                    Show(0);
                    break;
                case "Del":
                    // Only digits still being typed can be deleted; a shown result stays as it is.
                    if (!_newNumber)
                        Display = Display.Length > 1 ? Display.Substring(0, Display.Length - 1) : "0";
                    break;
                case "+/-":
                    Display = Display.StartsWith("-") ? Display.Substring(1) : Display == "0" ? Display : "-" + Display;
                    break;
                case "pi":
                    Show(Math.PI);
                    break;
                case "MC":
                    SetMemory(0);
                    break;
                case "M+":
                    // The memory keys end the typed number, so the next digit starts a new one.
                    SetMemory(_memoryValue + Value);
                    _newNumber = true;
                    break;
                case "M-":
                    SetMemory(_memoryValue - Value);
                    _newNumber = true;
                    break;
                case "MS":
                    SetMemory(Value);
                    _newNumber = true;
                    break;
                case "MR":
                    Show(_memoryValue);
                    break;
                case ".":
                    // After a result or an operator, the point starts "0."; a second point in the
                    // same number is ignored.
                    if (_newNumber)
                        Display = "0.";
                    else if (!Display.Contains("."))
                        Display += ".";
                    _newNumber = false;
                    break;
                default:
                    // A new number or a lone "0" is replaced by the key, so "0" then "7" shows
                    // "7".
                    Display = _newNumber || Display == "0" ? button : Display + button;
                    _newNumber = false;
                    break;
            }
        }

        /// <summary>
        /// The two-number operations; each key first works out the one before it, "=" ends the
        /// expression.
        /// </summary>
        public void OperationButtonPress(object parameter)
        {
            var operation = (string)parameter;
            var value = Value;
            // Trace of 5 + 3 =: "+" finds no pending operation and stores 5, then "=" computes 5 +
            // 3 = 8. Another operator pressed right after one only replaces the pending operator
            // and keeps the accumulator. "=" right after "+" reuses the shown number, so 5 + =
            // gives 10.
            if (_pendingOperation != null && !(_newNumber && operation != "="))
                value = Calculate(_accumulator, _pendingOperation, value);
            else if (_pendingOperation != null)
                value = _accumulator;

            if (operation == "=")
            {
                FullExpression = "";
                _pendingOperation = null;
            }
            else
            {
                // The expression line shows the running result and the operator waiting for its
                // right operand, for example "8 *".
                FullExpression = value.ToString(CultureInfo.InvariantCulture) + " " + operation;
                _pendingOperation = operation;
            }
            _accumulator = value;
            Show(value);
        }

        private static double Calculate(double left, string operation, double right)
        {
            switch (operation)
            {
                case "+": return left + right;
                case "-": return left - right;
                case "*": return left * right;
                case "/": return left / right;
                case "%": return left % right;
                default: return right;
            }
        }

        /// <summary>
        /// The one-number functions; angles are in degrees.
        /// </summary>
        public void SingularOperationButtonPress(object parameter)
        {
            var operation = (string)parameter;
            var value = Value;
            // Only the trigonometric keys use the degree conversion; sinh, cosh and tanh take the
            // value as it is. sin 30 gives 0.49999999999999994, which Show rounds to 0.5.
            var radians = value * Math.PI / 180;
            switch (operation)
            {
                case "√¯": value = Math.Sqrt(value); break;
                case "x^2": value = value * value; break;
                case "x^3": value = value * value * value; break;
                case "1/x": value = 1 / value; break;
                case "sin": value = Math.Sin(radians); break;
                case "cos": value = Math.Cos(radians); break;
                case "tan": value = Math.Tan(radians); break;
                case "sinh": value = Math.Sinh(value); break;
                case "cosh": value = Math.Cosh(value); break;
                case "tanh": value = Math.Tanh(value); break;
                case "log": value = Math.Log10(value); break;
                case "ln": value = Math.Log(value); break;
                case "!": value = Factorial(value); break;
            }
            // Unknown keys leave the value as it is, but Show still rounds it and starts a new
            // number.
            Show(value);
        }

        private static double Factorial(double value)
        {
            // Negative and fractional inputs give NaN, which shows "Hata". 5 gives 2·3·4·5 = 120,
            // and inputs above 170 overflow to infinity, which also shows "Hata".
            if (value < 0 || value != Math.Floor(value))
                return double.NaN;
            double result = 1;
            for (var i = 2; i <= value; i++)
                result *= i;
            return result;
        }
    }
}
