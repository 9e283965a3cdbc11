/*
 * Domain model class that declares no properties or behaviour.
 */
namespace SellaLio.Domain.Models
{
    public class EFile
    {
    }
}
