namespace AllaNia.Events
{
   /// <summary>
   /// Callback signature for any handler that takes no arguments and returns no result.
   /// </summary>
   public delegate void VoidMethodDelegate();
}
