namespace AllaNia.Enums
{
    /// <summary>
    /// The icon of a placed source; its number names the icon file, Icons\<n>.png.
    /// </summary>
    public enum Icon
    {
        Null,
        Index,
        Video,
        Activity,
        Test,
        Poster,
        Animation,
        ImageArray,
        Comparator,
        Competition,
        Sound,
        Expression,
        Answer,
        Experiment,
        Map,
        Link,
        Game,
        Image
    }
}
