/*
 * Diagnosis entry for posts with title and description. It has an optional one-to-one extension,
 * two parent-link collections, a patient-link collection and another link collection.
 */
namespace SellaLio.Model.Entities
{
    using System.Collections.Generic;
    
    public class tblPostDiagnosi
    {
        /// <summary>
        /// All four collections start empty, so none is null on a new instance.
        /// </summary>
        public tblPostDiagnosi()
        {
            this.tblPostDiagnosisParents = new HashSet<tblPostDiagnosisParent>();
            this.tblPostDiagnosisParents1 = new HashSet<tblPostDiagnosisParent>();
            this.tblPostDiagnosisPatients = new HashSet<tblPostDiagnosisPatient>();
            this.tblPostDiagnosisSepas = new HashSet<tblPostDiagnosisSepa>();
        }
    
        public int Id { get; set; }
        public string Title { get; set; }
        public string Description { get; set; }
    
        /// <summary>
        /// tblPostDiagnosisExtend is a single reference, not a collection, so each entry has at
        /// most one extension.
        /// </summary>
        public virtual tblPostDiagnosisExtend tblPostDiagnosisExtend { get; set; }
        /// <summary>
        /// There are two collections of tblPostDiagnosisParent. They let the same link type point
        /// at this entry from two different roles, and each collection is filled separately.
        /// </summary>
        public virtual ICollection<tblPostDiagnosisParent> tblPostDiagnosisParents { get; set; }
        public virtual ICollection<tblPostDiagnosisParent> tblPostDiagnosisParents1 { get; set; }
        public virtual ICollection<tblPostDiagnosisPatient> tblPostDiagnosisPatients { get; set; }
        public virtual ICollection<tblPostDiagnosisSepa> tblPostDiagnosisSepas { get; set; }
    }
}
