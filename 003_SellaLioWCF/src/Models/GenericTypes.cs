/*
 * Empty class with no members and no attributes.
 */
using System.ComponentModel.DataAnnotations;

namespace SellaLio.WCF.Models
{
    public class GenericTypes
    {
    }
}
