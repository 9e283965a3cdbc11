/*
 * Lookup of weekdays, each with a byte Id, a title and a byte Priority, that gathers the work
 * times set for that day.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public partial class resWeekDay
    {
        public resWeekDay()
        {
            this.resDoctorWorkTimes = new HashSet<resDoctorWorkTime>();
        }
    
        public byte Id { get; set; }
        public string Title { get; set; }
        public byte Priority { get; set; }
    
        public virtual ICollection<resDoctorWorkTime> resDoctorWorkTimes { get; set; }
    }
}
