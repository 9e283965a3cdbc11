/*
 * A request item saved in a favorite set, with a code, a count and a description; Count is
 * nullable, so null is distinct from zero.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrSepasCodeFaverate_Request
    {
        public int Id { get; set; }
        public Nullable<int> SepasCodeFaverateId { get; set; }
        public string Description { get; set; }
        public Nullable<int> Sepas_CodeId { get; set; }
        public Nullable<int> Count { get; set; }
    
        public virtual emrSepasCodeFaverate emrSepasCodeFaverate { get; set; }
    }
}
