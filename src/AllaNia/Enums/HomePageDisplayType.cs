namespace AllaNia.Enums
{
    /// <summary>
    /// The home page MainWindow shows for a book (Info.json); UserHomePage is the zero value.
    /// </summary>
    public enum HomePageDisplayType
    {
        UserHomePage,
        HomePageWithImage,
        HomePageWithText,
        SpecialHomePage
    }
}
