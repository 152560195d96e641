namespace AllaNia.Core.Services
{
    /// <summary>
    /// The publisher's encoded reply or request: A is the payload, AEhTul what decodes it.
    /// </summary>
    public class Jauab
    {
        public string A { get; set; }
        public string AEhTul { get; set; }
    }
}
