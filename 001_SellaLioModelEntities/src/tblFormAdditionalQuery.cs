/*
 * Extra question entity ordered by a short Row, with the answers that reference it.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblFormAdditionalQuery
    {
        /// <summary>
        /// The answers set starts empty, which keeps it non-null.
        /// </summary>
        public tblFormAdditionalQuery()
        {
            this.tblFormUserAdditionalQueryAnswers = new HashSet<tblFormUserAdditionalQueryAnswer>();
        }
    
        public int Id { get; set; }
        public string Question { get; set; }
        public short Row { get; set; }
        public System.DateTime CreateDate { get; set; }
        /// <summary>
        /// UserId is a long here while most other entities use int. HospitalId has no navigation
        /// property in this class.
        /// </summary>
        public long UserId { get; set; }
        public int HospitalId { get; set; }
    
        public virtual ICollection<tblFormUserAdditionalQueryAnswer> tblFormUserAdditionalQueryAnswers { get; set; }
    }
}
