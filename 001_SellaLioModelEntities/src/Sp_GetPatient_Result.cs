/*
 * Carries one patient profile as settable properties with no behavior; UserId is the only
 * non-nullable value type.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class Sp_GetPatient_Result
    {
        public int UserId { get; set; }
        public string Username { get; set; }
        public string FullName { get; set; }
        public string NationalCode { get; set; }
        public string PhoneNumber { get; set; }
        /// <summary>
        /// Gender is nullable, so null is a third state distinct from true and false.
        /// </summary>
        public Nullable<bool> Gender { get; set; }
        public string BirthDay { get; set; }
        public string ImagePath { get; set; }
        public string Province { get; set; }
        public string City { get; set; }
    }
}
