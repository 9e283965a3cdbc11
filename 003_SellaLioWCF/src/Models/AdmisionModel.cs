/*
 * Bundles the parts of one admission request into a single object: patient, insurance, provider,
 * service, location, visit details and the calling user. Every member is marked for serialization.
 */
using System.ComponentModel.DataAnnotations;
using System.Runtime.Serialization;

namespace SellaLio.WCF.Models
{
    public class AdmisionModel
    {
        [DataMember]
        public PersonInfoVO PersonInfo { get; set; }
        [DataMember]
        public InsuranceVo Insurance { get; set; }
        [DataMember]
        public HealthcareProviderVO HealthcareProvider { get; set; }
        [DataMember]
        public ServiceVO Service { get; set; }
        [DataMember]
        public LocationInfoVO Location { get; set; }
        [DataMember]
        public VisitInfoVO VisitInfo { get; set; }
        [DataMember]
        public User user { get; set; }
    }
}
