/*
 * Holds one optional string as a serializable view model that can be copied.
 */
using Newtonsoft.Json;
using AllaNia.ViewModels.Core;
using System.Collections.Generic;
using System.Runtime.Serialization;

namespace AllaNia.ViewModels
{
    [DataContract(IsReference = true)]
    public class Text : ViewModelBase, ICopyable
    {
        private string _value;

        /// <summary>
        /// With EmitDefaultValue false, a null Value is left out of the serialized output.
        /// </summary>
        [DataMember(IsRequired = false, EmitDefaultValue = false)]
        public string Value
        {
            get => _value;
            // The setter goes through the base class's Update rather than writing the field
            // directly.
            set => Update(ref _value, value);
        }

        public Text() 
        {
        }

        public Text(string value)
        {
            // Writes the field directly, so setting the value here skips Update.
            _value = value;

        }

        /// <summary>
        /// The shared dictionary is not used; the copy is a new Text holding the same string.
        /// </summary>
        public object Copy(Dictionary<object, object> shared)
        {
            return new Text()
            {
                Value = Value
            };
        }
    }
}
