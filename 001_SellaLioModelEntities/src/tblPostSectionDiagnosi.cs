/*
 * Joins a diagnosis, a section and a post through three nullable int keys, and declares no
 * navigation properties.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class tblPostSectionDiagnosi
    {
        public int Id { get; set; }
        public Nullable<int> DiagnosisId { get; set; }
        public Nullable<int> SectionId { get; set; }
        public Nullable<int> PostId { get; set; }
    }
}
