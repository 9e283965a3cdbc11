/*
 * One service line of a service prescription, with service, method, as-needed, reason, body site
 * and laterality codes, plus a count, a note, a patient instruction, a check code and a delete
 * flag.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrServicePrescriptionRow
    {
        public int Id { get; set; }
        public int PrescriptionId { get; set; }
        /// <summary>
        /// Nullable, so null is a state apart from false, and each reader must decide how to treat
        /// it.
        /// </summary>
        public Nullable<bool> DoNotPerform { get; set; }
        public Nullable<int> Service_CodeId { get; set; }
        public Nullable<int> Method_CodeId { get; set; }
        public string Note { get; set; }
        public Nullable<int> AsNeeded_CodeId { get; set; }
        public Nullable<int> Reason_CodeId { get; set; }
        public Nullable<int> BodySite_CodeId { get; set; }
        public Nullable<int> Laterality_CodeId { get; set; }
        public string PatientInstruction { get; set; }
        public Nullable<int> Count { get; set; }
        public string CheckCode { get; set; }
        public Nullable<bool> isDelete { get; set; }
    
        public virtual emrServicePrescription emrServicePrescription { get; set; }
        /// <summary>
        /// Six numbered tblSepasCode properties sit beside six code ids; nothing here says which
        /// follows which.
        /// </summary>
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasCode tblSepasCode2 { get; set; }
        public virtual tblSepasCode tblSepasCode3 { get; set; }
        public virtual tblSepasCode tblSepasCode4 { get; set; }
        public virtual tblSepasCode tblSepasCode5 { get; set; }
    }
}
