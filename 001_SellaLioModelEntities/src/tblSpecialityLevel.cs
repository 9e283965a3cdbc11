/*
 * Represents a speciality level with a title, coded strings and a numeric code, and keeps its
 * doctors in a HashSet that the constructor starts empty.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblSpecialityLevel
    {
        public tblSpecialityLevel()
        {
            this.tblDoctors = new HashSet<tblDoctor>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        /// <summary>
        /// This value is a short, so it holds only -32768 to 32767 and reads 0 until it is
        /// assigned.
        /// </summary>
        public short CodeKhedmat { get; set; }
        public string CodedString { get; set; }
        public string TerminologyID { get; set; }
    
        public virtual ICollection<tblDoctor> tblDoctors { get; set; }
    }
}
