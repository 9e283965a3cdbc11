/*
 * Sets the price of a service type for a doctor at a clinic, under an optional insurance and an
 * optional supplementary insurance. It holds the amount, an optional insurance amount and
 * franchise percent, and professional and technical Ka ratios and amounts.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class resReserveCost
    {
        public int Id { get; set; }
        public int ClinicId { get; set; }
        public Nullable<int> InsuranceId { get; set; }
        public int DoctorId { get; set; }
        /// <summary>
        /// Amount is a long, so prices are held in whole units with no fraction.
        /// </summary>
        public long Amount { get; set; }
        public int ServiceTypeId { get; set; }
        public Nullable<int> SupplementaryInsuranceId { get; set; }
        /// <summary>
        /// CreateDate and ModifyDate are nullable, so rows may lack them.
        /// </summary>
        public Nullable<System.DateTime> CreateDate { get; set; }
        public Nullable<System.DateTime> ModifyDate { get; set; }
        public long bk_mab { get; set; }
        public Nullable<long> InsuranceAmount { get; set; }
        public Nullable<long> Amount_bak { get; set; }
        public Nullable<float> ProfessionalKaRatio { get; set; }
        public Nullable<float> TechnicalKaRatio { get; set; }
        public Nullable<long> ProfessionalKaAmount { get; set; }
        public Nullable<long> TechnicalKaAmount { get; set; }
        public Nullable<float> FranchisePercent { get; set; }
    
        public virtual resInsurance resInsurance { get; set; }
        public virtual resClinic resClinic { get; set; }
    }
}
