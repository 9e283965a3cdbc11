/*
 * A physiotherapy item saved in a favorite set, with the same kinds of fields as
 * emrPhysiotherapyRow: a code, a count, illness and plan codes and a description, but no code
 * navigation.
 */
using System;

namespace SellaLio.Model.Entities
{
    public class emrSepasCodeFaverate_Physiotherapy
    {
        public int Id { get; set; }
        public Nullable<int> SepasCodeFaverateId { get; set; }
        public string Description { get; set; }
        public Nullable<int> Sepas_CodeId { get; set; }
        public Nullable<int> Count { get; set; }
        public Nullable<int> Illness_CodeId { get; set; }
        public Nullable<int> Plan_CodeId { get; set; }
    
        public virtual emrSepasCodeFaverate emrSepasCodeFaverate { get; set; }
    }
}
