/*
 * Stores birth-related values for one user, linked through userId and the tblUser navigation; the
 * class has no Id property of its own.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrKidsInfo
    {
        public int userId { get; set; }
        public Nullable<double> BW_Birth { get; set; }
        public string L_Birth { get; set; }
        public Nullable<double> HC_Birth { get; set; }
        public string GA { get; set; }
        public string DE { get; set; }
    
        public virtual tblUser tblUser { get; set; }
    }
}
