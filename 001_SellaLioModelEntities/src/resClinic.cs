/*
 * Entity for a clinic that belongs to one hospital. It holds the clinic's contact and display
 * data, booking switches and quotas, payment share amounts and registration numbers. It also has
 * virtual navigations to the rows that hang off it: attentions, reserve costs, doctors, service
 * types, appointments, shifts and gallery images.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class resClinic
    {
        /// <summary>
        /// Every child collection starts as an empty HashSet, so code can add doctors, shifts and
        /// other child rows to a new clinic before it is saved, without null checks.
        /// </summary>
        public resClinic()
        {
            this.resClinicAttentions = new HashSet<resClinicAttention>();
            this.resReserveCosts = new HashSet<resReserveCost>();
            this.resClinicDoctors = new HashSet<resClinicDoctor>();
            this.resClinicServiceTypes = new HashSet<resClinicServiceType>();
            this.resDoctorAppointments = new HashSet<resDoctorAppointment>();
            this.resShifts = new HashSet<resShift>();
            this.tblGalleries = new HashSet<tblGallery>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public int CityId { get; set; }
        public string Address { get; set; }
        public string PhoneNumber { get; set; }
        public string WorkingHours { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// HospitalId is non-nullable, so every clinic row carries a hospital id; the hospital
        /// object itself is reached through tblHospital.
        /// </summary>
        public int HospitalId { get; set; }
        public string ImageUrl { get; set; }
        public string OrganizationId { get; set; }
        public bool IsSepasActivated { get; set; }
        public bool EnableCalendar { get; set; }
        public bool ChooseAppointmentEnabled { get; set; }
        /// <summary>
        /// Non-nullable ints and bools such as Gravity, the quotas and the feature switches default
        /// to 0 and false when a clinic is built in code and not set.
        /// </summary>
        public int Gravity { get; set; }
        public int AppointmentGenerateDays { get; set; }
        public int IpClinicReserveQuota { get; set; }
        public int IpDoctorReserveQuota { get; set; }
        public string Tags { get; set; }
        public string Location { get; set; }
        public bool CumulativePayment { get; set; }
        /// <summary>
        /// Share amounts are held as long integers, not as decimals.
        /// </summary>
        public long SiteShareAmount { get; set; }
        /// <summary>
        /// SetTimeWork, IsGov and ActiveWizard are nullable, so null is a third state distinct from
        /// false or 0.
        /// </summary>
        public Nullable<bool> SetTimeWork { get; set; }
        public string LatinName { get; set; }
        public string DescriptionSeo { get; set; }
        public Nullable<bool> IsGov { get; set; }
        public int SmsPanelId { get; set; }
        public Nullable<int> ActiveWizard { get; set; }
        public string IpFarakhan { get; set; }
        public bool IsActiveTicket { get; set; }
        public Nullable<long> SiteShareAmount_bak { get; set; }
        public long ShareAmountSecond { get; set; }
        public Nullable<int> ShareBankAccountId { get; set; }
        public bool TicketProtocolType { get; set; }
        public bool EnableSpecialVisitCostFetch { get; set; }
        public string PostalCode { get; set; }
        public string EconomicNumber { get; set; }
        public string RecordNumber { get; set; }
        public string NationalNumber { get; set; }
    
        /// <summary>
        /// resClinicAttention, resClinicDoctor and resClinicServiceType each point back to this
        /// clinic through their own resClinic property.
        /// </summary>
        public virtual ICollection<resClinicAttention> resClinicAttentions { get; set; }
        public virtual tblHospital tblHospital { get; set; }
        public virtual ICollection<resReserveCost> resReserveCosts { get; set; }
        public virtual ICollection<resClinicDoctor> resClinicDoctors { get; set; }
        public virtual ICollection<resClinicServiceType> resClinicServiceTypes { get; set; }
        public virtual ICollection<resDoctorAppointment> resDoctorAppointments { get; set; }
        public virtual ICollection<resShift> resShifts { get; set; }
        public virtual ICollection<tblGallery> tblGalleries { get; set; }
    }
}
