/*
 * Base contract shared by the e-file subject types: caller credentials, patient, doctor, date,
 * description, admission id and optional links. Subclasses add their own payload and may override
 * IcdCode to make it required.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    [DataContract]
    public class EFileSubejct
    {
        [DataMember(IsRequired = true)]
        public User User { get; set; }


        [DataMember(IsRequired = false)]
        public int? IntroducedHospId { get; set; }

        /// <summary>
        /// Not a DataMember, so Id never travels in the serialized message.
        /// </summary>
        public int Id { get; set; }

        [DataMember(IsRequired = false)]
        public string Title { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public DO_DATE SubjectDate { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public string Description { get; set; }


        [DataMember]
        public string ExamFileUrl { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public PersonInfoVO Patient { get; set; }


        [DataMember(IsRequired = true)]
        public HealthcareProviderVO Doctor { get; set; }

        /// <summary>
        /// Virtual so that subclasses such as Surgery can override it and add Required; here it is
        /// optional.
        /// </summary>
        [DataMember]
        public virtual string IcdCode { get; set; }

        [DataMember(IsRequired = true)]
        [Required(ErrorMessage = "{0}: فیلد الزامی است")]
        public int AdmissionId { get; set; }

        [DataMember]
        public string ImageUrl { get; set; }

    }
}
