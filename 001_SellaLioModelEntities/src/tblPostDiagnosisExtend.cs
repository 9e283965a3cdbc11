/*
 * Optional extension for a post diagnosis, holding age bounds, gender and an image, keyed by
 * DiagnosisId.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblPostDiagnosisExtend
    {
        public int DiagnosisId { get; set; }
        /// <summary>
        /// AgeFrom, AgeTo and Gender are all nullable, so any of these limits may be absent.
        /// </summary>
        public Nullable<int> AgeFrom { get; set; }
        public Nullable<bool> Gender { get; set; }
        public Nullable<int> AgeTo { get; set; }
        public string ImageUrl { get; set; }
    
        public virtual tblPostDiagnosi tblPostDiagnosi { get; set; }
    }
}
