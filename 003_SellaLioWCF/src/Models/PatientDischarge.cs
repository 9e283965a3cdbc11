/*
 * Discharge record that requires a date, a time and an ICD code on top of the shared e-file
 * fields.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;


namespace SellaLio.WCF.Models
{
    [DataContract]
    public class PatientDischarge : EFileSubejct
    {
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public DO_DATE DischargeDate { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public DO_TIME DischargeTime { get; set; }

        /// <summary>
        /// Overriding the virtual base IcdCode is what lets this subclass add Required; the base
        /// leaves it optional.
        /// </summary>
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public override string IcdCode { get; set; }
    }
}
