/*
 * Describes an insurance with its title, flags for free, free franchise and supplementary, and
 * nullable franchise and insurance percentages. It gathers the cost rows that refer to it and two
 * separate sets of reservations.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class resInsurance
    {
        public resInsurance()
        {
            this.resReserveCosts = new HashSet<resReserveCost>();
            this.resReserveInfoTransactions = new HashSet<resReserveInfoTransaction>();
            // There are two reservation sets to match the two insurance navigations, resInsurance
            // and resInsurance1, on resReserveInfoTransaction.
            this.resReserveInfoTransactions1 = new HashSet<resReserveInfoTransaction>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public bool IsFreeFranchise { get; set; }
        public bool IsFree { get; set; }
        public bool IsSupplementary { get; set; }
        /// <summary>
        /// The percentages are nullable floats, so null must be told apart from zero.
        /// </summary>
        public Nullable<float> FranchisePercent { get; set; }
        public Nullable<float> InsurancePercent { get; set; }
    
        public virtual ICollection<resReserveCost> resReserveCosts { get; set; }
        public virtual ICollection<resReserveInfoTransaction> resReserveInfoTransactions { get; set; }
        public virtual ICollection<resReserveInfoTransaction> resReserveInfoTransactions1 { get; set; }
    }
}
