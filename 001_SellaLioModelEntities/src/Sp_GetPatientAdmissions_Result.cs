/*
 * Plain data holder for one patient admission with clinic, insurance, doctor and encounter values,
 * exposed as public get/set properties with no logic.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class Sp_GetPatientAdmissions_Result
    {
        public int id { get; set; }
        public int hospitalId { get; set; }
        public int clinicId { get; set; }
        public string clinicTitle { get; set; }
        public int userId { get; set; }
        public string hID { get; set; }
        public int insuranceId { get; set; }
        public string bookletSerialNumber { get; set; }
        public string ExpirationDateFa { get; set; }
        /// <summary>
        /// dateEn and dateFa are two separate strings kept side by side; setting one does not
        /// update the other.
        /// </summary>
        public string dateEn { get; set; }
        public string dateFa { get; set; }
        public int admissionTypeId { get; set; }
        public string admissionType { get; set; }
        /// <summary>
        /// Attending, admitting and referring doctor ids are plain ints, so an unset one reads 0;
        /// only attendingDoctorName carries a name.
        /// </summary>
        public int attendingDoctorId { get; set; }
        public string attendingDoctorName { get; set; }
        public int admittingDoctorId { get; set; }
        public int referringDoctorId { get; set; }
        public string medicalRecordNumber { get; set; }
        public Nullable<int> reasonId { get; set; }
        public string reasonForEncounter { get; set; }
        public string createDate { get; set; }
        public long resTransactionId { get; set; }
        public bool canceled { get; set; }
    }
}
