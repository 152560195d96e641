/*
 * An empty class: it declares no members and holds no state.
 */
namespace AllaNia.Core.Services
{
    public class EncryptionService
    {
    }
}
