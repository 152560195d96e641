/*
 * Abstract base for settings view models, serializable by data contract with object references
 * preserved.
 */
using System.Runtime.Serialization;

namespace AllaNia.ViewModels
{
    [DataContract(IsReference = true)]
    public abstract class SettingsBase : ViewModelBase
    {
        protected SettingsBase() { }
    }
}
