/*
 * Entity for a category label that groups clinic types.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class resCategory
    {
        /// <summary>
        /// Because of the empty HashSet, resClinicTypes is not null on a freshly constructed
        /// instance.
        /// </summary>
        public resCategory()
        {
            this.resClinicTypes = new HashSet<resClinicType>();
        }
    
        public int Id { get; set; }
        public string Category { get; set; }
    
        public virtual ICollection<resClinicType> resClinicTypes { get; set; }
    }
}
