/*
 * Carries one doctor row with speciality data. Several identifiers are nullable, so not every
 * doctor has a second specialty or code.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity.Core.Objects;

    public class Sp_Sepas_Reserve_GetClinicDoctors_Result
    {
        /// <summary>
        /// secondSpecialtyId can be empty, and in that case secondSpecialityTitle likely has
        /// nothing to show; this class does not enforce that pairing.
        /// </summary>
        public Nullable<int> secondSpecialtyId { get; set; }
        public Nullable<short> SpecialityCode { get; set; }
        /// <summary>
        /// rn and RowNum are both nullable longs that are filled independently of each other.
        /// </summary>
        public Nullable<long> rn { get; set; }
        public Nullable<long> RowNum { get; set; }
        public int doctorId { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string DoctorateNum { get; set; }
        public int SpecialityId { get; set; }
        public string specialityTitle { get; set; }
        public int specialityLevelId { get; set; }
        public string specialityLevelTitle { get; set; }
        public string secondSpecialityTitle { get; set; }
        public string specialtyArea { get; set; }
    }
}
