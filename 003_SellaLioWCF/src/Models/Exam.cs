/*
 * One test line inside ExamResults: name and value are required, while code, unit, reference
 * values, description and type are optional.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    [DataContract]
    public class Exam
    {
        /// <summary>
        /// Has no DataMember, so Id is excluded from the contract.
        /// </summary>
        public int Id { get; set; }


        [DataMember]
        public string Code { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public string Name { get; set; }

        /// <summary>
        /// Value is a string, so Required also rejects an empty or whitespace-only value.
        /// </summary>
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public string Value { get; set; }

        [DataMember]
        public string Unit { get; set; }

        [DataMember]
        public string RefValues { get; set; }

        [DataMember]
        public string Description { get; set; }

        [DataMember]
        public int? typeId { get; set; }
    }
}
