/*
 * Login-style record tied to an optional hospital. HospitalId can be null, and tblHospital is then
 * null too.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblHISUser
    {
        public int Id { get; set; }
        public string Name { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public Nullable<int> HospitalId { get; set; }
        public string Description { get; set; }
    
        public virtual tblHospital tblHospital { get; set; }
    }
}
