/*
 * Holds a user's JobId, Address, Phone, Descriptions and an IsActive flag, with only UserId and no
 * tblUser reference.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class tblUsersExtentedProfile
    {
        public int Id { get; set; }
        public int UserId { get; set; }
        public Nullable<int> JobId { get; set; }
        public string Address { get; set; }
        public string Phone { get; set; }
        public string Descriptions { get; set; }
        public bool IsActive { get; set; }
    }
}
