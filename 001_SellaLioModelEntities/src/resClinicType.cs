/*
 * Entity for a clinic type, with titles, an icon and a description, optionally placed in a
 * category and linked to the clinic registrations of that type.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class resClinicType
    {
        /// <summary>
        /// Starting regClinics as an empty HashSet lets registrations be added to a new type
        /// without a null check.
        /// </summary>
        public resClinicType()
        {
            this.regClinics = new HashSet<regClinic>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        /// <summary>
        /// CategoryId is nullable, so a type can exist with no category; resCategory is its
        /// navigation, and resCategory.resClinicTypes is the other side of that link.
        /// </summary>
        public Nullable<int> CategoryId { get; set; }
        public string IconUrl { get; set; }
        public string TitlePlural { get; set; }
        public string Description { get; set; }
    
        public virtual resCategory resCategory { get; set; }
        public virtual ICollection<regClinic> regClinics { get; set; }
    }
}
