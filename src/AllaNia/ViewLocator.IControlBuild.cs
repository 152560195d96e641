/*
 * Data template that turns any ViewModelBase instance into a control. It derives a type name from
 * the view model's full name and creates that type by reflection, or falls back to a text block
 * naming what was looked up.
 */
using System;
using Avalonia.Controls;
using Avalonia.Controls.Templates;
using AllaNia.ViewModels;
using AllaNiaMVVM;

namespace AllaNia
{
    public class ViewLocator : IDataTemplate
    {
        public bool SupportsRecycling => false;

        public IControl Build(object data)
        {
            var name = data.GetType().FullName.Replace("ViewModel", "View");
            var type = Type.GetType(name + "View");

            if (type != null)
            {
                return (Control)Activator.CreateInstance(type);
            }

            return new TextBlock { Text = "Not Found: " + name };
        }

        public bool Match(object data)
        {
            return data is ViewModelBase;
        }
    }
}
