/*
 * Hospital entity with display fields, a terminal number and an optional priority. It is the
 * parent of many related collections: bank data, diagnoses, sessions, subjects, forms, groups, HIS
 * users, doctors, users and clinics. Every collection navigation is virtual, so Entity Framework
 * can load them lazily.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblHospital
    {
        /// <summary>
        /// All twelve collections start as empty HashSets, so a newly built hospital never exposes
        /// a null collection.
        /// </summary>
        public tblHospital()
        {
            this.resHospitalBankAccounts = new HashSet<resHospitalBankAccount>();
            this.resHospitalBankingTypes = new HashSet<resHospitalBankingType>();
            this.tblDiagnosis = new HashSet<tblDiagnosi>();
            this.tblEfileSessions = new HashSet<tblEfileSession>();
            this.tblEfileSessions1 = new HashSet<tblEfileSession>();
            this.tblEfileSubjects = new HashSet<tblEfileSubject>();
            this.tblForms = new HashSet<tblForm>();
            this.tblGroups = new HashSet<tblGroup>();
            this.tblHISUsers = new HashSet<tblHISUser>();
            this.tblDoctors = new HashSet<tblDoctor>();
            this.tblUsers = new HashSet<tblUser>();
            this.resClinics = new HashSet<resClinic>();
        }
    
        /// <summary>
        /// The key property is named hospitalId in lower camel case, unlike the Id keys on most
        /// other entities.
        /// </summary>
        public int hospitalId { get; set; }
        public string hospitalName { get; set; }
        public string hospitalDescription { get; set; }
        public string hospitalIcon { get; set; }
        public string reserveLink { get; set; }
        /// <summary>
        /// TerminalId is a non-nullable int, so every hospital row carries a value, possibly zero.
        /// </summary>
        public int TerminalId { get; set; }
        /// <summary>
        /// Priority is nullable, so any ordering by it must place rows that have no value.
        /// </summary>
        public Nullable<int> Priority { get; set; }
    
        public virtual ICollection<resHospitalBankAccount> resHospitalBankAccounts { get; set; }
        public virtual ICollection<resHospitalBankingType> resHospitalBankingTypes { get; set; }
        public virtual ICollection<tblDiagnosi> tblDiagnosis { get; set; }
        /// <summary>
        /// There are two session collections. They mirror the two hospital navigations on
        /// tblEfileSession, so which one a session appears in depends on which of its links points
        /// to this hospital.
        /// </summary>
        public virtual ICollection<tblEfileSession> tblEfileSessions { get; set; }
        public virtual ICollection<tblEfileSession> tblEfileSessions1 { get; set; }
        public virtual ICollection<tblEfileSubject> tblEfileSubjects { get; set; }
        public virtual ICollection<tblForm> tblForms { get; set; }
        public virtual ICollection<tblGroup> tblGroups { get; set; }
        public virtual ICollection<tblHISUser> tblHISUsers { get; set; }
        public virtual ICollection<tblDoctor> tblDoctors { get; set; }
        public virtual ICollection<tblUser> tblUsers { get; set; }
        public virtual ICollection<resClinic> resClinics { get; set; }
    }
}
