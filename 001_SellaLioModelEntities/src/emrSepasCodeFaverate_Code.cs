/*
 * Links a favorite set to one code, with IsMaster as an optional flag; both ids are nullable, so
 * either side may be missing.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrSepasCodeFaverate_Code
    {
        public int Id { get; set; }
        public Nullable<int> SepasCodeFaverateId { get; set; }
        public Nullable<int> Sepas_CodeId { get; set; }
        public Nullable<bool> IsMaster { get; set; }
    
        public virtual emrSepasCodeFaverate emrSepasCodeFaverate { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
