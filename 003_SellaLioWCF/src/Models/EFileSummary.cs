/*
 * Summary record that adds nothing beyond the shared e-file subject fields.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;


namespace SellaLio.WCF.Models
{
    [DataContract]
    public class EFileSummary : EFileSubejct
    {
    }
}
