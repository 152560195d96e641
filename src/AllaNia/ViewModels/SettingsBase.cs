/*
 * Provides an abstract, data-contract serializable base for settings view models, adding nothing
 * beyond ViewModelBase.
 */
using System.Runtime.Serialization;
using Avalonia;
using Avalonia.Collections;
using Avalonia.Controls;
using Avalonia.Media;
using AllaNia.ViewModels.Core;
using AllaNia.Models;


namespace AllaNia.ViewModels
{
    [DataContract(IsReference = true)]
    public abstract class SettingsBase : ViewModelBase
    {
        protected SettingsBase()
        {
        }
    }
}
