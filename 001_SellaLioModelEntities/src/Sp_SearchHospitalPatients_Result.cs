/*
 * Carries one row of patient search output that mixes user identity, doctor and location fields.
 * It has no behavior; callers read the properties directly.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Data.Entity.Core.Objects;

    public class Sp_SearchHospitalPatients_Result
    {
        /// <summary>
        /// Gender is a nullable bool, so consumers must handle three states: true, false and no
        /// value.
        /// </summary>
        public Nullable<bool> Gender { get; set; }
        public Nullable<int> Sessions { get; set; }
        public Nullable<int> DoctorId { get; set; }
        public string doctorFullName { get; set; }
        /// <summary>
        /// Admission and discharge dates arrive as strings, so any date comparison needs parsing
        /// first.
        /// </summary>
        public string AdmissionDate { get; set; }
        public string DischargeDate { get; set; }
        /// <summary>
        /// rn and Sessions are nullable even though UserId is not, so a row can have a user with no
        /// value for either.
        /// </summary>
        public Nullable<long> rn { get; set; }
        public int UserId { get; set; }
        public string Username { get; set; }
        public string FullName { get; set; }
        public string NationalCode { get; set; }
        public string PhoneNumber { get; set; }
        public string BirthDay { get; set; }
        public string ImagePath { get; set; }
        public int SubjectId { get; set; }
        public int SubjectTypeId { get; set; }
        public string SubjectType { get; set; }
        public string Province { get; set; }
        public string City { get; set; }
    }
}
