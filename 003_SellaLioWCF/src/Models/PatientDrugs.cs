/*
 * Prescription record carrying a required collection of Drug entries; Required fails only on a
 * null list, not on an empty one.
 */
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    [DataContract]
    public class PatientDrugs : EFileSubejct
    {
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public ICollection<Drug> Drugs { get; set; }
    }
}
