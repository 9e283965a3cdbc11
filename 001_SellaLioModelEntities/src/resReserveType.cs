/*
 * Lookup of reservation types, each with a title, an optional SepasCode and an optional Priority,
 * that gathers the reservations of that type.
 */
namespace SellaLio.Model.Entities
{
    using System;
    using System.Collections.Generic;
    
    public partial class resReserveType
    {
        public resReserveType()
        {
            this.resReserveInfoTransactions = new HashSet<resReserveInfoTransaction>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public Nullable<int> SepasCode { get; set; }
        public Nullable<int> Priority { get; set; }
    
        public virtual ICollection<resReserveInfoTransaction> resReserveInfoTransactions { get; set; }
    }
}
