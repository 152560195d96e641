/*
 * States of a media player: open, playing, paused or stopped.
 */
namespace AllaNia.Core.Enums
{
    public enum MediaStatus
    {
        Open,
        Play,
        Pause,
        Stop
    }
}
