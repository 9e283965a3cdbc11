/*
 * Holds counts from an obstetric history under an admission, each optional, plus a creation date
 * in DateTime and string form.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrObstetricHistory
    {
        public int Id { get; set; }
        public int AdmissionId { get; set; }
        /// <summary>
        /// Nothing here checks that the counts agree with one another; null means not recorded,
        /// which is distinct from zero.
        /// </summary>
        public Nullable<int> Abortion { get; set; }
        public Nullable<int> DeathChild { get; set; }
        public Nullable<int> Gravid { get; set; }
        public Nullable<int> LiveChild { get; set; }
        public Nullable<int> Para { get; set; }
        public Nullable<System.DateTime> CreateDateEn { get; set; }
        public string CreateDateFa { get; set; }
    
        public virtual emrAdmission emrAdmission { get; set; }
    }
}
