/*
 * Holds one user account as plain fields, such as userName, hashedPassword, lastLogin and
 * confirmation data, plus virtual references to every related record type. The constructor gives
 * each collection an empty HashSet, so code adding to a new user's collections needs no null
 * check. emrKidsInfo is a single reference and starts null. Nothing in the class validates values
 * or links them, so keeping userId in step with related records is left to whoever fills them.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public class tblUser
    {
        /// <summary>
        /// Runs for every new instance, including ones built with an object initializer; a setter
        /// can still replace any set with null later.
        /// </summary>
        public tblUser()
        {
            this.emrAdmissions = new HashSet<emrAdmission>();
            this.emrExamResults = new HashSet<emrExamResult>();
            this.emrInsurances = new HashSet<emrInsurance>();
            this.emrUserSessions = new HashSet<emrUserSession>();
            this.resReserveRescheduleLogs = new HashSet<resReserveRescheduleLog>();
            this.tblDoctors = new HashSet<tblDoctor>();
            this.tblFAQs = new HashSet<tblFAQ>();
            this.tblForms = new HashSet<tblForm>();
            this.tblFormQueries = new HashSet<tblFormQuery>();
            this.tblSepasCodeDefualts = new HashSet<tblSepasCodeDefualt>();
            this.tblTests = new HashSet<tblTest>();
            this.tblTextConsts = new HashSet<tblTextConst>();
            this.tblUserAppVersions = new HashSet<tblUserAppVersion>();
            this.tblUserConsultantStatus = new HashSet<tblUserConsultantStatu>();
            // tblUserConsultantStatus1 gets its own HashSet, separate from
            // tblUserConsultantStatus, so the two sets never share contents.
            this.tblUserConsultantStatus1 = new HashSet<tblUserConsultantStatu>();
            this.tblUserProfiles = new HashSet<tblUserProfile>();
            this.tblUserScores = new HashSet<tblUserScore>();
            this.tblUserSecondaryProfiles = new HashSet<tblUserSecondaryProfile>();
            this.tblHospitals = new HashSet<tblHospital>();
            this.resReserveInfoTransactions = new HashSet<resReserveInfoTransaction>();
            this.tblRoles = new HashSet<tblRole>();
        }
    
        public int userId { get; set; }
        public string userName { get; set; }
        public string hashedPassword { get; set; }
        /// <summary>
        /// confirmed has three states (null, true or false); a test like confirmed == true treats
        /// null the same as false.
        /// </summary>
        public Nullable<bool> confirmed { get; set; }
        /// <summary>
        /// registerDate and lastLogin are plain strings, so no date format is enforced, unlike
        /// ConfirmCreateDate, which is a typed DateTime?.
        /// </summary>
        public string registerDate { get; set; }
        public string lastLogin { get; set; }
        public string Email { get; set; }
        public string NationalCode { get; set; }
        public string ConfirmCode { get; set; }
        public Nullable<System.DateTime> ConfirmCreateDate { get; set; }
        public string bk_username { get; set; }
        public string reportpass { get; set; }
        public Nullable<bool> Disabled { get; set; }
        /// <summary>
        /// DefaultClinicId is int?, so null and 0 stay distinct values.
        /// </summary>
        public Nullable<int> DefaultClinicId { get; set; }
    
        /// <summary>
        /// Navigation members are virtual, so a subclass may override them; each public setter
        /// accepts any ICollection.
        /// </summary>
        public virtual ICollection<emrAdmission> emrAdmissions { get; set; }
        public virtual ICollection<emrExamResult> emrExamResults { get; set; }
        public virtual ICollection<emrInsurance> emrInsurances { get; set; }
        /// <summary>
        /// A single reference rather than a collection, and the constructor does not set it, so it
        /// is null on a new instance.
        /// </summary>
        public virtual emrKidsInfo emrKidsInfo { get; set; }
        public virtual ICollection<emrUserSession> emrUserSessions { get; set; }
        public virtual ICollection<resReserveRescheduleLog> resReserveRescheduleLogs { get; set; }
        public virtual ICollection<tblDoctor> tblDoctors { get; set; }
        public virtual ICollection<tblFAQ> tblFAQs { get; set; }
        public virtual ICollection<tblForm> tblForms { get; set; }
        public virtual ICollection<tblFormQuery> tblFormQueries { get; set; }
        public virtual ICollection<tblSepasCodeDefualt> tblSepasCodeDefualts { get; set; }
        public virtual ICollection<tblTest> tblTests { get; set; }
        public virtual ICollection<tblTextConst> tblTextConsts { get; set; }
        public virtual ICollection<tblUserAppVersion> tblUserAppVersions { get; set; }
        public virtual ICollection<tblUserConsultantStatu> tblUserConsultantStatus { get; set; }
        public virtual ICollection<tblUserConsultantStatu> tblUserConsultantStatus1 { get; set; }
        public virtual ICollection<tblUserProfile> tblUserProfiles { get; set; }
        public virtual ICollection<tblUserScore> tblUserScores { get; set; }
        public virtual ICollection<tblUserSecondaryProfile> tblUserSecondaryProfiles { get; set; }
        public virtual ICollection<tblHospital> tblHospitals { get; set; }
        public virtual ICollection<resReserveInfoTransaction> resReserveInfoTransactions { get; set; }
        public virtual ICollection<tblRole> tblRoles { get; set; }
    }
}
