/*
 * Holds one coded entry with a value, a parent code, a version and a string Deleted marker, all as
 * plain columns, with no navigation properties or constructor.
 */
using System;

namespace SellaLio.Model.Entities
{
    public partial class tblSepasIcdFa
    {
        public int Id { get; set; }
        public string Code { get; set; }
        public string Value { get; set; }
        public string ParentCode { get; set; }
        /// <summary>
        /// Unlike ModificationDate, CreationDate is not nullable, so if it is left unset it reads
        /// as DateTime.MinValue.
        /// </summary>
        public System.DateTime CreationDate { get; set; }
        public Nullable<System.DateTime> ModificationDate { get; set; }
        public string Version { get; set; }
        public string Deleted { get; set; }
        public string TerminologyId { get; set; }
    }
}
