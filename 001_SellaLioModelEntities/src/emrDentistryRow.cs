/*
 * One coded line of a dental record, with a count and a note, linked to its header by the nullable
 * DentistryId. isDelete is stored on the row and this type does not filter by it; null is a third
 * value besides true and false.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public partial class emrDentistryRow
    {
        public int Id { get; set; }
        public Nullable<int> Dentistry_CodeId { get; set; }
        public string Description { get; set; }
        public Nullable<int> Count { get; set; }
        public Nullable<int> DentistryId { get; set; }
        public string CheckCode { get; set; }
        public Nullable<bool> isDelete { get; set; }
    
        public virtual emrDentistry emrDentistry { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
