namespace AllaNia.Core.Models
{
    /// <summary>
    /// What the login form was given.
    /// </summary>
    public class UserInfo
    {
        public string Mail { get; set; }
        public string Password { get; set; }
    }
}
