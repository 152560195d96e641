namespace AllaNia.Events
{
    /// <summary>
    /// Callback signature that passes a UserControl together with an int page index.
    /// </summary>
    public delegate void PageClickedEventHandler(Avalonia.Controls.UserControl userKontrol, int secilenSayfaIndeks);
}
