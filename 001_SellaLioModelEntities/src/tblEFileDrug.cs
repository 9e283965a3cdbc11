/*
 * Records a drug line on a subject. DrugId and Count are nullable, so a line can exist without a
 * linked drug or a quantity.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblEFileDrug
    {
        public int Id { get; set; }
        public int SubjectId { get; set; }
        /// <summary>
        /// When DrugId is null, the tblDrug navigation is also null.
        /// </summary>
        public Nullable<int> DrugId { get; set; }
        public Nullable<int> Count { get; set; }
        public string Consumption { get; set; }
    
        public virtual tblEfileSubject tblEfileSubject { get; set; }
        public virtual tblDrug tblDrug { get; set; }
    }
}
