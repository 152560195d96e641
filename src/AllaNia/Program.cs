/*
 * Extension method that equips an editor tool context with its converters, importer and exporter.
 * Four of them come from the Skia export namespace, and the Avalonia XAML converter comes from the
 * view-model export namespace.
 */
using AllaNia.ViewModels.Editor;

namespace AllaNia
{
    public static class EditorToolContextBuilder
    {
        public static void UseSkia(this IEditorToolContext editorToolContext)
        {
            editorToolContext.PathConverter = new Skia.Export.SkiaPathConverter();
            editorToolContext.AvaloniaXamlConverter = new ViewModels.Editor.Export.AvaloniaXamlConverter();
            editorToolContext.ContainerImporter = new Skia.Export.SkiaContainerImporter();
            editorToolContext.ContainerExporter = new Skia.Export.SkiaContainerExporter();
            editorToolContext.SvgConverter = new Skia.Export.SkiaSvgConverter();
        }
    }
}
