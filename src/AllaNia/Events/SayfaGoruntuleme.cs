namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature with no parameters, the same shape as VoidMethodDelegate.
    /// </summary>
    public delegate void SayfaGoruntuleme();

}
