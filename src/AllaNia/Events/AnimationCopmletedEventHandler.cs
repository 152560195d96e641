namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature with no parameters; handlers receive no data and return nothing.
    /// </summary>
    public delegate void AnimationCopmletedEventHandler();
}
