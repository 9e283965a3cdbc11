/*
 * Details of one collected specimen, with an identifier, a collection date in two forms, and
 * adequacy, procedure and tissue type codes alongside three tblSepasCode properties.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrSpecimenDetail
    {
        public int Id { get; set; }
        public Nullable<int> AdequacyForTesting_CodeId { get; set; }
        public Nullable<int> CollectionProcedure_CodeId { get; set; }
        public Nullable<System.DateTime> CollectionDateEn { get; set; }
        public string CollectionDateFa { get; set; }
        public string SpecimenIdentifier { get; set; }
        public Nullable<int> SpecimenTissueType_CodeId { get; set; }
        /// <summary>
        /// Only the key is held; no navigation property here reaches a prescription, so loading one
        /// needs a separate lookup by this id.
        /// </summary>
        public Nullable<int> PrescriptionId { get; set; }
    
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
    }
}
