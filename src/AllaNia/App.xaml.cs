/*
 * Starts the WPF application from its own entry point, and hooks assembly resolution first so that
 * dependencies missing on disk are loaded from resources embedded in the executable.
 */
using System;
using System.IO;
using System.Reflection;


namespace AllaNia
{
    public class App : System.Windows.Application
    {
        public void InitializeComponent()
        {
            this.StartupUri = new System.Uri("Library\\LibraryPage.xaml", System.UriKind.Relative);
        }

        [System.STAThreadAttribute()]
        public static void Main()
        {     
           // Hooked before the App is created so that any assembly needed by startup code can
           // already be resolved.
           AppDomain.CurrentDomain.AssemblyResolve += OnResolveAssembly;
            App app = new App();
            app.InitializeComponent();          
            app.Run();
            return;
        }

        static Assembly OnResolveAssembly(object sender, ResolveEventArgs args)
        {
            Assembly executingAssembly = Assembly.GetExecutingAssembly();
            AssemblyName assemblyName = new AssemblyName(args.Name);

            string path = assemblyName.Name + ".dll";
            if (!assemblyName.CultureInfo.Equals(System.Globalization.CultureInfo.InvariantCulture))
            {
                // Culture-specific assemblies are looked up under a culture folder, e.g. culture
                // tr-TR and name X.resources gives tr-TR\X.resources.dll.
                path = $"{assemblyName.CultureInfo}\\{path}";
            }
            using (Stream stream = executingAssembly.GetManifestResourceStream(path))
            {
                // With no embedded copy, returning null lets the runtime report the load failure
                // as usual.
                if (stream == null)
                    return null;

                byte[] assemblyRawBytes = new byte[stream.Length];
                stream.Read(assemblyRawBytes, 0, assemblyRawBytes.Length);
                return Assembly.Load(assemblyRawBytes);
            }
        }
    }
}
