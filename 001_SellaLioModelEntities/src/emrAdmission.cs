/*
 * The admission record: a hospital, clinic, user and doctor ids, a coded type and reason, and
 * patient details such as name, national code and blood type stored as plain text on the row. The
 * admission-owned records in this model (abuse history, diagnoses, prescriptions, physical exams
 * and so on) each appear as one of its collections, so reaching an admission's clinical data goes
 * through these sets. The constructor fills every collection before any property is read.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class emrAdmission
    {
        #region ctors
        /// <summary>
        /// Initializes all 27 collections to empty HashSets, so Add works on a new admission
        /// without null checks. The single references, such as tblUser and emrAdmission1, stay null
        /// until assigned or loaded.
        /// </summary>
        public emrAdmission()
        {
            this.emrAbuseHistories = new HashSet<emrAbuseHistory>();
            this.emrAdverseReactions = new HashSet<emrAdverseReaction>();
            this.emrChiefComplaints = new HashSet<emrChiefComplaint>();
            this.emrClinicalFindingGenerals = new HashSet<emrClinicalFindingGeneral>();
            this.emrDeathDetails = new HashSet<emrDeathDetail>();
            this.emrDentistries = new HashSet<emrDentistry>();
            this.emrDiagnosis = new HashSet<emrDiagnosi>();
            this.emrDrugHistories = new HashSet<emrDrugHistory>();
            this.emrDrugTreatmentReports = new HashSet<emrDrugTreatmentReport>();
            this.emrFamilyHistories = new HashSet<emrFamilyHistory>();
            this.emrFollowupPlans = new HashSet<emrFollowupPlan>();
            this.emrGeneralActionReports = new HashSet<emrGeneralActionReport>();
            this.emrImagingPrescriptions = new HashSet<emrImagingPrescription>();
            this.emrLabRequests = new HashSet<emrLabRequest>();
            this.emrMedicationOrderedReports = new HashSet<emrMedicationOrderedReport>();
            this.emrMedicationPrescriptions = new HashSet<emrMedicationPrescription>();
            this.emrObstetricHistories = new HashSet<emrObstetricHistory>();
            this.emrPastMedicalHistories = new HashSet<emrPastMedicalHistory>();
            this.emrPhysicalExams = new HashSet<emrPhysicalExam>();
            this.emrPhysiotherapies = new HashSet<emrPhysiotherapy>();
            this.emrQuestionnaires = new HashSet<emrQuestionnaire>();
            this.emrServicePrescriptions = new HashSet<emrServicePrescription>();
            this.emrTravelHistories = new HashSet<emrTravelHistory>();
            this.emrUserDiets = new HashSet<emrUserDiet>();
            this.emrUserSessions = new HashSet<emrUserSession>();
            this.emrUserWorkouts = new HashSet<emrUserWorkout>();
            this.emrVaccinations = new HashSet<emrVaccination>();
        }

        #endregion

        public int Id { get; set; }
        /// <summary>
        /// The non-nullable int ids (hospital, clinic, user, admission type code and attending
        /// doctor) hold 0, not null, until assigned. The Nullable ids can be left empty.
        /// </summary>
        public int HospitalId { get; set; }
        public int ClinicId { get; set; }
        public int UserId { get; set; }
        public string HID { get; set; }
        public Nullable<int> InsuranceId { get; set; }
        /// <summary>
        /// AdmissionDateEn is required, while AdmissionDateFa is an independent string; neither is
        /// derived from the other, so both must be set for them to agree.
        /// </summary>
        public System.DateTime AdmissionDateEn { get; set; }
        public string AdmissionDateFa { get; set; }
        public int AdmissionType_CodeId { get; set; }
        public int AttendingDoctorId { get; set; }
        public Nullable<int> AdmittingDoctorId { get; set; }
        public Nullable<int> ReferringDoctorId { get; set; }
        public string MedicalRecordNumber { get; set; }
        public Nullable<int> ReasonForEncounter_CodeId { get; set; }
        public System.DateTime CreateDate { get; set; }
        public Nullable<long> ResTransactionId { get; set; }
        public bool Canceled { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string PhoneNumber { get; set; }
        public string NationalCode { get; set; }
        /// <summary>
        /// Held as a string rather than a DateTime, so this type does no format check on it.
        /// </summary>
        public string BirthDate { get; set; }
        /// <summary>
        /// Gender, End_Visit and IS_Erja_Salamat are Nullable&lt;bool&gt;, so null is a third state
        /// that callers must handle apart from false.
        /// </summary>
        public Nullable<bool> Gender { get; set; }
        public string Province { get; set; }
        public string City { get; set; }
        public string BloodType { get; set; }
        public Nullable<int> TypeId { get; set; }
        public Nullable<bool> End_Visit { get; set; }
        public Nullable<bool> IS_Erja_Salamat { get; set; }
    
        public virtual ICollection<emrAbuseHistory> emrAbuseHistories { get; set; }
        /// <summary>
        /// Two references to other emrAdmission rows; their names do not say which relation each
        /// one follows.
        /// </summary>
        public virtual emrAdmission emrAdmission1 { get; set; }
        public virtual emrAdmission emrAdmission2 { get; set; }
        public virtual resReserveInfoTransaction resReserveInfoTransaction { get; set; }
        public virtual tblUser tblUser { get; set; }
        public virtual ICollection<emrAdverseReaction> emrAdverseReactions { get; set; }
        public virtual ICollection<emrChiefComplaint> emrChiefComplaints { get; set; }
        public virtual ICollection<emrClinicalFindingGeneral> emrClinicalFindingGenerals { get; set; }
        public virtual ICollection<emrDeathDetail> emrDeathDetails { get; set; }
        public virtual ICollection<emrDentistry> emrDentistries { get; set; }
        public virtual ICollection<emrDiagnosi> emrDiagnosis { get; set; }
        public virtual ICollection<emrDrugHistory> emrDrugHistories { get; set; }
        public virtual ICollection<emrDrugTreatmentReport> emrDrugTreatmentReports { get; set; }
        public virtual ICollection<emrFamilyHistory> emrFamilyHistories { get; set; }
        public virtual ICollection<emrFollowupPlan> emrFollowupPlans { get; set; }
        public virtual ICollection<emrGeneralActionReport> emrGeneralActionReports { get; set; }
        public virtual ICollection<emrImagingPrescription> emrImagingPrescriptions { get; set; }
        public virtual ICollection<emrLabRequest> emrLabRequests { get; set; }
        public virtual ICollection<emrMedicationOrderedReport> emrMedicationOrderedReports { get; set; }
        public virtual ICollection<emrMedicationPrescription> emrMedicationPrescriptions { get; set; }
        public virtual ICollection<emrObstetricHistory> emrObstetricHistories { get; set; }
        public virtual ICollection<emrPastMedicalHistory> emrPastMedicalHistories { get; set; }
        public virtual ICollection<emrPhysicalExam> emrPhysicalExams { get; set; }
        public virtual ICollection<emrPhysiotherapy> emrPhysiotherapies { get; set; }
        public virtual ICollection<emrQuestionnaire> emrQuestionnaires { get; set; }
        public virtual ICollection<emrServicePrescription> emrServicePrescriptions { get; set; }
        public virtual ICollection<emrTravelHistory> emrTravelHistories { get; set; }
        public virtual ICollection<emrUserDiet> emrUserDiets { get; set; }
        public virtual ICollection<emrUserSession> emrUserSessions { get; set; }
        public virtual ICollection<emrUserWorkout> emrUserWorkouts { get; set; }
        public virtual ICollection<emrVaccination> emrVaccinations { get; set; }
    }
}
