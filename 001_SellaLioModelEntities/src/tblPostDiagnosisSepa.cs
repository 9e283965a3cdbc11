/*
 * Maps a diagnosis to a SepasCode string; DiagnosisId is nullable, so a row may exist without a
 * linked diagnosis.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class tblPostDiagnosisSepa
    {
        public int Id { get; set; }
        public Nullable<int> DiagnosisId { get; set; }
        public string SepasCode { get; set; }
    
        public virtual tblPostDiagnosi tblPostDiagnosi { get; set; }
    }
}
