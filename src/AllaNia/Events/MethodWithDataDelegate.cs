namespace AllaNia.Events
{
   /// <summary>
   /// Generic callback with two untyped object arguments, which handlers must cast themselves.
   /// </summary>
   public delegate void MethodWithDataDelegate(object data1, object data2);

}
