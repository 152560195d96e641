/*
 * Maps any ViewModelBase to a view by name: "ViewModel" in the full type name becomes "View", that
 * type is created, and a TextBlock naming it appears when no such type exists.
 */
using System;
using Avalonia.Controls;
using Avalonia.Controls.Templates;
using AllaNia.ViewModels;

namespace AllaNia
{
    public class ViewLocator : IDataTemplate
    {
        public bool SupportsRecycling => false;

        public Control Build(object? data)
        {
            // Every occurrence is replaced, e.g. AllaNia.ViewModels.MainViewModel becomes
            // AllaNia.Views.MainView.
            var name = data.GetType().FullName!.Replace("ViewModel", "View");
            var type = Type.GetType(name);

            if (type != null)
            {
                return (Control)Activator.CreateInstance(type)!;
            }
            else
            {
                return new TextBlock { Text = "Not Found: " + name };
            }
        }

        public bool Match(object? data)
        {
            return data is ViewModelBase;
        }
    }
}
