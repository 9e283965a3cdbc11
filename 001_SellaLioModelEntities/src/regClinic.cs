/*
 * Entity class holding one clinic registration, mapped by Entity Framework. Alongside the
 * applicant's personal data it carries status, referral and package fields, and it reaches its
 * clinic type through a virtual navigation property.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class regClinic
    {
        public int Id { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
        public string NationalCode { get; set; }
        public string PhoneNumber { get; set; }
        public string PassWord { get; set; }
        public string Title { get; set; }
        /// <summary>
        /// CityId is a non-nullable int, so it is 0 when left unset, while TypeId, UserId and
        /// RegisterStatusId can be null.
        /// </summary>
        public int CityId { get; set; }
        public string Address { get; set; }
        public string Description { get; set; }
        public Nullable<int> TypeId { get; set; }
        public string Activity { get; set; }
        public string ClinicPhoneNumber { get; set; }
        public string Email { get; set; }
        public Nullable<int> UserId { get; set; }
        public Nullable<int> RegisterStatusId { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
        public string ReferralCode { get; set; }
        public Nullable<int> PackageTransactionId { get; set; }
        public string LatinName { get; set; }
        public string WeekDaysCapacity { get; set; }
    
        /// <summary>
        /// Navigation to the clinic type, whose regClinics collection is the other side of this
        /// link. It is virtual so Entity Framework can load it lazily through a proxy.
        /// </summary>
        public virtual resClinicType resClinicType { get; set; }
    }
}
