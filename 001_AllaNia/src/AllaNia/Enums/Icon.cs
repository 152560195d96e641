namespace AllaNia.Enums
{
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
