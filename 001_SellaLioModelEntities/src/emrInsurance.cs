/*
 * Records an insurance booklet with its insurer, box code, identifier and owning user, keeping the
 * expiry both as a DateTime and as a separate string.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrInsurance
    {
        public int Id { get; set; }
        public string BookletSerialNumber { get; set; }
        /// <summary>
        /// Not nullable, so an unset value reads as default(DateTime), the minimum DateTime, rather
        /// than null; the string beside it is not updated from it.
        /// </summary>
        public System.DateTime ExpirationDateEn { get; set; }
        public string ExpirationDateFa { get; set; }
        public Nullable<int> InsuranceBox_CodeId { get; set; }
        public string InsuredNumber { get; set; }
        public Nullable<int> Insurer_CodeId { get; set; }
        public Nullable<int> SHEBAD_IdentId { get; set; }
        public Nullable<int> UserId { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
    
        public virtual tblSepasCode tblSepasCode { get; set; }
        public virtual tblSepasCode tblSepasCode1 { get; set; }
        public virtual tblSepasIdentifier tblSepasIdentifier { get; set; }
        public virtual tblUser tblUser { get; set; }
    }
}
