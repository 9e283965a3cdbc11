/*
 * Records one test taken by a user, with a type id, an optional date and a description, and keeps
 * its result rows in a set that starts empty. UserId and TypeId are non-nullable, so both read 0
 * on a new object.
 */
using System;
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblTest
    {
        public tblTest()
        {
            this.tblTestResults = new HashSet<tblTestResult>();
        }
    
        public int Id { get; set; }
        public int TypeId { get; set; }
        public int UserId { get; set; }
        public Nullable<System.DateTime> TestDate { get; set; }
        public string Description { get; set; }
    
        public virtual tblUser tblUser { get; set; }
        public virtual ICollection<tblTestResult> tblTestResults { get; set; }
    }
}
