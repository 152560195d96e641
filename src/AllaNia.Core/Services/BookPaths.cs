namespace AllaNia.Services.CommonService
{
    /// <summary>
    /// The name under which the shared BookModel reads the open book's folder; it is the one
    /// LibraryPage sets in AllaNia.Core.Services.CommonService.Paths.
    /// </summary>
    public static class Paths
    {
        public static string BaseBookDirectory
        {
            get { return AllaNia.Core.Services.CommonService.Paths.BaseBookDirectory; }
        }
    }
}
