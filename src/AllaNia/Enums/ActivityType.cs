/*
 * Seven activity kinds, numbered 0 (Sound) to 6 (CustomActivity).
 */
namespace AllaNia.Enums
{
    public enum ActivityType
    {
        Sound,
        Video,
        FlashCard,
        PosterActivity,
        AnimationActivity,
        DynamicActivity,
        CustomActivity
    }
}
