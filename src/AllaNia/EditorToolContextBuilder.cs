/*
 * Extension that sets an editor tool context's path converter, Avalonia XAML converter, container
 * importer, container exporter and SVG converter to fresh instances, most of them Skia-based,
 * replacing any earlier values of those five properties.
 */
using AllaNia.Skia.Export;
using AllaNia.ViewModels.Editor;
using AllaNia.ViewModels.Editor.Export;

namespace AllaNia
{
    public static class EditorToolContextBuilder
    {
        public static void UseSkia(this IEditorToolContext editorToolContext)
        {
            editorToolContext.PathConverter = new SkiaPathConverter();
            editorToolContext.AvaloniaXamlConverter = new AvaloniaXamlConverter();

            editorToolContext.ContainerImporter = new SkiaContainerImporter();
            editorToolContext.ContainerExporter = new SkiaContainerExporter();
            editorToolContext.SvgConverter = new SkiaSvgConverter();
        }
    }
}
