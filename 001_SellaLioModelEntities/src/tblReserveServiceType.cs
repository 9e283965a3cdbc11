/*
 * Describes a bookable service with a title, codes, a default cost and two requirement flags, and
 * keeps the related clinic service types and doctor work times in two collections. The constructor
 * creates both as empty HashSets, so callers can add to them without a null check. On a new
 * object, the bool flags read false and CategoryId reads 0 until they are assigned.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblReserveServiceType
    {
        public tblReserveServiceType()
        {
            this.resClinicServiceTypes = new HashSet<resClinicServiceType>();
            this.resDoctorWorkTimes = new HashSet<resDoctorWorkTime>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public string ServiceCode { get; set; }
        public string TerminologyID { get; set; }
        public long DefaultCost { get; set; }
        public string ImageUrl { get; set; }
        public bool RequireAppointment { get; set; }
        public int CategoryId { get; set; }
        /// <summary>
        /// These are nullable single-precision ratios, and null is not the same as 0, so code that
        /// reads them must handle a missing value.
        /// </summary>
        public Nullable<float> TechnicalKaRatio { get; set; }
        public Nullable<float> ProfessionalKaRatio { get; set; }
        public bool RequireConfirmation { get; set; }
    
        public virtual ICollection<resClinicServiceType> resClinicServiceTypes { get; set; }
        public virtual ICollection<resDoctorWorkTime> resDoctorWorkTimes { get; set; }
    }
}
