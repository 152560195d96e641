/*
 * Empty class holding no data or behaviour.
 */
namespace AllaNia.Core.Models
{
    public class PresentationData
    {
    }
}
