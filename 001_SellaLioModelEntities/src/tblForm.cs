/*
 * Form entity owned by a hospital and a user, ordered by Row, with an optional section.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public class tblForm
    {
        /// <summary>
        /// tblFormQueries starts empty, so it is never null on a new form.
        /// </summary>
        public tblForm()
        {
            this.tblFormQueries = new HashSet<tblFormQuery>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// Row is an int here but a short on the query entities, so values copied between them must
        /// fit in a short.
        /// </summary>
        public int Row { get; set; }
        public System.DateTime CreateDate { get; set; }
        public int HospitalId { get; set; }
        public int ClinicId { get; set; }
        public int UserId { get; set; }
        public Nullable<int> SectionId { get; set; }
    
        public virtual tblHospital tblHospital { get; set; }
        public virtual tblUser tblUser { get; set; }
        /// <summary>
        /// Both tblForm and tblFormQuery hold a collection of the other, so a query can appear on
        /// many forms.
        /// </summary>
        public virtual ICollection<tblFormQuery> tblFormQueries { get; set; }
    }
}
