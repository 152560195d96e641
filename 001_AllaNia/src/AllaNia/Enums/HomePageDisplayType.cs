namespace AllaNia.Enums
{
    public enum HomePageDisplayType
    {
        UserHomePage,
        HomePageWithImage,
        HomePageWithText,
        SpecialHomePage
    }
}
