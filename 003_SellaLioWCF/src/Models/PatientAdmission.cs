/*
 * Admission record that requires a date, a time and an ICD code on top of the shared e-file
 * fields.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;


namespace SellaLio.WCF.Models
{
    [DataContract]
    public class PatientAdmission : EFileSubejct
    {

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public DO_DATE AdmissionDate { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public DO_TIME AdmissionTime { get; set; }

        /// <summary>
        /// Overrides the optional base IcdCode so that Required applies, rejecting null or blank
        /// codes.
        /// </summary>
        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public override string IcdCode { get; set; }
    }
}
