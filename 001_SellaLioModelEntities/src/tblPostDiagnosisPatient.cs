/*
 * Ties a national code and a token to a post diagnosis, with an optional creation time; every
 * column except Id is nullable or a string, so any of them may be absent.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class tblPostDiagnosisPatient
    {
        public int Id { get; set; }
        public Nullable<int> PostDiagnosisId { get; set; }
        public string NationalCode { get; set; }
        public string Token { get; set; }
        public Nullable<System.DateTime> CreateDate { get; set; }
    
        public virtual tblPostDiagnosi tblPostDiagnosi { get; set; }
    }
}
