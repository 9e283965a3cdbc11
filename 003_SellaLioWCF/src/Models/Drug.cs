/*
 * Describes one drug inside a PatientDrugs list; code, name and count are required.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    [DataContract]
    public class Drug
    {
        /// <summary>
        /// Has no DataMember, so Id is left out of the serialized contract.
        /// </summary>
        public int Id { get; set; }

        /// <summary>
        /// Minimum and maximum length are both 5, so only exactly 5 characters pass: a 5-character
        /// code is accepted, while 4 or 6 characters are rejected.
        /// </summary>
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        [StringLength(5, ErrorMessage = "{0}: باید 5 رقمی باشد", MinimumLength = 5)]
        public string Code { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public string Name { get; set; }

        /// <summary>
        /// Count is a non-nullable int, so Required never fails on it and 0 passes; DataMember
        /// IsRequired is what demands the element.
        /// </summary>
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public int Count { get; set; }


        [DataMember]
        public string Consumption { get; set; }


        [DataMember]
        public string Description { get; set; }

    }
}
