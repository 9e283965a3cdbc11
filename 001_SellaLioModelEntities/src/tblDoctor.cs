/*
 * Doctor entity holding profile, credential, office and status data. It links to a user,
 * speciality, speciality level, hospitals, referrals, clinics, work times and appointments. Its
 * navigation properties are virtual, so Entity Framework can load them lazily. The constructor
 * fills every collection, so collections are non-null right after construction.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblDoctor
    {
        /// <summary>
        /// All five collections start as empty HashSets. Code can therefore add related rows to a
        /// newly built doctor without null checks.
        /// </summary>
        public tblDoctor()
        {
            this.emrReferralInfoes = new HashSet<emrReferralInfo>();
            this.resClinicDoctors = new HashSet<resClinicDoctor>();
            this.resDoctorWorkTimes = new HashSet<resDoctorWorkTime>();
            this.tblHospitals = new HashSet<tblHospital>();
            this.resDoctorAppointments = new HashSet<resDoctorAppointment>();
        }
    
        public int Id { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string NationalCode { get; set; }
        public string PhoneNumber { get; set; }
        public bool Gender { get; set; }
        public int CityId { get; set; }
        /// <summary>
        /// SpecialtyId and SpecialtyLevelId are non-nullable and pair with the tblSpeciality and
        /// tblSpecialityLevel navigations below, so every doctor row carries both values.
        /// </summary>
        public int SpecialtyId { get; set; }
        public int SpecialtyLevelId { get; set; }
        public string DoctorateNum { get; set; }
        public string Description { get; set; }
        public Nullable<int> MedicalHistoryYears { get; set; }
        /// <summary>
        /// These flags are plain bools with no null state. A doctor is therefore either active or
        /// inactive for each of consultant, reserve and homecare.
        /// </summary>
        public bool IsFacultyMember { get; set; }
        public bool IsProfessor { get; set; }
        public bool IsActiveConsultant { get; set; }
        public bool IsActiveReserve { get; set; }
        public bool IsActiveHomecare { get; set; }
        /// <summary>
        /// UserId is nullable, so a doctor may exist without a linked tblUser, and that navigation
        /// is then null.
        /// </summary>
        public Nullable<int> UserId { get; set; }
        public string ImageUrl { get; set; }
        public string DocumentUrl { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
        public Nullable<System.DateTime> ModifiedDate { get; set; }
        public Nullable<int> ModifyByUserId { get; set; }
        /// <summary>
        /// ModifyBySelf is separate from the nullable ModifyByUserId. Both are stored
        /// independently, and this class does not check them against each other.
        /// </summary>
        public bool ModifyBySelf { get; set; }
        public Nullable<int> Darmangah_DoctorID { get; set; }
        public string Tags { get; set; }
        public string Sh_Nezam { get; set; }
        public string UserName { get; set; }
        public string Password { get; set; }
        public Nullable<int> PrefixId { get; set; }
        /// <summary>
        /// The second specialty fields are nullable ids with no navigation property in this class,
        /// so looking up their titles is left to other code.
        /// </summary>
        public Nullable<int> SecondSpecialtyId { get; set; }
        public Nullable<int> SecondSpecialtyLevelId { get; set; }
        public string SpecialtyArea { get; set; }
        public string OfficeAddress { get; set; }
        public string OfficePhones { get; set; }
        public string OfficeWorkHours { get; set; }
        public Nullable<int> old_teb20_id { get; set; }
        public string LatinName { get; set; }
        public Nullable<int> tempClinicId { get; set; }
        public Nullable<int> DuplicateDoctorId { get; set; }
        public string DescriptionSeo { get; set; }
        /// <summary>
        /// Deleted is a nullable bool, so filters must decide how to treat rows where it has no
        /// value, as opposed to false.
        /// </summary>
        public Nullable<bool> Deleted { get; set; }
        public string DeleteReason { get; set; }
    
        public virtual ICollection<emrReferralInfo> emrReferralInfoes { get; set; }
        public virtual ICollection<resClinicDoctor> resClinicDoctors { get; set; }
        public virtual ICollection<resDoctorWorkTime> resDoctorWorkTimes { get; set; }
        public virtual tblSpeciality tblSpeciality { get; set; }
        public virtual tblSpecialityLevel tblSpecialityLevel { get; set; }
        public virtual tblUser tblUser { get; set; }
        public virtual ICollection<tblHospital> tblHospitals { get; set; }
        public virtual ICollection<resDoctorAppointment> resDoctorAppointments { get; set; }
    }
}
