namespace AllaNia.Enums
{
    /// <summary>
    /// What the main view shows; the names are the ConverterParameter values of
    /// ToolsVisibilityConverter.
    /// </summary>
    public enum ScreenMode
    {
        BookPage,
        WhiteBoard,
        Notes,
        Test,
        Crop
    }
}
