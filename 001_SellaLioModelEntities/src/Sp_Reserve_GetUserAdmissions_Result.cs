/*
 * Describes one admission: hospital, clinic, user, the hID text, an optional insurance, dates,
 * admission type, three doctor roles, medical record number, an optional reason and a long
 * resTransactionId.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class Sp_Reserve_GetUserAdmissions_Result
    {
        public int id { get; set; }
        public int hospitalId { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int userId { get; set; }
        public string userFullName { get; set; }
        public string hID { get; set; }
        public Nullable<int> insuranceId { get; set; }
        /// <summary>
        /// dateEn, dateFa and date are three separate strings, and nothing in this class derives
        /// one from another.
        /// </summary>
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public int admissionTypeId { get; set; }
        public string admissionType { get; set; }
        /// <summary>
        /// attendingDoctorId is a plain int, while admittingDoctorId and referringDoctorId are
        /// nullable, so only the attending doctor reads 0 when unset.
        /// </summary>
        public int attendingDoctorId { get; set; }
        public string attendingDoctorName { get; set; }
        public Nullable<int> admittingDoctorId { get; set; }
        public string admittingDoctorName { get; set; }
        public Nullable<int> referringDoctorId { get; set; }
        public string referringDoctorName { get; set; }
        public string medicalRecordNumber { get; set; }
        public Nullable<int> reasonId { get; set; }
        public string reasonForEncounter { get; set; }
        public string date { get; set; }
        public long resTransactionId { get; set; }
    }
}
