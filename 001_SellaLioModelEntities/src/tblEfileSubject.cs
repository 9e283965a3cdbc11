/*
 * Central subject-file entity. It holds one subject's date, type, patient identity and
 * demographics, doctor and hospital. It links to details, drugs, exam results, admissions,
 * discharges, diagnoses and DICOM files, each of which points back to it by subject id. Its
 * navigation properties are virtual, so Entity Framework can load them lazily.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblEfileSubject
    {
        /// <summary>
        /// All seven child collections start as empty sets, so a new subject can have children
        /// added without null checks.
        /// </summary>
        public tblEfileSubject()
        {
            this.tblEfileDetails = new HashSet<tblEfileDetail>();
            this.tblEFileDrugs = new HashSet<tblEFileDrug>();
            this.tblEFileExamResults = new HashSet<tblEFileExamResult>();
            this.tblEfilePatientAdmissions = new HashSet<tblEfilePatientAdmission>();
            this.tblEfilePatientDischarges = new HashSet<tblEfilePatientDischarge>();
            this.tblEfileDiagnosis = new HashSet<tblEfileDiagnosi>();
            this.tblEFileDicoms = new HashSet<tblEFileDicom>();
        }
    
        public int Id { get; set; }
        /// <summary>
        /// subjectDate is text and subjectDateEn is a nullable DateTime. They are stored
        /// separately, so code that changes one has to keep the other in step.
        /// </summary>
        public string subjectDate { get; set; }
        public Nullable<System.DateTime> subjectDateEn { get; set; }
        public int subjectTypeId { get; set; }
        public string subjectTitle { get; set; }
        /// <summary>
        /// userId is nullable, and the patient's name, phone and national code are stored directly
        /// on the subject, so a subject can exist without a user account.
        /// </summary>
        public Nullable<int> userId { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string PhoneNumber { get; set; }
        public string NationalCode { get; set; }
        /// <summary>
        /// doctorId and HospitalId are both nullable. Only HospitalId has a navigation property
        /// here, tblHospital.
        /// </summary>
        public Nullable<int> doctorId { get; set; }
        public Nullable<int> HospitalId { get; set; }
        /// <summary>
        /// DiagnosisId points to a single tblDiagnosi. This is separate from the tblEfileDiagnosis
        /// collection, which holds the subject's own ICD lines.
        /// </summary>
        public Nullable<int> DiagnosisId { get; set; }
        /// <summary>
        /// Creation time is split across three fields: a nullable date, a nullable time of day, and
        /// a string form. Each is set separately.
        /// </summary>
        public Nullable<System.DateTime> CreateDateEn { get; set; }
        public Nullable<System.TimeSpan> CreateTime { get; set; }
        public string CreateDateFa { get; set; }
        /// <summary>
        /// AdmissionId is a nullable int with no navigation of its own, unlike the
        /// tblEfilePatientAdmissions collection.
        /// </summary>
        public Nullable<int> AdmissionId { get; set; }
        public string BirthDate { get; set; }
        public Nullable<bool> Gender { get; set; }
        public string Province { get; set; }
        public string City { get; set; }
        public string BloodType { get; set; }
        public string FileUrl { get; set; }
        public Nullable<int> IntroducedHospId { get; set; }
        public string ImageUrl { get; set; }
    
        public virtual tblDiagnosi tblDiagnosi { get; set; }
        public virtual ICollection<tblEfileDetail> tblEfileDetails { get; set; }
        public virtual ICollection<tblEFileDrug> tblEFileDrugs { get; set; }
        public virtual ICollection<tblEFileExamResult> tblEFileExamResults { get; set; }
        public virtual ICollection<tblEfilePatientAdmission> tblEfilePatientAdmissions { get; set; }
        public virtual ICollection<tblEfilePatientDischarge> tblEfilePatientDischarges { get; set; }
        public virtual tblEFileSubjectType tblEFileSubjectType { get; set; }
        public virtual tblHospital tblHospital { get; set; }
        public virtual ICollection<tblEfileDiagnosi> tblEfileDiagnosis { get; set; }
        public virtual ICollection<tblEFileDicom> tblEFileDicoms { get; set; }
    }
}
