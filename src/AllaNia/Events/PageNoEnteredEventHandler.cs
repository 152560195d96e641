namespace AllaNia.Events
{
    /// <summary>
    /// Same shape as PageNoEntered: one int page index and no return value.
    /// </summary>
    public delegate void PageNoEnteredEventHandler(int girilenSayfaIndeks);
}
