/*
 * Exam result row for a subject, with the result, unit and reference kept as strings. TypeId is
 * optional.
 */
namespace SellaLio.Model.Entities
{
    using System;
    
    public class tblEFileExamResult
    {
        public int Id { get; set; }
        public int EFileSubjectId { get; set; }
        public string Code { get; set; }
        public string Name { get; set; }
        /// <summary>
        /// Value and ReferenceValue are text, so any numeric comparison needs parsing.
        /// </summary>
        public string Value { get; set; }
        public string Unit { get; set; }
        public string ReferenceValue { get; set; }
        public string Description { get; set; }
        /// <summary>
        /// TypeId is nullable, so tblEFileExamType may be null.
        /// </summary>
        public Nullable<int> TypeId { get; set; }
    
        public virtual tblEFileExamType tblEFileExamType { get; set; }
        public virtual tblEfileSubject tblEfileSubject { get; set; }
    }
}
