/*
 * Records one AppVersion number for a user at CreateDate, linked through UserId and tblUser.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class tblUserAppVersion
    {
        public int Id { get; set; }
        public int UserId { get; set; }
        public int AppVersion { get; set; }
        public DateTime CreateDate { get; set; }
    
        public virtual tblUser tblUser { get; set; }
    }
}
