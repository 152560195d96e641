/*
 * Wraps one nullable string as a serializable, copyable view model whose Value setter goes through
 * Update.
 */
using System.Collections.Generic;
using System.Runtime.Serialization;
using AllaNia.ViewModels.Core;

namespace AllaNia.ViewModels
{
    [DataContract(IsReference = true)]
    public class Text : ViewModelBase, ICopyable
    {
        private string? _value;
        /// <summary>
        /// With EmitDefaultValue false, a null Value is left out of the serialized output.
        /// </summary>
        [DataMember(IsRequired = false, EmitDefaultValue = false)]
        public string? Value
        {
            get => _value;
            set => Update(ref _value, value);
        }

        public Text()
        {
        }

        public Text(string? value)
        {
            // Writes the backing field directly, so Update is not called during construction.
            _value = value;
        }

        /// <summary>
        /// Returns a new Text with the same Value; the shared dictionary is not used.
        /// </summary>
        public object Copy(Dictionary<object, object> shared)
        {
            return new Text
            {
                Value = Value,
            };
        }
    }
}
