/*
 * Fifteen kinds of activity detail; as plain enum members they are numbered 0 to 14 in order.
 */
namespace AllaNia.Enums
{
    public enum ActivityDetailType
    {
        PointAndSay,
        ListenAndAct,
        ListenAndStick,
        ListenAndColour,
        ListenAndTrace,
        ColourAndSay,
        TraceAndColour,
        TraceAndMatch,
        OnlyTrace,
        OnlyPlay,
        TrueFalse,
        MemoryGame,
        WordSearchPuzzle,
        OpenImageList,
        InfoImage
    }
}
