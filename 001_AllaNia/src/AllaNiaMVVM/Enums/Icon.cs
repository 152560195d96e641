namespace AllaNia.Enums
{
    /// <summary>
    /// Kind of a page item, parsed from its icon name by BookModel.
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
