namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature with no parameters; handlers receive no arguments and return nothing.
    /// </summary>
    public delegate void PlaySoundClicked();
}
