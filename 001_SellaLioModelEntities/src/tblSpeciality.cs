/*
 * Represents a speciality with its title, description, coded string and terminology id, and keeps
 * the doctors linked to it in a HashSet that the constructor creates empty.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblSpeciality
    {
        public tblSpeciality()
        {
            this.tblDoctors = new HashSet<tblDoctor>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public string Description { get; set; }
        public string CodedString { get; set; }
        public string TerminologyID { get; set; }
    
        public virtual ICollection<tblDoctor> tblDoctors { get; set; }
    }
}
