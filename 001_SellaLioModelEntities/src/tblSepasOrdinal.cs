/*
 * Pairs an int Value with a symbol code id and links to one tblSepasCode, with sets of clinical
 * findings and diagnoses that the constructor creates empty. Value and Symbol_CodeId are
 * non-nullable, so both read 0 until they are set.
 */
using System.Collections.Generic;

namespace SellaLio.Model.Entities
{
    public partial class tblSepasOrdinal
    {
        public tblSepasOrdinal()
        {
            this.emrClinicalFindingGenerals = new HashSet<emrClinicalFindingGeneral>();
            this.emrDiagnosis = new HashSet<emrDiagnosi>();
        }
    
        public int Id { get; set; }
        public int Value { get; set; }
        public int Symbol_CodeId { get; set; }
    
        public virtual ICollection<emrClinicalFindingGeneral> emrClinicalFindingGenerals { get; set; }
        public virtual ICollection<emrDiagnosi> emrDiagnosis { get; set; }
        public virtual tblSepasCode tblSepasCode { get; set; }
    }
}
