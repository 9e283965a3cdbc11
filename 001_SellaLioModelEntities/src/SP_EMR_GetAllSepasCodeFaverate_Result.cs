/*
 * Row shape pairing an Id and a Name with a nullable IsMaster flag.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class SP_EMR_GetAllSepasCodeFaverate_Result
    {
        public Nullable<bool> IsMaster { get; set; }
        public int Id { get; set; }
        public string Name { get; set; }
    }
}
